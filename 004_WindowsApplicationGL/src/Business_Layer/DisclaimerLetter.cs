/*
 * Wraps a single paragraph of letter text in a string property that the constructor sets to empty,
 * so it starts out non-null.
 */
namespace WindowsApplication_GL.Business_Layer
{
    public class DisclaimerLetter
    {
        
        private string _paragraph;
        
        public DisclaimerLetter()
        {
            paragraph = string.Empty;
        }
        
        public string paragraph
        {
            get
            {
                return this._paragraph;
            }
            set
            {
                this._paragraph = value;
            }
        }
    }
}
