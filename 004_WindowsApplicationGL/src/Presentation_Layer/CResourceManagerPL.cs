namespace WindowsApplication_GL.Presentation_Layer
{
    /// <summary>The screens' texts, read by name from the program's resources (Properties/Resources.resx).</summary>
    static class CResourceManagerPL
    {
        public static string getString(string name)
        {
            return Properties.Resources.ResourceManager.GetString(name, Properties.Resources.Culture);
        }
    }
}
