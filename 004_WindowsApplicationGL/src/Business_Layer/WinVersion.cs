/*
 * Reads the running Windows version by calling RtlGetVersion in ntdll.dll and copies its major,
 * minor and build numbers into the caller's VersionInfo, returning whether the call worked.
 */
#pragma warning disable SYSLIB0011

namespace WindowsApplication_GL.Business_Layer
{
	using System.Windows.Forms;
	using static System.Windows.Forms.CheckState;
	using System;
	using System.Data.Linq;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using C1.Win.C1FlexGrid;
	using C1.Win.C1Input.Classic;
	using C1.Win.C1List;

	public class WinVersion
	{
		/// <summary>
		/// Field order, widths and the Unicode 128-character szCSDVersion buffer must mirror the
		/// native OSVERSIONINFOEXW exactly, or every field after a mismatch is read from the wrong
		/// offset.
		/// </summary>
		[StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
		public struct OSVERSIONINFOEXW
		{
			public UInt32 dwOSVersionInfoSize;
			public UInt32 dwMajorVersion;
			public UInt32 dwMinorVersion;
			public UInt32 dwBuildNumber;
			public UInt32 dwPlatformId;
			[MarshalAs(UnmanagedType.ByValTStr, SizeConst = 128)]
			public string szCSDVersion;
			public UInt16 wServicePackMajor;
			public UInt16 wServicePackMinor;
			public UInt16 wSuiteMask;
			public Byte wProductType;
			public Byte wReserved;
		};

		[DllImport("ntdll.dll")]
		public static extern int RtlGetVersion(out OSVERSIONINFOEXW osv);

		[MethodImpl(MethodImplOptions.NoInlining)]
		public static bool GetVersion(out VersionInfo info)
		{
			info.Major = 0;
			info.Minor = 0;
			info.BuildNum = 0;
			OSVERSIONINFOEXW returnVersionInfo = new OSVERSIONINFOEXW();
			// The native call uses this size to tell which version structure it was handed, so it
			// has to be set before the call.
			returnVersionInfo.dwOSVersionInfoSize = (uint)Marshal.SizeOf(returnVersionInfo);
			// A return of zero means success; on any other value info keeps zeros and the method
			// returns false. Where ntdll.dll does not exist (not Windows) the call fails the same way.
			int status = -1;
			try { status = RtlGetVersion(out returnVersionInfo); }
			catch (DllNotFoundException) { }
			if (status == 0)
			{
				info.Major = returnVersionInfo.dwMajorVersion;
				info.Minor = returnVersionInfo.dwMinorVersion;
				info.BuildNum = returnVersionInfo.dwBuildNumber;
				// Windows 11 still reports major version 10, so the build number decides: build
				// 22631 gives Major 11, while build 19045 keeps the reported major.
				if (returnVersionInfo.dwBuildNumber >= 22000)
					info.Major = 11;
				return true;
			}
			else
				return false;
		}
	}
}
