/*
 * Holds one record of a long id, a text description and an image as plain get/set properties; a
 * new instance starts with id 0, an empty description and no image.
 */
#pragma warning disable SYSLIB0011 // Tipo o miembro ya no se usa
namespace WindowsApplication_GL.Business_Layer
{
	using System.Drawing;
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	internal class MainSignatureTable
	{
		private long m_id;
		private string m_description;
		private Image m_signatureImage;

		public long id
		{
			get
			{
				return this.m_id;
			}
			set
			{
				this.m_id = value;
			}
		}

		public string description
		{
			get
			{
				return this.m_description;
			}
			set
			{
				this.m_description = value;
			}
		}

		public Image signatureImage
		{
			get
			{
				return this.m_signatureImage;
			}
			set
			{
				this.m_signatureImage = value;
			}
		}

		[MethodImpl(MethodImplOptions.NoInlining)]
		public MainSignatureTable()
		{
			this.id = 0L;
			this.description = string.Empty;
			// The image starts null, so code that draws or saves signatureImage must check for
			// null first.
			this.signatureImage = null;
		}
	}
}
