/*
 * Lists five zoom choices, where ActualSize is zero and the others follow as one through four.
 */
using System.Drawing.Printing;
using System.Drawing.Text;
using System.Windows.Forms;

namespace CoolPrintPreview
{
	internal enum ZoomMode {ActualSize = 0, FullPage, PageWidth, TwoPages, Custom}

}
