/*
 * Holds a year-end close record made of two optional dates, a text value and a long id.
 */
namespace WindowsApplication_GL.Business_Layer;

using System;
using System.Data.Linq.Mapping;
using System.Data.Linq;
using WELSANOR;

internal class GLYearEndCloseTable
{
	public DateTime? date { get; set; }

	public DateTime? dateStamp { get; set; }

	public string password { get; set; }

	public long id { get; set; }

	/// <summary>
	/// Both dates start with no value, the text starts empty and the id starts at zero.
	/// </summary>
	public GLYearEndCloseTable()
	{
		DateTime? nullable = null;
		this.date = nullable;
		this.dateStamp = nullable;
		this.password = string.Empty;
		this.id = 0L;
	}
}
