/*
 * Holds a version number as three unsigned 32-bit parts: major, minor and build number.
 */
using System;

namespace WindowsApplication_AP.Business_Layer
{
    public struct VersionInfo
    {
        public UInt32 Major, Minor, BuildNum;
    }
}
