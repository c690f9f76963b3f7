namespace WindowsApplication_GL.Presentation_Layer
{
	public partial class frmReportPL : System.Windows.Forms.Form
	{
	}
}
