using System.Collections.Generic;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Type-ahead in the company combos and lookups between a company's ID and its name.
    /// </summary>
    class ComboUtilities
    {
        /// <summary>
        /// Completes the typed text with the first item that starts with it and selects the
        /// completed part. With limitToList a key that matches no item is dropped.
        /// </summary>
        public void AutoComplete(ComboBox cb, KeyPressEventArgs e, bool limitToList)
        {
            if (char.IsControl(e.KeyChar))
                return;
            string typed = cb.Text.Substring(0, cb.SelectionStart) + e.KeyChar;
            int index = cb.FindString(typed);
            if (index >= 0)
            {
                cb.SelectedIndex = index;
                cb.SelectionStart = typed.Length;
                cb.SelectionLength = cb.Text.Length - typed.Length;
                e.Handled = true;
            }
            else if (limitToList)
            {
                e.Handled = true;
            }
        }

        public string findID(List<BusinessInfo> businessList, string name)
        {
            BusinessInfo business = businessList.Find(b => b.BusinessName == name);
            return business == null ? "" : business.BusinessId;
        }

        public string findName(List<BusinessInfo> businessList, string id)
        {
            BusinessInfo business = businessList.Find(b => b.BusinessId == id);
            return business == null ? "" : business.BusinessName;
        }
    }
}
