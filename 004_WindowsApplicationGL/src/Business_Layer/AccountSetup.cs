/*
 * Holds three setup values, a long, a string and a float, which the constructor starts at zero,
 * empty and zero.
 */
#nullable disable
namespace WindowsApplication_GL.Business_Layer
{
  public class AccountSetup
  {
    public long field1 { get; set; }

    public string field2 { get; set; }

    public float field3 { get; set; }

    public AccountSetup()
    {
      this.field1 = 0L;
      this.field2 = string.Empty;
      this.field3 = 0.0f;
    }
  }
}
