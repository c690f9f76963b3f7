/*
 * Tool strip renderer whose empty text override draws no item text and raises no RenderItemText
 * event.
 */
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace WindowsApplication1
{
	public class RedTextRenderer : ToolStripRenderer
	{
		[MethodImpl(MethodImplOptions.NoInlining)]
		protected override void OnRenderItemText(ToolStripItemTextRenderEventArgs e)
		{
		}
	}
}
