namespace WELSANOR.My
{
    [global::Microsoft.VisualBasic.HideModuleName,
     global::System.Diagnostics.DebuggerNonUserCode, global::Microsoft.VisualBasic.CompilerServices.StandardModule]
    internal sealed class MySettingsProperty
    {
        [global::System.ComponentModel.Design.HelpKeyword("My.Settings")]
        internal static global::WELSANOR.My.MySettings Settings
        {
            get;
        }
    }
}
