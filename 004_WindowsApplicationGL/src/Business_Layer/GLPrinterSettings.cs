/*
 * Carries four integer page margins, which the constructor sets to zero, so a new instance means
 * no margin on any side until a caller assigns one.
 */
namespace WindowsApplication_GL.Business_Layer;

using System.Data.Linq.Mapping;
using System.Data.Linq;
using WELSANOR;

public class GLPrinterSettings
{
	public int topMargin { get; set; }

	public int bottomMargin { get; set; }

	public int leftMargin { get; set; }

	public int rightMargin { get; set; }

	public GLPrinterSettings()
	{
		this.topMargin = 0;
		this.bottomMargin = 0;
		this.leftMargin = 0;
		this.rightMargin = 0;
	}
}
