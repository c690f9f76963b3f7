/*
 * Turns mouse-wheel turns on the print preview into page changes: rolling up shows the previous
 * page, down the next. Each turn first resets the scroll position and turns scrollbars on only
 * when zoomed in.
 */
using System.Drawing;
using System.Windows.Forms;
using C1.Win.C1InputPanel;
using C1.C1Pdf;
using System.Data.SqlServerCe;
using ErikEJ.SqlCe;
using WindowsApplication_GL.Business_Layer;
using CoolPrintPreview;

namespace WindowsApplication_GL.Presentation_Layer
{
    public partial class frmReportPLNew: Form
    {
        private void cPrintPreviewControl_MouseWheel(object sender, MouseEventArgs e)
        {
            // Resets to the top-left so the page shown next is viewed from its top.
            cPrintPreviewControl.AutoScrollPosition = new Point(0, 0);
            double currentZoom = cPrintPreviewControl.Zoom;
            // Scrollbars turn on only above zoom 1.00; a zoom of exactly 1.00 leaves them off.
            if (currentZoom > 1.00) cPrintPreviewControl.AutoScroll = true;
            else cPrintPreviewControl.AutoScroll = false;
            // A positive Delta means the wheel rolled away from the user, which pages back.
            if (e.Delta > 0)
            {
                // Stops StartPage from dropping below 0, so the first page stays the lowest.
                if (cPrintPreviewControl.StartPage > 0)
                {
                    cPrintPreviewControl.StartPage--;
                }
            }
            else
            {
                cPrintPreviewControl.StartPage++;
            }
        }
    }
}
