/*
 * Checks that StringEncrypt hides the plaintext and yields at most 30 characters, and that
 * StringDecrypt restores the plaintext with the same key.
 */
namespace WELSANOR.Tests
{
    public class MainSecurityManagerTests
    {
        [Fact]
        public void EncryptedValueDecryptsWithItsKeyOnly()
        {
            var msm = new MainSecurityManager();
            string cipher = msm.StringEncrypt("123-45-6789", "CA0006");

            Assert.NotEqual("123-45-6789", cipher);
            Assert.True(cipher.Length <= 30);
            Assert.Equal("123-45-6789", msm.StringDecrypt(cipher, "CA0006"));
            // Decrypting with a different key must not recover the plaintext.
            Assert.NotEqual("123-45-6789", msm.StringDecrypt(cipher, "Force Light Mode"));
        }
    }
}
