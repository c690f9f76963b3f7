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

        public RegisterClass()
        {
        }
        /// <summary>
        /// Formatters call this constructor to deserialize an ISerializable type, and removing it
        /// makes deserialization throw.
        /// </summary>
        public RegisterClass(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
        }
        /// <summary>
        /// Because of ISerializable, formatters store only what this method adds to info, never the
        /// public fields directly.
        /// </summary>
        public void GetObjectData(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
        {
        }
    }
}
