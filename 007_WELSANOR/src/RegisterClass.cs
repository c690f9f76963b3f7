/*
 * Holds seven public values and saves and restores them through .NET serialization: GetObjectData
 * writes each field under its own name, and the serialization constructor reads them back under
 * the same names and types.
 */
using System;
using System.Runtime.Serialization;
using System.Security.Permissions;

#pragma warning disable 1591

namespace WELSANOR
{
    [Serializable]
    public class RegisterClass : System.Runtime.Serialization.ISerializable
    {
        public long Value1;
        public System.DateTime Value2;
        public System.DateTime Value3;
        public string Value4;
        public string Value5;
        public string Value6;
        public string Value7;

        /// <summary>
        /// Leaves every field at its default: 0, DateTime.MinValue and null strings.
        /// </summary>
        public RegisterClass()
        {
        }
        /// <summary>
        /// Called by the formatter when reading saved data; a name missing from the data makes its
        /// getter throw.
        /// </summary>
        public RegisterClass(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            Value1 = info.GetInt64("Value1");
            Value2 = info.GetDateTime("Value2");
            Value3 = info.GetDateTime("Value3");
            Value4 = info.GetString("Value4");
            Value5 = info.GetString("Value5");
            Value6 = info.GetString("Value6");
            Value7 = info.GetString("Value7");
        }
        /// <summary>
        /// Each name here must match the constructor's; renaming one side breaks reading data saved
        /// earlier.
        /// </summary>
        public void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
            info.AddValue("Value1", Value1);
            info.AddValue("Value2", Value2);
            info.AddValue("Value3", Value3);
            info.AddValue("Value4", Value4);
            info.AddValue("Value5", Value5);
            info.AddValue("Value6", Value6);
            info.AddValue("Value7", Value7);
        }
    }
}
