using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// Base of the return builders (940, 941, 943, California DE9 and DE7): composeXML writes one
    /// file per valid employer, bundles them and returns the validation errors.
    /// </summary>
    abstract class XMLutilities
    {
        public abstract List<ErrorUtilities> composeXML(string strQtr, string strYear, string strTransmitterID, List<string> lstEmpList,
            ref string strFile, PreparerInfo pr, ref List<string> validComp, string nameControl);

        public abstract bool createNewXML();

        /// <summary>
        /// Returns that append to a written file override this; the others have nothing to add.
        /// </summary>
        public virtual void addToXML()
        {
        }

        /// <summary>
        /// Returns whose files can be read back override this; the others report nothing.
        /// </summary>
        public virtual List<ReportInfo> readXML(string inputFile)
        {
            return new List<ReportInfo>();
        }
    }
}
