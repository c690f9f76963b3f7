/*
 * Cleans and splits raw form text for filing records. Names are cut into tokens on spaces and
 * punctuation and divided into first, middle, last and suffix parts, business names and addresses
 * lose a few banned characters, zips are cut to five characters, dates are rebuilt as
 * year-month-day, and amounts are checked and given two decimals. Amount failures are not thrown;
 * they are added as ErrorUtilities entries to a list the caller passes by reference. The name
 * getters each split the whole input again through ParseVendorName and share no state.
 * getStateList is the one method that reads stored data, fetching each recipient's address through
 * DataUtilities.
 */
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text.RegularExpressions;

namespace TorsaVan
{
    public class FormValidator
    {      
        /// <summary>
        /// True when TryParse reads the text as a decimal under the current culture; the parsed
        /// value is discarded, so callers parse again when they need it.
        /// </summary>
        private bool CheckDecimal(string input)
        {
            bool isAnnualWage = false;
            decimal dwage;
            if (decimal.TryParse(input, out dwage))
            {
                isAnnualWage = true;
            }
            else
            {
                isAnnualWage = false;
            }
            return isAnnualWage;
        }
        /// <summary>
        /// Titles and suffixes that the name getters compare with the upper-cased last token to
        /// decide whether it is a suffix rather than a surname.
        /// </summary>
        private static readonly List<string> suffixList = new List<string>(new string[] { "JR", "JR.", "SR", "SR.", "I", "II", "I.", "II.", "F", "F.", "MD", "MD.","PHD","PHD.","SIR","SIR.","DR.","DR","MR","MISS","MS","MRS","PROF" });

        /// <summary>
        /// Splits a full name into tokens on spaces, commas and sentence punctuation and drops
        /// empty pieces, so "John A. Smith" gives John, A and Smith; every token is also written to
        /// the console.
        /// </summary>
        private string[] ParseVendorName(string input)
        {
           
            // Get the array by splitting the string on spaces and commas:
            char[] separators = {' ', ',', '.', '!', '?'};
            var array = input.Split(separators,
                StringSplitOptions.RemoveEmptyEntries);
            // Display the array to the console:
            foreach (var value in array)
            {
                Console.WriteLine(value);
            }
            return array;
        }

        public string GetBusinessName(string input)
        {
            // Replacing a double space with a single space keeps the words on either side apart,
            // so "A  B" becomes "A B", while a single space is kept.
            string t = new string(' ', 2);
            // Only these three characters are removed; other punctuation stays as typed.
            char[] bannedCharacteres = { '*', ';', ':' };
            // Banned characters are removed first, so any spaces they leave behind are still
            // trimmed or collapsed by the next two steps.
            string result = RemoveBannedChars(input, bannedCharacteres);
            result = result.Trim();
            result = result.Replace(t, " ");
            return result;
        }
        /// <summary>
        /// Works like GetBusinessName but also strips # and %, so "12 Main St #4" becomes "12 Main
        /// St 4".
        /// </summary>
        public string GetAddressOrCity(string input)
        {
            string t = new string(' ', 2);
            char[] bannedCharacteres = { '*', ';', ':', '#', '%', '#' };
            string result = RemoveBannedChars(input, bannedCharacteres);
            result = result.Trim();
            result = result.Replace(t, " "); 
            return result;
        }
        /// <summary>
        /// Null or empty input gives an empty zip; otherwise spaces and hyphens are removed and
        /// only the first five characters are kept, so "12345-6789" becomes "12345" while shorter
        /// text is returned as it is.
        /// </summary>
        public string GetZip(string input)
        {
            string zipCode = "";
            if (!string.IsNullOrEmpty(input))
            {
                zipCode = input.Replace(" ", "");
                zipCode = zipCode.Replace("-", "");
                if(zipCode.Length > 5)
                   zipCode =   zipCode.Substring(0, 5);
            }
            else
            {
                zipCode = "";
            }
                
            return zipCode;
        }
        /// <summary>
        /// Returns the last token when its upper-cased form is in suffixList, keeping the token's
        /// own casing: "John Smith Jr." gives "Jr", because the period is a separator. Any other
        /// name gives an empty string.
        /// </summary>
        public string GetSuffixName(string input)
        {
            string SuffixName = "";
            if (!string.IsNullOrEmpty(input))
            {
                var arrname = ParseVendorName(input);
                if (arrname.Length == 0)
                {
                    SuffixName = "";
                }
                else
                {
                    string name = arrname[arrname.Length - 1].ToUpper();
                    if (suffixList.Contains(name)==false)
                    {
                        SuffixName = "";
                    }
                    else
                    {
                        SuffixName = arrname[arrname.Length-1];
                    }
                }
            }
            else
            {
                SuffixName = "";
            }

            return SuffixName;
        }
        /// <summary>
        /// The surname is the last token, or the token before it when the last is a suffix: "John A
        /// Smith Jr" and "John Smith" both give "Smith".
        /// </summary>
        public string GetLastName(string input)
        {
            string seqName = "";
            
            if (!string.IsNullOrEmpty(input))
            {     
                var arrname = ParseVendorName(input);
                if (arrname.Length == 0)
                {
                    seqName = "";
                }
                else
                {
                    string name = arrname[arrname.Length - 1].ToUpper();
                    if (suffixList.Contains(name)==false)
                    {
                        seqName = arrname[arrname.Length-1];
                    }
                    else
                    {
                        seqName = arrname[arrname.Length - 2];
                    }
                }
            }
            else
            {
                seqName="";
            }

            return seqName;
        }

        /// <summary>
        /// The first token is taken as the first name, so "John A Smith" gives "John".
        /// </summary>
        public string GetFirstName(string input)
        {
            string seqName="";
            if (!string.IsNullOrEmpty(input))
            {
               var arrname = ParseVendorName(input);
               // A name made only of separators yields no tokens, so an empty name is
               // returned.
               seqName = arrname.Length > 0 ? arrname[0] : "";                 
            }
            else
            {
               seqName = "";
            }
            return seqName;
        }


        /// <summary>
        /// Middle names are the tokens between the first name and the surname, joined by single
        /// spaces; a name with fewer than three tokens has none.
        /// </summary>
        public string GetMiddleName(string input)
        {
            string middleName = "";
            if(!string.IsNullOrEmpty(input))
            {
                var arrname = ParseVendorName(input);
                if (arrname.Length < 3)
                {
                    middleName = "";
                }
                else if (arrname.Length == 0)
                {
                    middleName = "";
                }
                else
                {
                    string name = arrname[arrname.Length - 1].ToUpper();
                    if (suffixList.Contains(name)==false)
                    {
                        // Without a suffix the first and last tokens are dropped, so "John Paul
                        // Adam Smith" gives "Paul Adam".
                        arrname = arrname.Where((n, idx) => idx!=0 && idx != (arrname.Length - 1)).ToArray();
                        if (arrname.Length == 1)
                        {
                            middleName = arrname[0];
                        }
                        else
                        {
                            middleName = String.Join(" ", arrname);
                        }
                    }
                    else
                    {
                        // With a suffix the surname is second to last, so three positions are
                        // dropped: "John A Smith Jr" gives "A", and "John Smith Jr" gives an empty
                        // string.
                        arrname = arrname.Where((n, idx) => idx != 0 && idx != (arrname.Length - 2) && idx != (arrname.Length - 1)).ToArray();
                        middleName = String.Join(" ", arrname);
                    }
                }

            }
            else
            {
                middleName = "";
            }


            return middleName;

        }
        /// <summary>
        /// Turns a month-first date such as "1/5/23" into "2023-01-05"; empty input gives an empty
        /// string.
        /// </summary>
        public string convertStringToDateNoTimeZoneType(string input)
        {
            string convertedDate="";
            if (input != "")
            {

                // The last element is the year, or the marker "Invalid date" when parseInputDate
                // could not read the text.
                string[] dateArr = parseInputDate(input);

                string year = dateArr[dateArr.Length - 1];
                if (year == "Invalid date")
                {
                    // An unreadable date keeps its original text after a placeholder date, so
                    // "20230105" becomes "0001-01-0120230105".
                    convertedDate = "0001-01-01" + dateArr[0];  
                }
                else
                {
                    //0000
                    int twoDigitYear;
                    // Two-digit years go through the invariant calendar's century rule, so 23
                    // becomes 2023; other lengths except four get one leading zero, so 999 becomes
                    // 0999.
                    if (year.Count() == 2 && int.TryParse(year, out twoDigitYear))
                        year = CultureInfo.InvariantCulture.Calendar.ToFourDigitYear(twoDigitYear).ToString();
                    else if (year.Count() != 4)
                        year = "0" + year;
                    //MM
                    string month = dateArr[0];
                    // Month and day get one leading zero when they are not two characters long, so
                    // 1 becomes 01.
                    if (month.Count() != 2)
                        month = "0" + month;

                    //DD 
                    string day = dateArr[1];
                    if (day.Count() != 2)
                        day = "0" + day;
                    
                    convertedDate = year + "-" + month + "-" + day;
                }
            }
            

            return convertedDate;
        }
        /// <summary>
        /// Splits the date on slashes and hyphens. Only text with no delimiter at all goes on to
        /// TryParseExact, and a successful parse is rewritten as M/d/yyyy and split again, so the
        /// caller still sees month, day and year in that order.
        /// </summary>
        string[] parseInputDate(string input)
        {
            char[] delimiters = { '/', '-' };

            string[] dateStrFormatList
                = new string[] {
                     "d/M/y"
                    ,"d-M-y",
                     "d/MM/y"
                    ,"d-MM-y",
                    "MM/d/y",
                    "MM-d-y",
                    "MM/d/y",
                    "MM-d-y",
                };

            string[] dateArr = input.Split(delimiters, StringSplitOptions.RemoveEmptyEntries);
            if (dateArr.Count() == 1)
            {
                
                    DateTime date;
                if (!DateTime.TryParseExact(input, dateStrFormatList, CultureInfo.InvariantCulture, DateTimeStyles.None, out date))
                {

                    // Appending the marker makes it the last element, where the caller reads the
                    // year.
                    dateArr =  dateArr.Append("Invalid date").ToArray(); 
                }
                else
                {
                    string dateString = date.ToString("M/d/yyyy");
                    dateArr = dateString.Split(delimiters, StringSplitOptions.RemoveEmptyEntries);
                }       
            }
            return dateArr;
        }

        /// <summary>
        /// Trims the amount. Blank text gives "0.00". Text that parses as a decimal and matches up
        /// to ten whole digits with at most two decimals is reformatted, so "1234.5" becomes
        /// "1234.50". Anything else is returned trimmed, with an error for CompId added to
        /// err_list.
        /// </summary>
        public string Get1099AmountValue(string input, string CompId,ref List<ErrorUtilities> err_list)
        {
            string amount = "";
            ErrorUtilities err = new ErrorUtilities();
            amount = input.Trim();
            if (input.Trim().Length != 0)
            {
                if ( CheckDecimal(amount) && Regex.IsMatch(amount, @"^[0-9]\d{0,9}(\.\d{1,2})?%?$"))
                {
                    amount = decimal.Parse(amount).ToString("0.00");
                }
                else
                {
                    err.strBusinessID = CompId;
                    err.Error = "Not a numeric value " + input;
                    err_list.Add(err);
                }
            }
            else
            { 
                amount =  "0.00";
            }
            return amount;

        }

        /// <summary>
        /// Keeps every character not in bannedChars, in their order, and joins them back into one
        /// string.
        /// </summary>
        private string RemoveBannedChars(string source, char[] bannedChars)
        {
            var query = source.Where(c =>!bannedChars.Contains(c));
            return string.Join("", query);
        }
        /// <summary>
        /// City, state and zip all come from an address such as "Austin, TX 78701" split on commas;
        /// the city is the part before the first comma.
        /// </summary>
        public string getCity(string input)
        {
            string[] address = parseAddress(input);

            string city= address[0];

            return city;
        }
        public string getState(string input)
        {
            string[] address = parseAddress(input);
            // The part after the comma starts with a space, so its first three characters are "
            // TX", and removing spaces leaves "TX".
            string state = address[1].Substring(0,3);
            state = state.Replace(" ", "");
            return state;
        }
        public string getZipCode(string input)
        {
            string[] address = parseAddress(input);
            // Splitting " TX 78701" on single spaces gives an empty first entry and then TX, so
            // the zip is at index 2.
            string[] zip = address[1].Split(new char[] { ' ' });

            string zipCode = zip[2];

            return zipCode;
        }

        private string[] parseAddress(string input)
        {
            char[] delimiters = {  ',' };
            
            string[] places = input.Split(delimiters, StringSplitOptions.RemoveEmptyEntries);             
            return places;
        }

        /// <summary>
        /// The amount in a box, 0 when the box is empty or holds no number.
        /// </summary>
        public decimal ToDec(string input)
        {
            decimal amount;
            return decimal.TryParse(input, out amount) ? amount : 0;
        }

        /// <summary>
        /// True when the text is a phone number: ten digits, with or without "(", ")", "-", "." and
        /// spaces around them.
        /// </summary>
        public bool checkPhoneNm(string input)
        {
            // Null counts as empty and fails; "(555) 123-4567" strips to ten digits and passes.
            string digits = Regex.Replace(input ?? "", @"[\s().-]", "");
            return digits.Length == 10 && digits.All(char.IsDigit);
        }

        /// <summary>
        /// Groups the recipients by the state of their address: one entry a state, keyed by the state
        /// code, holding the recipient ids. Null when none of them has a state.
        /// </summary>
        public List<Dictionary<string, List<long>>> getStateList(string companyID, List<long> recipientIds)
        {
            DataUtilities data = new DataUtilities();
            // Distinct looks up each recipient once. Every id costs a vendor lookup and then an
            // address lookup, and ids whose address has no state are left out.
            var byState = recipientIds.Distinct()
                .Select(id => new { id, state = data.getAdrressInfo(data.getVendorInfo(companyID, id).idAddressInfo, companyID).state })
                .Where(r => !string.IsNullOrEmpty(r.state))
                .GroupBy(r => r.state)
                .Select(g => new Dictionary<string, List<long>> { { g.Key, g.Select(r => r.id).ToList() } })
                .ToList();
            // An empty result is returned as null rather than as an empty list.
            return byState.Count > 0 ? byState : null;
        }
    }
}
