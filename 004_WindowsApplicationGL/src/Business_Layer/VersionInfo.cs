/*
 * Holds a three-part version number as public unsigned fields.
 */
namespace WindowsApplication_GL.Business_Layer
{
	public struct VersionInfo
	{
		public uint Major;

		public uint Minor;

		public uint BuildNum;
	}
}
