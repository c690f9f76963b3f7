/*
 * Compares an entered year with the year of APGlobalVariables.expirationDate or with the current
 * year.
 */
using System;
using System.Windows.Forms;

namespace WindowsApplication_AP.Business_Layer
{
    class PelveZo
    {
        /// <summary>
        /// Returns true only when the year is strictly later; expirationDate must have a value, or
        /// reading Value throws.
        /// </summary>
        public bool checkExpirationDate(int currentYearEntered){
            if (currentYearEntered > APGlobalVariables.expirationDate.Value.Year)
            {
                return true;
            }
            else
                return false;
	    }

        public bool isDateBefore(int currentYearEntered)
        {
            // Uses the local clock, so the current year itself returns false.
            if (currentYearEntered < DateTime.Today.Year)
                return true;
            else
                return false;

        }

    }
}
