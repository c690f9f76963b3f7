using System.Collections.Generic;

namespace TorsaVan
{
    /// <summary>
    /// Tells the two-letter codes of the US states, DC and the territories from other text.
    /// </summary>
    static class StateValidator
    {
        private static readonly HashSet<string> states = new HashSet<string>
        {
            "AL", "AK", "AZ", "AR", "CA", "CO", "CT", "DE", "FL", "GA", "HI", "ID", "IL", "IN", "IA", "KS", "KY",
            "LA", "ME", "MD", "MA", "MI", "MN", "MS", "MO", "MT", "NE", "NV", "NH", "NJ", "NM", "NY", "NC", "ND",
            "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX", "UT", "VT", "VA", "WA", "WV", "WI", "WY",
            "DC", "AS", "GU", "MP", "PR", "VI"
        };

        public static bool IsValidStateAbbreviation(string code)
        {
            return code != null && states.Contains(code.ToUpper());
        }
    }
}
