/*
 * Round-trips a filled RegisterClass through BinaryFormatter in memory and checks that each of its
 * seven fields comes back equal, so the type and those members must be serializable by that
 * formatter.
 */
using System;
using System.IO;
using System.Runtime.Serialization.Formatters.Binary;

namespace WELSANOR.Tests
{
    public class RegisterClassTests
    {
        [Fact]
        public void FieldsSurviveSerialization()
        {
            var reg = new RegisterClass
            {
                Value1 = 42,
                Value2 = new DateTime(2026, 1, 2),
                Value3 = new DateTime(2027, 3, 4),
                Value4 = "four",
                Value5 = "five",
                Value6 = "six",
                Value7 = "seven"
            };
            var formatter = new BinaryFormatter();
            var stream = new MemoryStream();
            formatter.Serialize(stream, reg);
            // Rewind the stream, otherwise Deserialize would start reading at the end of the
            // written data and fail.
            stream.Position = 0;
            var copy = (RegisterClass)formatter.Deserialize(stream);

            Assert.Equal(42, copy.Value1);
            // The dates are checked against the source object's values rather than new literals.
            Assert.Equal(reg.Value2, copy.Value2);
            Assert.Equal(reg.Value3, copy.Value3);
            Assert.Equal("four", copy.Value4);
            Assert.Equal("five", copy.Value5);
            Assert.Equal("six", copy.Value6);
            Assert.Equal("seven", copy.Value7);
        }
    }
}
