/*
 * Holds one account row's account, description, amount and dept, all as text.
 */
#nullable disable
namespace WindowsApplication_GL.Business_Layer
{
  internal class AccountInfo
  {
    public string account { get; set; }

    public string description { get; set; }

    public string amount { get; set; }

    public string dept { get; set; }
  }
}
