/*
 * Provides a static Check call, which returns at once, and a static initialized flag that defaults
 * to false.
 */
namespace RuntimeSupport
{
    internal class RuntimeGuard
    {
		private static bool initialized;
		
		internal static void Check() {
		}
    }
}
