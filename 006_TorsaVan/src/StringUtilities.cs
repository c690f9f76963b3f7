/*
 * Provides string and file-name helpers: it removes or pads characters, validates letter and digit
 * input, and converts between decimal values and digit strings. It also finds XML files in a
 * folder by name prefix, year and quarter, and builds four-character codes from stored business or
 * owner names. Finally it makes random strings and passwords and maps one table string to another.
 * Nearly all literal text it compares or inserts comes from StringTable.LabelStrings by numeric
 * key. No method reads or writes instance state, so any instance serves and calls need no
 * particular order; each method builds its own SuperString, DirectoryInfo, DataUtilities or
 * XMLutil objects as it goes.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;

namespace TorsaVan
{
	/// <summary>
	/// Holds stateless helpers; callers create an instance, and getControlNumber941 and
	/// getControlNumber940 each create a second one.
	/// </summary>
	internal class StringUtilities
	{
		private char ch;

		/// <summary>
		/// Removes every occurrence of strChar by building a new string one character at a time;
		/// CompareTo on char is an exact code-unit comparison, so case and accents must match. For
		/// example, ("1-2-3", '-') gives "123". Empty input returns empty.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string stripCharacter(string strInput, char strChar)
		{
			int num = strInput.Length;
			string text = "";
			for (int i = 0; i < num; i++)
			{
				if (strInput[i].CompareTo(strChar) != 0)
				{
					text += strInput[i].ToString();
				}
			}
			return text;
		}

		/// <summary>
		/// Same as the char overload but tests only the first character of strChar, so ("a-b.c",
		/// "-.") removes only '-'. strChar[0] is read inside the loop, so an empty strChar throws
		/// IndexOutOfRangeException unless strInput is also empty.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string stripCharacter(string strInput, string strChar)
		{
			int num = strInput.Length;
			string text = "";
			for (int i = 0; i < num; i++)
			{
				if (strInput[i].CompareTo(strChar[0]) != 0)
				{
					text += strInput[i].ToString();
				}
			}
			return text;
		}

		/// <summary>
		/// Cleans a value in a fixed order: it trims leading spaces, then deletes all occurrences
		/// of four table strings, then trims trailing white space. Since the leading trim runs
		/// first, spaces exposed at the start by a removal stay in place.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string replaceCharacter(string strInput)
		{
			string text = "";
			text = strInput.TrimStart(' ');
			text = text.Replace(StringTable.LabelStrings.GetString(188440), "");
			text = text.Replace(StringTable.LabelStrings.GetString(188446), "");
			text = text.Replace(StringTable.LabelStrings.GetString(188452), "");
			text = text.Replace(StringTable.LabelStrings.GetString(188458), "");
			// TrimEnd with an empty array trims all trailing white-space characters, not only
			// spaces.
			return text.TrimEnd(Array.Empty<char>());
		}

		/// <summary>
		/// Splits the input into SuperString's Left(length - 2) and Right(2) parts and joins them
		/// with a table string, then parses the result with Convert.ToDecimal, which uses the
		/// current culture. For "12345" the pieces are built from length 5, i.e. Left(3) and
		/// Right(2). Unparseable text makes Convert.ToDecimal throw FormatException.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public decimal convertStringToNumber(string strInput)
		{
			decimal result = new decimal(0, 0, 0, isNegative: false, 1);
			int length = strInput.Length;
			SuperString superString = new SuperString(strInput);
			strInput = superString.Left(length - 2) + StringTable.LabelStrings.GetString(188464) + superString.Right(2);
			return result = Convert.ToDecimal(strInput);
		}

		/// <summary>
		/// Writes the decimal with Convert.ToString, which follows the current culture, then
		/// deletes every '.' character. For example, 123.45m gives "12345" where the culture writes
		/// a period; a culture that writes a comma leaves its separator in place.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string convertNumberToString(decimal number)
		{
			string strInput = "";
			strInput = Convert.ToString(number);
			return stripCharacter(strInput, '.');
		}

		/// <summary>
		/// Pads on the left by prepending strChar until the length reaches maxLength; ("42", '0',
		/// 5) gives "00042". Strings already at or beyond maxLength come back unchanged, never
		/// truncated.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string addSymbolsLeft(string strInput, char strChar, int maxLength)
		{
			int num = strInput.Length;
			if (maxLength > num)
			{
				for (int i = num; i < maxLength; i++)
				{
					strInput = strChar + strInput;
				}
			}
			return strInput;
		}

		/// <summary>
		/// Right-hand counterpart of addSymbolsLeft: ("AB", ' ', 4) gives "AB  ". Longer input is
		/// returned as is.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string addSymbolsRight(string strInput, char strChar, int maxLength)
		{
			int num = strInput.Length;
			if (maxLength > num)
			{
				for (int i = num; i < maxLength; i++)
				{
					strInput += strChar;
				}
			}
			return strInput;
		}

		/// <summary>
		/// True only for a non-empty string in which every character passes char.IsLetter or
		/// char.IsNumber. Both tests are Unicode-wide, so accented letters and digits from other
		/// scripts also count. Null, empty, spaces or punctuation give false.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool IsValidAlphaNumeric(string inputStr)
		{
			if (string.IsNullOrEmpty(inputStr))
			{
				return false;
			}
			for (int i = 0; i < inputStr.Length; i++)
			{
				if (!char.IsLetter(inputStr[i]) && !char.IsNumber(inputStr[i]))
				{
					return false;
				}
			}
			return true;
		}

		/// <summary>
		/// Requires a non-empty, letters-only string (by the Unicode test) and then also a match
		/// against a regular expression taken from the table. Both checks must pass.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool IsValidAlpha(string inputStr)
		{
			if (string.IsNullOrEmpty(inputStr))
			{
				return false;
			}
			for (int i = 0; i < inputStr.Length; i++)
			{
				if (!char.IsLetter(inputStr[i]))
				{
					return false;
				}
			}
			if (!Regex.IsMatch(inputStr, StringTable.LabelStrings.GetString(188470)))
			{
				return false;
			}
			return true;
		}

		/// <summary>
		/// True only for a non-empty string whose characters all pass char.IsNumber. That test
		/// accepts any Unicode numeric character, not only '0' to '9'.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool IsValidNumeric(string inputStr)
		{
			if (string.IsNullOrEmpty(inputStr))
			{
				return false;
			}
			for (int i = 0; i < inputStr.Length; i++)
			{
				if (!char.IsNumber(inputStr[i]))
				{
					return false;
				}
			}
			return true;
		}

		/// <summary>
		/// Adds a length rule chosen by flag before the digit test: flag 2 needs exactly 8
		/// characters, flag 1 exactly 9, and flag 3 needs 5 or 6. Any other flag skips the length
		/// rule. For example, "12345678" passes with flag 2 and fails with flag 1. With flag 1, 2
		/// or 3, Length is read before the null check, so inputStr must not be null there.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool IsValidNumeric(string inputStr, int flag)
		{
			if (flag == 2 && inputStr.Length != 8)
			{
				return false;
			}
			if (flag == 1 && inputStr.Length != 9)
			{
				return false;
			}
			if (flag == 3)
			{
				int length = inputStr.Length;
				if (length < 5 || length > 6)
				{
					return false;
				}
			}
			if (string.IsNullOrEmpty(inputStr))
			{
				return false;
			}
			for (int i = 0; i < inputStr.Length; i++)
			{
				if (!char.IsNumber(inputStr[i]))
				{
					return false;
				}
			}
			return true;
		}

		/// <summary>
		/// Walks backward from the end of the input, prepending one character per pass to text,
		/// until Right(1) equals a table marker. It then returns text without its last four
		/// characters via Left(text.Length - 4).
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getFileName(string strInput)
		{
			int num = strInput.Length;
			string text = "";
			for (int num2 = num; num2 > 0; num2--)
			{
				SuperString superString = new SuperString(strInput);
				if (superString.Right(1) == StringTable.LabelStrings.GetString(188496))
				{
					break;
				}
				// The first pass (num2 == num) only tests for the marker and collects nothing;
				// later passes prepend Right(1) and shorten strInput with Left(num2) so the next
				// pass sees the preceding character.
				if (num != num2)
				{
					text = superString.Right(1) + text;
					strInput = superString.Left(num2);
				}
			}
			SuperString superString2 = new SuperString(text);
			num = text.Length;
			return superString2.Left(num - 4);
		}

		/// <summary>
		/// Returns true as soon as one file matching the table search pattern has the table prefix
		/// in characters 0 to 5, strYear in characters 7 to 10, and Qtr at index 12. Characters at
		/// indexes 6 and 11 are not compared. The tests are joined by &amp;&amp;, so later
		/// Substring calls run only after earlier ones match; a name shorter than six characters
		/// still makes Substring(0, 6) throw ArgumentOutOfRangeException. A missing folder makes
		/// GetFiles throw.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool checkXML941File(string strInput, string strYear, string Qtr)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188502));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188516)) && !(text.Substring(7, 4) != strYear) && !(text.Substring(12, 1) != Qtr))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Like checkXML941File but with its own pattern and prefix from the table, matching only
		/// the year in characters 7 to 10.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool checkXML940File(string strInput, string strYear)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188532));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188546)) && !(text.Substring(7, 4) != strYear))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Same year-only name test as checkXML940File, with a different pattern and prefix from
		/// the table.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool checkXML943File(string strInput, string strYear)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188562));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188576)) && !(text.Substring(7, 4) != strYear))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Same prefix, year and quarter test as checkXML941File, using its own pattern and prefix.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool checkXMLDE9File(string strInput, string strYear, string Qtr)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188592));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188606)) && !(text.Substring(7, 4) != strYear) && !(text.Substring(12, 1) != Qtr))
				{
					return true;
				}
			}
			return false;
		}

		/// <summary>
		/// Applies the same name tests as checkXML941File but returns the path of the first match
		/// in the order GetFiles yields, or "" when none matches. The path is strInput and the file
		/// name joined directly, so strInput must already end with a separator.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getXML941File(string strInput, string year, string quarter)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188622));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188636)))
				{
					string text2 = text.Substring(7, 4);
					if (!(text2 != year))
					{
						text2 = text.Substring(12, 1);
						if (!(text2 != quarter))
						{
							return strInput + text;
						}
					}
				}
			}
			return "";
		}

		/// <summary>
		/// Year-only lookup: returns strInput plus the first matching file name, or "" if none
		/// matches. It uses the same direct concatenation as getXML941File.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getXML940File(string strInput, string year)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188652));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188666)))
				{
					string text2 = text.Substring(7, 4);
					if (!(text2 != year))
					{
						return strInput + text;
					}
				}
			}
			return "";
		}

		/// <summary>
		/// Same year-only lookup as getXML940File with this method's own pattern and prefix; it
		/// returns "" when nothing matches.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getXML943File(string strInput, string year)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188682));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188696)))
				{
					string text2 = text.Substring(7, 4);
					if (!(text2 != year))
					{
						return strInput + text;
					}
				}
			}
			return "";
		}

		/// <summary>
		/// Prefix, year and quarter lookup in the same way as getXML941File, returning the joined
		/// path or "".
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getXMLDE9File(string strInput, string year, string quarter)
		{
			List<string> list = new List<string>();
			DirectoryInfo directoryInfo = new DirectoryInfo(strInput);
			FileInfo[] files = directoryInfo.GetFiles(StringTable.LabelStrings.GetString(188712));
			string text = "";
			FileInfo[] array = files;
			foreach (FileInfo fileInfo in array)
			{
				text = fileInfo.Name;
				if (!(text.Substring(0, 6) != StringTable.LabelStrings.GetString(188726)))
				{
					string text2 = text.Substring(7, 4);
					if (!(text2 != year))
					{
						text2 = text.Substring(12, 1);
						if (!(text2 != quarter))
						{
							return strInput + text;
						}
					}
				}
			}
			return "";
		}

		/// <summary>
		/// Splits the input on a table delimiter tested with Left(1). Text gathered before each
		/// delimiter is added to the list and then reset. After each step strInput becomes
		/// Right(num - num2), the part not yet consumed. The last piece is added after the loop, so
		/// the list always has one more entry than delimiters matched. Empty input therefore yields
		/// a single empty string, and adjacent delimiters yield empty entries.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public List<string> getMultistate(string strInput)
		{
			int num = strInput.Length;
			List<string> list = new List<string>();
			string text = "";
			int num2 = 0;
			for (int i = 0; i < num; i++)
			{
				SuperString superString = new SuperString(strInput);
				if (superString.Left(1) == StringTable.LabelStrings.GetString(188742))
				{
					num2++;
					list.Add(text);
					strInput = superString.Right(num - num2);
					text = "";
					continue;
				}
				text += superString.Left(1);
				num2++;
				strInput = superString.Right(num - num2);
			}
			list.Add(text);
			return list;
		}

		/// <summary>
		/// Builds a four-character code from the company's business record. If a setup field read
		/// from a table-named file under the company path equals a table value, it uses OwnerName;
		/// otherwise it uses BusinessName. In either case it trims the name, deletes several table
		/// strings, and keeps Left(4) of the result. An owner name that is empty after the first
		/// removal gives "".
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getControlNumber941(string strCompId, string year, string quarter)
		{
			string str = "";
			string result = "";
			XMLutil xMLutil = new XMLutil();
			BusinessInfo businessInfo = new BusinessInfo();
			DataUtilities dataUtilities = new DataUtilities();
			businessInfo = dataUtilities.getBusinessInfo(strCompId);
			PublicVariables publicVariables = new PublicVariables(strCompId);
			string companyPath = publicVariables.GetCompanyPath();
			StringUtilities stringUtilities = new StringUtilities();
			string value = "";
			string path = companyPath + StringTable.LabelStrings.GetString(188748);
			// The setup field is read only when the file exists; otherwise value keeps its initial
			// "".
			if (File.Exists(path))
			{
				value = xMLutil.getPRSetupField(path, StringTable.LabelStrings.GetString(188780), 2);
			}
			if (value == StringTable.LabelStrings.GetString(188798))
			{
				str = businessInfo.OwnerName.Replace(StringTable.LabelStrings.GetString(188804), "");
				if (str != "")
				{
					string strInput = str;
					strInput = strInput.Trim();
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188810), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188816), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188822), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188828), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188834), "");
					SuperString superString = new SuperString(strInput);
					result = superString.Left(4);
				}
				else
				{
					result = "";
				}
			}
			else
			{
				string strInput2 = businessInfo.BusinessName;
				strInput2 = strInput2.Trim();
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(188840), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(188846), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(188852), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(188858), "");
				SuperString superString2 = new SuperString(strInput2);
				result = superString2.Left(4);
			}
			return result;
		}

		/// <summary>
		/// Follows getControlNumber941 with its own table keys. The owner branch here tests the
		/// original OwnerName for emptiness rather than the name after the first removal, so an
		/// owner name made up only of removed text still runs the cleanup and can yield a short or
		/// empty code.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getControlNumber940(string strCompId, string year, string quarter)
		{
			string str = "";
			string result = "";
			XMLutil xMLutil = new XMLutil();
			BusinessInfo businessInfo = new BusinessInfo();
			DataUtilities dataUtilities = new DataUtilities();
			businessInfo = dataUtilities.getBusinessInfo(strCompId);
			PublicVariables publicVariables = new PublicVariables(strCompId);
			string companyPath = publicVariables.GetCompanyPath();
			StringUtilities stringUtilities = new StringUtilities();
			string value = "";
			string path = companyPath + StringTable.LabelStrings.GetString(188864);
			if (File.Exists(path))
			{
				value = xMLutil.getPRSetupField(path, StringTable.LabelStrings.GetString(188896), 2);
			}
			if (value == StringTable.LabelStrings.GetString(188914))
			{
				str = businessInfo.OwnerName.Replace(StringTable.LabelStrings.GetString(188920), "");
				if (businessInfo.OwnerName != "")
				{
					string strInput = str;
					strInput = strInput.Trim();
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188926), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188932), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188938), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188944), "");
					strInput = strInput.Replace(StringTable.LabelStrings.GetString(188950), "");
					SuperString superString = new SuperString(strInput);
					result = superString.Left(4);
				}
				else
				{
					result = "";
				}
			}
			else
			{
				// The code returned in this branch comes from strInput2, built from BusinessName
				// by the four removals below; str does not feed the result.
				str = businessInfo.BusinessName;
				str = str.Replace(StringTable.LabelStrings.GetString(188956), "");
				str = str.Replace(StringTable.LabelStrings.GetString(188962), "");
				str = str.Replace(StringTable.LabelStrings.GetString(188968), "");
				str = str.Replace(StringTable.LabelStrings.GetString(188974), "");
				str = str.Replace(StringTable.LabelStrings.GetString(188980), StringTable.LabelStrings.GetString(188988));
				string strInput2 = businessInfo.BusinessName;
				strInput2 = strInput2.Trim();
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(188994), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(189000), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(189006), "");
				strInput2 = strInput2.Replace(StringTable.LabelStrings.GetString(189012), "");
				SuperString superString2 = new SuperString(strInput2);
				result = superString2.Left(4);
			}
			return result;
		}

		/// <summary>
		/// Returns the characters before the first table delimiter by taking Left(1) one character
		/// at a time and shrinking the input with Right(num2 - 1). If no delimiter is found, the
		/// loop consumes the whole input and returns all of it; empty input returns "".
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getIniStringValue(string strInput)
		{
			int num = strInput.Length;
			string text = "";
			for (int num2 = num; num2 > 0; num2--)
			{
				SuperString superString = new SuperString(strInput);
				if (!(superString.Left(1) == StringTable.LabelStrings.GetString(189018)))
				{
					text += superString.Left(1);
					strInput = superString.Right(num2 - 1);
					continue;
				}
				break;
			}
			return text;
		}

		/// <summary>
		/// True only when state exactly equals one of two table strings; string == compares
		/// ordinally, so case must match.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public bool checkCreditReductionState(string state)
		{
			bool result = false;
			if (state == StringTable.LabelStrings.GetString(189024) || state == StringTable.LabelStrings.GetString(189032))
			{
				result = true;
			}
			return result;
		}

		/// <summary>
		/// Draws size characters with NextSecure(c, c + 26). Its exclusive upper bound limits each
		/// character to the 26 letters from c, which is 'A' to 'Z', or 'a' to 'z' when lowerCase is
		/// set. size 0 gives an empty string.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string RandomString(int size, bool lowerCase = false)
		{
			StringBuilder stringBuilder = new StringBuilder(size);
			char c = ((!lowerCase) ? 'A' : 'a');
			for (int i = 0; i < size; i++)
			{
				char value = (char)NextSecure(c, c + 26);
				stringBuilder.Append(value);
			}
			return lowerCase ? stringBuilder.ToString().ToLower() : stringBuilder.ToString();
		}

		/// <summary>
		/// Returns a value from min up to but not including max; when max &lt;= min it simply
		/// returns min.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public int RandomNumber(int min, int max)
		{
			return NextSecure(min, max);
		}

		/// <summary>
		/// Creates a fresh RandomNumberGenerator for each call, fills four bytes, and maps the
		/// unsigned value into [min, max) by remainder. The range is computed in long before the
		/// cast to uint, so wide spans such as int.MinValue to int.MaxValue (range 4294967295) do
		/// not overflow.
		/// </summary>
		private static int NextSecure(int min, int max)
		{
			if (max <= min)
			{
				return min;
			}
			byte[] buffer = new byte[4];
			using (RandomNumberGenerator generator = RandomNumberGenerator.Create())
			{
				generator.GetBytes(buffer);
			}
			uint range = (uint)((long)max - min);
			return (int)(min + BitConverter.ToUInt32(buffer, 0) % range);
		}

		/// <summary>
		/// Joins four lowercase letters, a number from RandomNumber(1000, 9999) (1000 to 9998, so
		/// always four digits), and two uppercase letters. The result is always ten characters,
		/// shaped like "qwer5821KM".
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string RandomPassword()
		{
			StringBuilder stringBuilder = new StringBuilder();
			stringBuilder.Append(RandomString(4, lowerCase: true));
			stringBuilder.Append(RandomNumber(1000, 9999));
			stringBuilder.Append(RandomString(2));
			return stringBuilder.ToString();
		}

		/// <summary>
		/// Compares state against pairs of table strings in order and returns the partner of the
		/// first exact, case-sensitive match. Unmatched input returns the empty string held in
		/// text. Because the first match wins, a key that appeared twice in the chain would only
		/// ever yield its earlier partner.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining)]
		public string getStateCode(string state)
		{
			string text = "";
			if (state == StringTable.LabelStrings.GetString(189040))
			{
				return StringTable.LabelStrings.GetString(189048);
			}
			if (state == StringTable.LabelStrings.GetString(189056))
			{
				return StringTable.LabelStrings.GetString(189064);
			}
			if (state == StringTable.LabelStrings.GetString(189072))
			{
				return StringTable.LabelStrings.GetString(189080);
			}
			if (state == StringTable.LabelStrings.GetString(189088))
			{
				return StringTable.LabelStrings.GetString(189096);
			}
			if (state == StringTable.LabelStrings.GetString(189104))
			{
				return StringTable.LabelStrings.GetString(189112);
			}
			if (state == StringTable.LabelStrings.GetString(189120))
			{
				return StringTable.LabelStrings.GetString(189128);
			}
			if (state == StringTable.LabelStrings.GetString(189136))
			{
				return StringTable.LabelStrings.GetString(189144);
			}
			if (state == StringTable.LabelStrings.GetString(189152))
			{
				return StringTable.LabelStrings.GetString(189160);
			}
			if (state == StringTable.LabelStrings.GetString(189168))
			{
				return StringTable.LabelStrings.GetString(189176);
			}
			if (state == StringTable.LabelStrings.GetString(189184))
			{
				return StringTable.LabelStrings.GetString(189192);
			}
			if (state == StringTable.LabelStrings.GetString(189200))
			{
				return StringTable.LabelStrings.GetString(189208);
			}
			if (state == StringTable.LabelStrings.GetString(189216))
			{
				return StringTable.LabelStrings.GetString(189224);
			}
			if (state == StringTable.LabelStrings.GetString(189232))
			{
				return StringTable.LabelStrings.GetString(189240);
			}
			if (state == StringTable.LabelStrings.GetString(189248))
			{
				return StringTable.LabelStrings.GetString(189256);
			}
			if (state == StringTable.LabelStrings.GetString(189264))
			{
				return StringTable.LabelStrings.GetString(189272);
			}
			if (state == StringTable.LabelStrings.GetString(189280))
			{
				return StringTable.LabelStrings.GetString(189288);
			}
			if (state == StringTable.LabelStrings.GetString(189296))
			{
				return StringTable.LabelStrings.GetString(189304);
			}
			if (state == StringTable.LabelStrings.GetString(189312))
			{
				return StringTable.LabelStrings.GetString(189320);
			}
			if (state == StringTable.LabelStrings.GetString(189328))
			{
				return StringTable.LabelStrings.GetString(189336);
			}
			if (state == StringTable.LabelStrings.GetString(189344))
			{
				return StringTable.LabelStrings.GetString(189352);
			}
			if (state == StringTable.LabelStrings.GetString(189360))
			{
				return StringTable.LabelStrings.GetString(189368);
			}
			if (state == StringTable.LabelStrings.GetString(189376))
			{
				return StringTable.LabelStrings.GetString(189384);
			}
			if (state == StringTable.LabelStrings.GetString(189392))
			{
				return StringTable.LabelStrings.GetString(189400);
			}
			if (state == StringTable.LabelStrings.GetString(189408))
			{
				return StringTable.LabelStrings.GetString(189416);
			}
			if (state == StringTable.LabelStrings.GetString(189424))
			{
				return StringTable.LabelStrings.GetString(189432);
			}
			if (state == StringTable.LabelStrings.GetString(189440))
			{
				return StringTable.LabelStrings.GetString(189448);
			}
			if (state == StringTable.LabelStrings.GetString(189456))
			{
				return StringTable.LabelStrings.GetString(189464);
			}
			if (state == StringTable.LabelStrings.GetString(189472))
			{
				return StringTable.LabelStrings.GetString(189480);
			}
			if (state == StringTable.LabelStrings.GetString(189488))
			{
				return StringTable.LabelStrings.GetString(189496);
			}
			if (state == StringTable.LabelStrings.GetString(189504))
			{
				return StringTable.LabelStrings.GetString(189512);
			}
			if (state == StringTable.LabelStrings.GetString(189520))
			{
				return StringTable.LabelStrings.GetString(189528);
			}
			if (state == StringTable.LabelStrings.GetString(189536))
			{
				return StringTable.LabelStrings.GetString(189544);
			}
			if (state == StringTable.LabelStrings.GetString(189552))
			{
				return StringTable.LabelStrings.GetString(189560);
			}
			if (state == StringTable.LabelStrings.GetString(189568))
			{
				return StringTable.LabelStrings.GetString(189576);
			}
			if (state == StringTable.LabelStrings.GetString(189584))
			{
				return StringTable.LabelStrings.GetString(189592);
			}
			if (state == StringTable.LabelStrings.GetString(189600))
			{
				return StringTable.LabelStrings.GetString(189608);
			}
			if (state == StringTable.LabelStrings.GetString(189616))
			{
				return StringTable.LabelStrings.GetString(189624);
			}
			if (state == StringTable.LabelStrings.GetString(189632))
			{
				return StringTable.LabelStrings.GetString(189640);
			}
			if (state == StringTable.LabelStrings.GetString(189648))
			{
				return StringTable.LabelStrings.GetString(189656);
			}
			if (state == StringTable.LabelStrings.GetString(189664))
			{
				return StringTable.LabelStrings.GetString(189672);
			}
			if (state == StringTable.LabelStrings.GetString(189680))
			{
				return StringTable.LabelStrings.GetString(189688);
			}
			if (state == StringTable.LabelStrings.GetString(189696))
			{
				return StringTable.LabelStrings.GetString(189704);
			}
			if (state == StringTable.LabelStrings.GetString(189712))
			{
				return StringTable.LabelStrings.GetString(189720);
			}
			if (state == StringTable.LabelStrings.GetString(189728))
			{
				return StringTable.LabelStrings.GetString(189736);
			}
			if (state == StringTable.LabelStrings.GetString(189744))
			{
				return StringTable.LabelStrings.GetString(189752);
			}
			if (state == StringTable.LabelStrings.GetString(189760))
			{
				return StringTable.LabelStrings.GetString(189768);
			}
			if (state == StringTable.LabelStrings.GetString(189776))
			{
				return StringTable.LabelStrings.GetString(189784);
			}
			if (state == StringTable.LabelStrings.GetString(189792))
			{
				return StringTable.LabelStrings.GetString(189800);
			}
			if (state == StringTable.LabelStrings.GetString(189808))
			{
				return StringTable.LabelStrings.GetString(189816);
			}
			if (state == StringTable.LabelStrings.GetString(189824))
			{
				return StringTable.LabelStrings.GetString(189832);
			}
			if (state == StringTable.LabelStrings.GetString(189840))
			{
				return StringTable.LabelStrings.GetString(189848);
			}
			return text;
		}
	}
}
