namespace WelsaNor
{
    /// <summary>
    /// This program spells the security library's namespace WelsaNor; this is the same security manager
    /// (WELSANOR.MainSecurityManager). It stays here because Visual Basic, which ignores case, would
    /// find two MainSecurityManager classes in WELSANOR.
    /// </summary>
    public class MainSecurityManager : WELSANOR.MainSecurityManager
    {
    }
}
