/*
 * Renders tool strip items but draws no item text, because the text override is empty.
 */
using System.Windows.Forms;

namespace WindowsApplication1
{
    public class RedTextRenderer : ToolStripRenderer
    {
        protected override void OnRenderItemText(ToolStripItemTextRenderEventArgs e)
        {
        }
    }
}
