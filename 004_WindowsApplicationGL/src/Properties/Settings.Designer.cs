namespace WindowsApplication_GL.Properties {

    /// <summary>
    /// The General Ledger's application settings: DefaultFont is the font family of the bank
    /// reconciliation screen's buttons and labels.
    /// </summary>
    internal sealed partial class Settings : global::System.Configuration.ApplicationSettingsBase {

        private static Settings defaultInstance = ((Settings)(global::System.Configuration.ApplicationSettingsBase.Synchronized(new Settings())));

        public static Settings Default {
            get {
                return defaultInstance;
            }
        }

        [global::System.Configuration.ApplicationScopedSettingAttribute()]
        [global::System.Configuration.DefaultSettingValueAttribute("Microsoft Sans Serif")]
        public string DefaultFont {
            get {
                return ((string)(this["DefaultFont"]));
            }
        }
    }
}
