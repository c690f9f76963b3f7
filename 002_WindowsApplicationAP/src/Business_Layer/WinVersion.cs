/*
 * Reads the Windows version by calling RtlGetVersion in ntdll directly through P/Invoke and copies
 * the major, minor and build numbers into a VersionInfo. GetVersion returns false, with all three
 * numbers left at zero, when the call fails or the library cannot be found.
 */
using System.Runtime.InteropServices;

namespace WindowsApplication_AP.Business_Layer
{
    public class WinVersion
    {
        [DllImport("ntdll.dll", EntryPoint = "RtlGetVersion", CallingConvention = CallingConvention.StdCall)]
        public static extern int RtlGetVersion(out OSVERSIONINFOEXW osv);
        [StructLayout(LayoutKind.Sequential, CharSet = CharSet.Unicode)]
        public struct OSVERSIONINFOEXW
        {
            public uint dwOSVersionInfoSize;
            public uint dwMajorVersion;
            public uint dwMinorVersion;
            public uint dwBuildNumber;
            public uint dwPlatformId;
            [MarshalAs(UnmanagedType.ByValTStr, SizeConst = 128)]
            public string szCSDVersion;
            public ushort wServicePackMajor;
            public ushort wServicePackMinor;
            public ushort wSuiteMask;
            public byte wProductType;
            public byte wReserved;
        }

        public static bool GetVersion(out VersionInfo info)
        {
            // The fields of the out parameter are zeroed first so that every return path leaves
            // info assigned.
            info.Major = 0;
            info.Minor = 0;
            info.BuildNum = 0;
            OSVERSIONINFOEXW osv = new OSVERSIONINFOEXW();
            // RtlGetVersion reads this size field to tell which structure it was given, so the
            // size must be set before the call.
            osv.dwOSVersionInfoSize = (uint)Marshal.SizeOf(typeof(OSVERSIONINFOEXW));
            int ret = -1;
            // Where ntdll.dll does not exist (not Windows) the call fails the same way.
            try { ret = RtlGetVersion(out osv); }
            catch (System.DllNotFoundException) { }
            if (ret == 0)
            {
                info.Major = osv.dwMajorVersion;
                info.Minor = osv.dwMinorVersion;
                info.BuildNum = osv.dwBuildNumber;
                // Windows 11 still reports major version 10, so any build of 22000 or higher is
                // mapped to major 11, while the minor and build numbers stay as reported.
                if (osv.dwBuildNumber >= 22000)
                {
                    info.Major = 11;
                }
                return true;
            }
            return false;
        }
    }
}
