/*
 * Reads configuration strings from a settings file and from the Windows registry. Each method
 * stands alone and shares no state. When a key is missing, the ref methods leave the caller's
 * variable as it was, so the value passed in acts as the default.
 */
using Microsoft.Win32;
using System;
using System.Runtime.CompilerServices;

namespace TorsaVan
{
    class WinRegistry
    {
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string readDataPath(string progPath)
        {
            StringUtilities su = new StringUtilities();
            // For progPath C:\App this builds C:\App\@\CorrespondenceFiling_NG.dat.
            string iniFilePath = progPath + @"\@\CorrespondenceFiling_NG.dat";
            iniFile m = new iniFile(iniFilePath);


            string dataPath = m.IniReadValue("GLOBAL", "DataPath");
            dataPath = su.getIniStringValue(dataPath);
            return dataPath;
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void readCustomerId(ref string customerId)
        {
            string subKeyName = @"SOFTWARE\XpressDox";

            RegistryKey programsRoot = Registry.LocalMachine.OpenSubKey(subKeyName, false);
            // When the key is absent from the native view, the Wow6432Node path is tried instead,
            // and the key is reopened inside the try block.
            if (programsRoot == null)
            {
                subKeyName = @"SOFTWARE\Wow6432Node\XpressDox";
            }

            try
            {
                programsRoot = Registry.LocalMachine.OpenSubKey(subKeyName, false);
                customerId = (string)programsRoot.GetValue("CustomerID");
            }
            catch (Exception ex)
            {
                // If neither path exists, OpenSubKey returns null and GetValue then throws, so
                // customerId keeps its incoming value.
                System.Console.WriteLine("No Customr ID Found");
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void readRegistry(ref string dataPath)
        {
            dataPath = (string)Registry.GetValue(@"HKEY_CURRENT_USER\Software\XpressDox\Xpress_Series", "DataPath", null);

            // An empty per-user value counts as unset, so the machine-wide value is tried next;
            // only a null result there becomes an empty string.
            if (dataPath == null || dataPath == "")
            {
                dataPath = (string)Registry.GetValue(@"HKEY_LOCAL_MACHINE\Software\XpressDox\Xpress_Series", "DataPath", null);

                if (dataPath == null)
                    dataPath = String.Empty;
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public void readRegistryProg(ref string dataPath)
        {
            string subKeyName = @"SOFTWARE\XpressDox";

            try
            {
                RegistryKey programsRoot = Registry.LocalMachine.OpenSubKey(subKeyName, false);
                // If the key is missing, programsRoot is null and this call throws, leaving
                // dataPath unchanged.
                dataPath = (string)programsRoot.GetValue("Origin");
            }
            catch (Exception ex)
            {
                System.Console.WriteLine("No Program Path Found");
            }
        }
    }
}
