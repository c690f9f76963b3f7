/*
 * Wraps one string and slices it with String.Substring to give Left, Right and Mid extracts; a
 * length or start outside the string makes Substring throw ArgumentOutOfRangeException instead of
 * clamping.
 */
using System.Runtime.CompilerServices;

namespace TorsaVan
{
    class SuperString
    {
        private string MyString;
        
        [MethodImpl(MethodImplOptions.NoInlining)]
        public SuperString(string aString)
        {
            MyString = aString;
        }

		
		[MethodImpl(MethodImplOptions.NoInlining)]
        public string Left(int length)
        {
            return MyString.Substring(0, length);
        }
		
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string Right(int length)
        {
            // The start is counted back from the end: for "abcdef", Right(2) is Substring(4, 2),
            // which gives "ef".
            return MyString.Substring(MyString.Length - length, length);
        }
		
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string Mid(int startIndex, int length)
        {
            return MyString.Substring(startIndex, length);
        }
		
        [MethodImpl(MethodImplOptions.NoInlining)]
        public string Mid(int startIndex)
        {
            return MyString.Substring(startIndex);
        }
    }
}
