/*
 * Builds a unique transmission file name from a new random GUID, a fixed middle part, the given
 * tcc and an .xml ending.
 */
using System;

namespace TorsaVan

{
    public class TransmissionIdGenerator
    {
        public string generate_transmissionID(string tcc)
        {
            string uniqueTransmissionID = "";
            Guid g = Guid.NewGuid();
            Guid myuuid = g;
            uniqueTransmissionID = myuuid.ToString() + ".CTR23_JalleLix"+"." + tcc + ".xml";

            return uniqueTransmissionID;
        }

    }
}
