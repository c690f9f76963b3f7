namespace WelsaNor
{
    /// <summary>
    /// The e-file builder (006) spells the namespace WelsaNor; this is the same security manager.
    /// </summary>
    public class MainSecurityManager : WELSANOR.MainSecurityManager
    {
    }
}
