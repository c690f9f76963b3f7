/*
 * Reads single values and small groups of values out of payroll tax return XML files by streaming
 * each file forward with XmlReader or XmlTextReader. Most lookup methods share one pattern: an
 * integer page picks a section element, a header flag turns on once that element is read, the next
 * element named NodeElement sets a found flag, and the next text node is returned. The schedule
 * methods instead gather several fields into result objects, and getPreparer fills a PreparerInfo
 * from a file whose name comes from the report type given to the constructor. Every reading method
 * opens its own reader for each call, so no reader state is kept between calls. The only shared
 * state is _reportType, which getFileName and getPreparer depend on.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Xml;
using System.Windows.Forms;

namespace TorsaVan
{
    /// <summary>
    /// Holds only the report type chosen at construction. Every lookup method takes its input file
    /// path as a parameter and builds its own reader, so one instance can serve many files.
    /// </summary>
    class XMLutil
    {
        /// <summary>
        /// Picks the file name returned by getFileName, and through it the preparer file that
        /// getPreparer opens.
        /// </summary>
        enumReportType _reportType;

        /// <summary>
        /// Stores the report type that getFileName later maps to a file name. Nothing is read or
        /// checked here.
        /// </summary>
        public XMLutil(enumReportType reportType)
        {
            _reportType = reportType;
        }

        /// <summary>
        /// Leaves _reportType at the enum's default value, so getFileName and getPreparer then act
        /// on whichever report type that default is.
        /// </summary>
        public XMLutil()
        {
        }


        /// <summary>
        /// Maps the report type to a fixed XML file name. Only eW2 and e1099 have names. eW2State,
        /// eStateQuarterly, eStateMonthly and any other value give the empty string, which
        /// getPreparer combines into a path unchanged.
        /// </summary>
        public string getFileName()
        {
            string fileName = "";
            switch (_reportType)
            {
                case enumReportType.eW2:
                    fileName = "W2EFOutput.xml";
                    break;
                case enumReportType.e1099:
                    fileName = "Descartes1099EFOutput.xml";
                    break;
                case enumReportType.eW2State:
                    break;
                case enumReportType.eStateQuarterly:
                    break;
                case enumReportType.eStateMonthly:
                    break;
            }

            return fileName;

        }

        /// <summary>
        /// Returns the text of the first NodeElement that follows the section element picked by
        /// page: 1 is ReturnHeader, 2 is ReturnData and 3 is IRS941ScheduleB. On page 3 a month and
        /// day can narrow the search to one daily liability entry. The empty string comes back when
        /// nothing matches, when page is outside 1 to 3, or when the found element holds no text.
        /// Errors from opening or parsing the file are not caught and reach the caller.
        /// </summary>
        public string get941Field(string inputFile, string NodeElement, int page, string month = "", string day = "")
        {

            string returnValue = "";
            // Set once NodeElement is found. The next text node read then becomes the result.
            bool navigated = false;
            // Turns on when the section for the chosen page is entered, and NodeElement is only
            // looked for while it is on. It is cleared on a match, so a later element with the
            // same name is only picked up after the section element appears again.
            bool header = false;
            // On the month-and-day path of page 3, marks that the reader has reached the element
            // for the requested month.
            bool test1 = false;
            // Holds the DailyMonthlyLiabilityAmtGrp attribute of the last candidate element. It is
            // compared with day both when the element is read and again when its text is taken.
            string test3 = "";
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            // Whitespace nodes are kept because the whitespace case below treats whitespace right
            // after a matched element as an element with no text of its own.
            settings.IgnoreWhitespace = false;


            // The using block disposes the reader on every path, including the early returns
            // inside the loop.
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                // Reads node by node in document order with no going back, so the section element
                // must come before NodeElement in the file.
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            // The section tests are not exclusive with the header test below. When
                            // NodeElement is the section name itself, for example ReturnHeader on
                            // page 1, it matches on that same element.
                            if (page == 1)
                            {
                                if (reader.Name == "ReturnHeader")
                                    header = true;
                            }
                            if (page == 2)
                            {
                                if (reader.Name == "ReturnData")
                                    header = true;
                            }

                            if (page == 3)
                            {
                                if (reader.Name == "IRS941ScheduleB")
                                    header = true;
                            }

                            if (header)
                            {
                                // Pages 1 and 2 take the first NodeElement after the section
                                // start, and keep its name in NodeName.
                                if (page == 1 || page == 2)
                                {
                                    if (reader.Name == NodeElement)
                                    {
                                        navigated = true;
                                        header = false;
                                        NodeName = reader.Name;
                                    }
                                }
                                if (page == 3)
                                {
                                    // Without month and day, the first NodeElement in the schedule
                                    // is the target. A self-closing one has no text node, so it
                                    // returns the empty string at once instead of waiting for
                                    // text.
                                    if (month == "" && day == "")
                                    {
                                        if (reader.Name == NodeElement)
                                        {
                                            navigated = true;
                                            header = false;
                                            if (reader.IsEmptyElement)
                                            {
                                                returnValue = "";
                                                return returnValue;
                                            }
                                        }
                                    }
                                    else
                                    {
                                        // Only the month strings Jan, Feb and Mar can set test1,
                                        // each against its own element F941Jan, F941Feb or
                                        // F941Mar. Any other month string, such as Apr, leaves
                                        // test1 false, so no candidate is accepted and the method
                                        // returns the empty string.
                                        if (reader.Name == "F941Jan" && month == "Jan")
                                            test1 = true;
                                        else if (reader.Name == "F941Jan" && month == "Jan")
                                            test1 = false;
                                        else if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = false;

                                        if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = true;
                                        else if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = false;
                                        else if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = false;

                                        if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = true;
                                        else if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = false;
                                        else if (reader.Name == "F941Apr" && month == "Apr")
                                            test1 = false;

                                        // Within the chosen month, a NodeElement is accepted only
                                        // when its DailyMonthlyLiabilityAmtGrp attribute equals
                                        // day. For example, day "15" accepts an element carrying
                                        // that attribute value "15" and skips the others. An
                                        // element without the attribute gives null, which never
                                        // equals a string day.
                                        if (reader.Name == NodeElement && test1)
                                        {
                                            // The attribute must be read while the reader sits on
                                            // the element's start tag. By the time its text node
                                            // arrives, the reader has moved past the element's
                                            // attributes.
                                            test3 = reader["DailyMonthlyLiabilityAmtGrp"];
                                            if (test3 == day)
                                            {
                                                navigated = true;
                                                header = false;
                                            }
                                        }
                                    }
                                }
                            }

                            break;
                        case XmlNodeType.Text:
                            // On page 3 the text is accepted only if the flags still agree with
                            // the mode chosen by month and day.
                            if (page == 3)
                            {
                                if (month == "" && day == "")
                                {
                                    if (navigated)
                                    {
                                        returnValue = reader.Value;
                                        navigated = false;
                                        return returnValue;
                                    }
                                }
                                else
                                {
                                    // The month flag and the captured attribute are checked again
                                    // so that the text is taken only after an element that passed
                                    // the day test.
                                    if (navigated && test1 && test3 == day)
                                    {
                                        returnValue = reader.Value;
                                        navigated = false;
                                        return returnValue;
                                    }
                                }
                            }
                            else
                            {
                                // Pages 1 and 2 return the first text node read after the match.
                                // In unindented XML this can be the text of a child element when
                                // NodeElement has children.
                                if (navigated)
                                {
                                    returnValue = reader.Value;
                                    navigated = false;
                                    return returnValue;
                                }
                            }
                            break;
                        case XmlNodeType.Whitespace:
                            // Whitespace straight after a match on pages 1 and 2 means NodeElement
                            // has no direct text, for example when it only wraps child elements in
                            // an indented file, so the empty string is returned. Page 3 skips this
                            // and keeps waiting for text.
                            if (navigated && page != 3)
                            {
                                string test2 = NodeName;
                                return "";
                            }
                            break;
                    }
                }
                reader.Close();
            }
            // Reached only when the whole file was read without a returned value, so returnValue
            // is still the empty string.
            return returnValue;

        }

        /// <summary>
        /// Looks up a setup value with the same forward scan. Page 1 enters FileSetup, 2
        /// ReportingAgent, 3 Employer and 4 Contacts. Only the page 2 branch compares names with
        /// NodeElement, so the other pages set the section flag but never find a match, and they
        /// return the empty string after reading the whole file.
        /// </summary>
        public string getPRSetupField(string inputFile, string NodeElement, int page)
        {
            string returnValue = "";
            bool navigated = false;
            bool header = false;
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;


            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 1)
                            {
                                if (reader.Name == "FileSetup")
                                    header = true;
                            }
                            if (page == 2)
                            {
                                if (reader.Name == "ReportingAgent")
                                    header = true;
                            }
                            if (page == 3)
                            {
                                if (reader.Name == "Employer")
                                    header = true;
                            }
                            if (page == 4)
                            {
                                if (reader.Name == "Contacts")
                                    header = true;
                            }

                            if (header)
                            {
                                // The first NodeElement after ReportingAgent is taken. Clearing
                                // header means later elements of that name are ignored until
                                // ReportingAgent appears again.
                                if (page == 2)
                                {
                                    if (reader.Name == NodeElement)
                                    {
                                        navigated = true;
                                        header = false;
                                        NodeName = reader.Name;
                                    }
                                }



                            }

                            break;
                        case XmlNodeType.Text:
                            // The first text node after the match is the result and ends the read.
                            if (navigated)
                            {
                                returnValue = reader.Value;
                                navigated = false;
                                return returnValue;
                            }
                            break;

                        case XmlNodeType.Whitespace:
                            // An element followed directly by whitespace is treated as having no
                            // text, and the empty string is returned.
                            if (navigated && page != 3)
                            {
                                string test2 = NodeName;
                                return "";
                            }
                            break;
                    }
                }
                reader.Close();
            }
            // Always the empty string here, because every found value returns from inside the
            // loop.
            return returnValue;

        }


        /// <summary>
        /// Works like get941Field over a four-section layout: 1 is ReturnHeader, 2 IRSPayment, 3
        /// IRS941 and 4 IRS941ScheduleB. Pages 1 to 3 take the first text after NodeElement. Page 4
        /// follows the schedule rules, including the optional month and day filter that get941Field
        /// applies to its page 3.
        /// </summary>
        public string get941Field2020(string inputFile, string NodeElement, int page, string month = "", string day = "")
        {

            string returnValue = "";
            bool navigated = false;
            bool header = false;
            bool test1 = false;
            string test3 = "";
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;


            // The using block disposes the reader on each early return as well as at the end of
            // the file.
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 1)
                            {
                                if (reader.Name == "ReturnHeader")
                                    header = true;
                            }
                            if (page == 2)
                            {
                                if (reader.Name == "IRSPayment")
                                    header = true;
                            }
                            if (page == 3)
                            {
                                if (reader.Name == "IRS941")
                                    header = true;
                            }

                            if (page == 4)
                            {
                                if (reader.Name == "IRS941ScheduleB")
                                    header = true;
                            }

                            if (header)
                            {
                                // Pages 1 to 3 behave like pages 1 and 2 of get941Field. The first
                                // NodeElement in the section wins, and its name is kept in
                                // NodeName.
                                if (page == 1 || page == 2 || page == 3)
                                {
                                    if (reader.Name == NodeElement)
                                    {
                                        navigated = true;
                                        header = false;
                                        NodeName = reader.Name;
                                    }
                                }
                                if (page == 4)
                                {
                                    // Without month and day, the first NodeElement in the schedule
                                    // is taken. A self-closing one returns the empty string at
                                    // once, since no text node follows it.
                                    if (month == "" && day == "")
                                    {
                                        if (reader.Name == NodeElement)
                                        {
                                            navigated = true;
                                            header = false;
                                            if (reader.IsEmptyElement)
                                            {
                                                returnValue = "";
                                                return returnValue;
                                            }
                                        }
                                    }
                                    else
                                    {

                                        // As in get941Field, only Jan, Feb and Mar select a month,
                                        // each against F941Jan, F941Feb or F941Mar. Other month
                                        // strings leave test1 false and the result empty.
                                        if (reader.Name == "F941Jan" && month == "Jan")
                                            test1 = true;
                                        else if (reader.Name == "F941Jan" && month == "Jan")
                                            test1 = false;
                                        else if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = false;

                                        if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = true;
                                        else if (reader.Name == "F941Feb" && month == "Feb")
                                            test1 = false;
                                        else if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = false;

                                        if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = true;
                                        else if (reader.Name == "F941Mar" && month == "Mar")
                                            test1 = false;
                                        else if (reader.Name == "F941Apr" && month == "Apr")
                                            test1 = false;



                                        // The candidate must also carry
                                        // DailyMonthlyLiabilityAmtGrp equal to day. The attribute
                                        // is read here, on the start tag, and kept in test3 so it
                                        // can be checked again when the text arrives.
                                        if (reader.Name == NodeElement && test1)
                                        {
                                            test3 = reader["DailyMonthlyLiabilityAmtGrp"];
                                            if (test3 == day)
                                            {
                                                navigated = true;
                                                header = false;
                                            }
                                        }
                                    }
                                }
                            }

                            break;
                        case XmlNodeType.Text:
                            // Page 4 text is taken only when the flags set above still agree with
                            // the chosen mode. Other pages take the first text after the match.
                            if (page == 4)
                            {
                                if (month == "" && day == "")
                                {
                                    if (navigated)
                                    {
                                        returnValue = reader.Value;
                                        navigated = false;
                                        return returnValue;
                                    }
                                }
                                else
                                {
                                    if (navigated && test1 && test3 == day)
                                    {
                                        returnValue = reader.Value;
                                        navigated = false;
                                        return returnValue;
                                    }
                                }
                            }
                            else
                            {
                                if (navigated)
                                {
                                    returnValue = reader.Value;
                                    navigated = false;
                                    return returnValue;
                                }
                            }
                            break;
                        case XmlNodeType.Whitespace:
                            // Whitespace right after a match on pages 1 to 3 means the element has
                            // no direct text and yields the empty string. Page 4 keeps reading
                            // until a text node.
                            if (navigated && page != 4)
                            {
                                string test2 = NodeName;
                                return "";
                            }
                            break;
                    }
                }

                reader.Close();
            }
            // Still the empty string when reached, since found values return from inside the loop.
            return returnValue;

        }


        /// <summary>
        /// Returns the text of the first NodeElement after the section picked by page: 1 is
        /// ReturnHeader, 2 is ReturnData and 3 is IRS940ScheduleA. The flag go marks a match, and
        /// the next text node is returned. The empty string comes back when there is no match or
        /// page is outside 1 to 3.
        /// </summary>
        public string get940Field(string inputFile, string NodeElement, int page)
        {

            string returnValue = "";
            bool go = false;
            bool header = false;
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 1)
                            {
                                if (reader.Name == "ReturnHeader")
                                    header = true;
                            }
                            if (page == 2)
                            {
                                if (reader.Name == "ReturnData")
                                    header = true;
                            }

                            if (page == 3)
                            {
                                if (reader.Name == "IRS940ScheduleA")
                                    header = true;
                            }


                            if (header)
                            {
                                // The first NodeElement after the section start wins, and header
                                // is cleared so later ones are ignored until the section element
                                // repeats.
                                if (page == 1 || page == 2 || page == 3)
                                {
                                    if (reader.Name == NodeElement)
                                    {
                                        go = true;
                                        header = false;
                                        NodeName = reader.Name;
                                    }
                                }
                            }

                            break;
                        case XmlNodeType.Text:
                            // The first text node after the match is returned and ends the read.
                            if (go)
                            {
                                returnValue = reader.Value;
                                go = false;
                                return returnValue;
                            }
                            break;
                        case XmlNodeType.Whitespace:
                            // On pages 1 and 2, whitespace after a match ends the search with the
                            // empty string. Page 3 does not, so a match with no direct text takes
                            // the next text node found later in the file.
                            if (go && page != 3)
                            {
                                string test2 = NodeName;
                                return "";
                            }
                            break;
                    }
                }
                reader.Close();
            }
            // Still the empty string when reached.
            return returnValue;

        }





        /// <summary>
        /// Collects one state's credit reduction fields from the IRS940ScheduleA elements into a
        /// ScheduleA940, then normalizes them. Only page 3 reads anything. A state group is matched
        /// only when NodeElement is IRS940ScheduleA and that element's USStateAbbreviationCd
        /// attribute equals state. The wages, rate and amount text that follow fill the result.
        /// Wages and amount are then written with two decimals, and an empty rate gets a default.
        /// </summary>
        public ScheduleA940 get940ScheduleA(string inputFile, string NodeElement, int page, string state = "")
        {

            string returnValue = "";
            bool go;
            // On for the group whose state code matches, and off after its credit reduction amount
            // is read. The three field flags below are only set while it is on.
            bool stateMatched = false;
            // Each of these flags marks that the next text node belongs to the named field. It is
            // cleared as soon as that text is stored.
            bool wagesNext = false;
            bool rateNext = false;
            bool amountNext = false;
            go = false;
            string NodeName = "";
            string NodeName1 = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;
            ScheduleA940 scheduleA = new ScheduleA940();
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 3)
                            {
                                // The state attribute is read from the IRS940ScheduleA element
                                // itself, and only when the caller passes that same name as
                                // NodeElement. With any other NodeElement no state ever matches.
                                if (reader.Name == "IRS940ScheduleA")
                                {

                                    if (reader.Name == NodeElement)
                                    {
                                        // The attribute indexer gives null when the attribute is
                                        // absent, which never equals a string state. The default
                                        // empty state therefore matches nothing.
                                        NodeName1 = reader["USStateAbbreviationCd"];
                                        returnValue = reader.Value;
                                        if (NodeName1 == state)
                                        {
                                            stateMatched = true;
                                            scheduleA.FUTAStateCd = NodeName1;
                                        }
                                        NodeName = reader.Name;
                                    }
                                }

                                // These three element names are only flagged while stateMatched is
                                // on, so values in other states' groups are skipped.
                                if (reader.Name == "TotalTaxableFUTAWagesAmt" && stateMatched)
                                    wagesNext = true;

                                if (reader.Name == "CreditReductionRt" && stateMatched)
                                    rateNext = true;

                                if (reader.Name == "CreditReductionTotalAmt" && stateMatched)
                                    amountNext = true;
                            }
                            break;
                        case XmlNodeType.Text:
                            if (page == 3 && stateMatched)
                            {

                                // Stores the text into whichever field flag is set and clears that
                                // flag.
                                if (wagesNext)
                                {
                                    scheduleA.TotalTaxableFUTAWagesAmt = reader.Value;
                                    wagesNext = false;
                                }
                                if (rateNext)
                                {
                                    scheduleA.CreditReductionRt = reader.Value;
                                    rateNext = false;
                                }
                                if (amountNext)
                                {
                                    scheduleA.CreditReductionAmt = reader.Value;
                                    amountNext = false;
                                    // Credit reduction amount is taken as the last field of the
                                    // matched state's group. Once it is read, stateMatched is cleared, so
                                    // later groups for other states don't overwrite the result.
                                    stateMatched = false;
                                }
                                returnValue = reader.Value;
                            }
                            break;
                        case XmlNodeType.Whitespace:
                            if (go && page != 3)
                            {
                                string test2 = NodeName;
                                return null;
                            }
                            break;
                    }
                }
                reader.Close();
            }
            decimal num1;
            // Normalizes wages. Empty text becomes "0.0". Anything else is parsed with
            // Convert.ToDecimal under the current culture and written back with two decimals, so
            // "1234.5" becomes "1234.50". Text that does not parse as a number throws a
            // FormatException out of the method.
            string test3 = scheduleA.TotalTaxableFUTAWagesAmt.ToString();
            if (test3 == "")
                scheduleA.TotalTaxableFUTAWagesAmt = "0.0";
            else
            {
                num1 = Convert.ToDecimal(test3);
                scheduleA.TotalTaxableFUTAWagesAmt = num1.ToString("0.00");
                test3 = "";
            }
            // Same normalization for the credit reduction amount: "12" becomes "12.00", and empty
            // becomes "0.0".
            test3 = scheduleA.CreditReductionAmt.ToString();
            if (test3 == "")
                scheduleA.CreditReductionAmt = "0.0";
            else
            {
                num1 = Convert.ToDecimal(test3);
                scheduleA.CreditReductionAmt = num1.ToString("0.00");
                test3 = "";
            }
            // The rate is kept as read, without reformatting. Only an empty rate is replaced, with
            // "0.00".
            test3 = scheduleA.CreditReductionRt.ToString();
            if (test3 == "")
                scheduleA.CreditReductionRt = "0.00";
            return scheduleA;

        }

        /// <summary>
        /// Returns the text of the first NodeElement found after StateQuarterlyControlData. Only
        /// page 1 enters that section, so any other page returns the empty string after reading the
        /// whole file.
        /// </summary>
        public string getDE9Field(string inputFile, string NodeElement, int page, string month = "", string day = "")
        {

            string returnValue = "";
            bool navigated = false;
            bool header = false;
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;


            // The using block disposes the reader on every return path.
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 1)
                            {
                                if (reader.Name == "StateQuarterlyControlData")
                                    header = true;
                            }


                            if (header)
                            {
                                // Any element name can match once the section is entered,
                                // including StateQuarterlyControlData itself. A self-closing match
                                // returns the empty string at once, since no text node follows it.
                                if (reader.Name == NodeElement)
                                {
                                    navigated = true;
                                    header = false;
                                    if (reader.IsEmptyElement)
                                    {
                                        returnValue = "";
                                        return returnValue;
                                    }
                                }
                            }

                            break;
                        case XmlNodeType.Text:
                            // The first text node after the match is returned and ends the read.
                            // An element with child elements can therefore yield the text of its
                            // first child.
                            if (navigated)
                            {
                                returnValue = reader.Value;
                                navigated = false;
                                return returnValue;
                            }
                            break;
                        case XmlNodeType.Whitespace:

                            if (navigated && page != 1)
                            {
                                string test2 = NodeName;
                                return "";
                            }


                            break;
                    }
                }
                reader.Close();
            }
            // Still the empty string when reached, as found values return from inside the loop.
            return returnValue;

        }

        public string createTemplateXML()
        {
            string returnValue = "";
            string xmlString = "";
            returnValue = getFileName();
            return xmlString;
        }

        public void insertCompany(string cmp, string _file)
        {

        }

        public void deleteCompany()
        {

        }

        public void readComapnies()
        {

        }

        /// <summary>
        /// Loads preparer and signer details from the file named by getFileName inside the folder
        /// given by PublicVariables.GetPreparerPath. Each recognized element name sets a numeric
        /// code, and the next text node is stored into the matching PreparerInfo field. A tag that
        /// occurs more than once therefore leaves the value of its last occurrence. Fields whose
        /// tags are absent keep whatever a new PreparerInfo starts with.
        /// </summary>
        public PreparerInfo getPreparer()
        {
            PreparerInfo returnInfo = new PreparerInfo();
            PublicVariables myRV = new PublicVariables();
            string path = myRV.GetPreparerPath();
            string _fileName = getFileName();
            // When the report type has no file name, getFileName gives the empty string and
            // Path.Combine returns just the preparer folder, so the reader is given a folder
            // rather than a file.
            string preparerFile = Path.Combine(path, _fileName);

            XmlTextReader reader = new XmlTextReader(preparerFile);
            string stroutput = "";
            // navigated says a recognized tag was just read, and count says which one. Both are
            // reset once its text is stored.
            bool navigated = false;
            int count = 0;

            while (reader.Read())
            {
                switch (reader.NodeType)
                {

                    case XmlNodeType.Element:
                        // Each test compares against a different name, so at most one of these
                        // sets count for a given element. The codes run 1 to 19 in the order the
                        // tags are listed.
                        if (reader.Name == "BusinessName")
                        {
                            navigated = true;
                            count = 1;
                        }
                        if (reader.Name == "BusinessNameLine1Txt")
                        {
                            navigated = true;
                            count = 2;
                        }
                        if (reader.Name == "ContactName")
                        {
                            navigated = true;
                            count = 3;
                        }
                        if (reader.Name == "Location")
                        {
                            navigated = true;
                            count = 4;
                        }
                        if (reader.Name == "AddressLine1Txt")
                        {
                            navigated = true;
                            count = 5;
                        }
                        if (reader.Name == "AddressLine2Txt")
                        {
                            navigated = true;
                            count = 6;
                        }
                        if (reader.Name == "CityNm")
                        {
                            navigated = true;
                            count = 7;
                        }
                        if (reader.Name == "USStateCd")
                        {
                            navigated = true;
                            count = 8;
                        }
                        if (reader.Name == "USZIPCd")
                        {
                            navigated = true;
                            count = 9;
                        }
                        if (reader.Name == "ContactTitle")
                        {
                            navigated = true;
                            count = 10;
                        }
                        if (reader.Name == "ContactPhoneNum")
                        {
                            navigated = true;
                            count = 11;
                        }
                        if (reader.Name == "ContactFaxNum")
                        {
                            navigated = true;
                            count = 12;
                        }
                        if (reader.Name == "ContactEmailAddress")
                        {
                            navigated = true;
                            count = 13;
                        }
                        if (reader.Name == "FilerID")
                        {
                            navigated = true;
                            count = 14;
                        }
                        if (reader.Name == "EIN")
                        {
                            navigated = true;
                            count = 15;
                        }
                        if (reader.Name == "Position")
                        {
                            navigated = true;
                            count = 16;
                        }

                        if (reader.Name == "ReturnERInfoSignatureName")
                        {
                            navigated = true;
                            count = 17;
                        }

                        if (reader.Name == "ReturnERInfoSignatureCntctPhnNum")
                        {
                            navigated = true;
                            count = 18;
                        }

                        if (reader.Name == "ReturnERInfoSignatureTitle")
                        {
                            navigated = true;
                            count = 19;
                        }



                        break;

                    case XmlNodeType.Text:

                        if (navigated)
                        {
                            // Tag codes 2, 4, 6 and 10 have no case here, so text after
                            // BusinessNameLine1Txt, Location, AddressLine2Txt or ContactTitle is
                            // dropped. The flag for those tags stays set until a later tag changes
                            // the code.
                            if (count == 1)
                            {
                                // Storing a value clears navigated and count, so only the first
                                // text node after a tag is used, and text from unrecognized
                                // elements in between is ignored.
                                returnInfo.PreparerBusinessName = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 3)
                            {
                                returnInfo.PreparerContactName = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 16)
                            {
                                returnInfo.PreparerPosition = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 11)
                            {
                                returnInfo.PreparerPhoneNumber = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 12)
                            {
                                returnInfo.PreparerFaxNumer = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 13)
                            {
                                returnInfo.PreparerEmail = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 14)
                            {
                                returnInfo.PreparerPIN = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 15)
                            {
                                // Code 15 comes from the EIN tag and is the only one stored into
                                // Federalid.
                                returnInfo.Federalid = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 5)
                            {
                                returnInfo.PreparerAddress = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 7)
                            {
                                returnInfo.PreparerCity = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 8)
                            {
                                returnInfo.PreparerState = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 9)
                            {
                                returnInfo.PreparerZip = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            // Codes 17 to 19 fill the signer fields from the ReturnERInfoSignature
                            // tags, separately from the contact name and phone above.
                            if (count == 17)
                            {
                                returnInfo.signerName = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 18)
                            {
                                returnInfo.signerPhone = reader.Value;
                                navigated = false;
                                count = 0;
                            }

                            if (count == 19)
                            {
                                returnInfo.signerTitle = reader.Value;
                                navigated = false;
                                count = 0;
                            }
                        }

                        break;
                }
            }
            reader.Close();
            // Returned whether or not any tag was found. A file with none of the tags gives an
            // untouched PreparerInfo.
            return returnInfo;
        }

        /// <summary>
        /// Reads the DefaultPayrollDir setting from task.xml in the given folder. The path is built
        /// by appending a backslash and the file name, so "dir" becomes "dir\task.xml". If that
        /// file does not exist, nothing is opened and the empty string is returned.
        /// </summary>
        public string GetDataInfo(string evbeRix)
        {
            string _returnValue = "";
            string taskXmlFile = evbeRix + "\\task.xml";

            if (File.Exists(taskXmlFile))
            {
                XmlTextReader reader = new XmlTextReader(taskXmlFile);
                bool navigated = false;
                // Uses the same flag-and-code scheme as getPreparer, with 1 as the only code.
                int count = 0;

                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (reader.Name == "DefaultPayrollDir")
                            {
                                navigated = true;
                                count = 1;
                            }
                            break;

                        case XmlNodeType.Text:
                            if (navigated)
                            {
                                // The whole file is read even after a match, so each later
                                // DefaultPayrollDir overwrites the value and the last one wins.
                                if (count == 1)
                                {
                                    _returnValue = reader.Value;
                                    navigated = false;
                                    count = 0;
                                }
                            }
                            break;
                    }
                }
                reader.Close();


            }
            // The empty string when the file is missing or has no DefaultPayrollDir text.
            return _returnValue;


        }

        /// <summary>
        /// Works like get940Field, with sections ReturnHeader, ReturnData and IRS943ScheduleA for
        /// pages 1 to 3. On pages 1 and 2, whitespace after a match ends the search with the empty
        /// string. On page 3 the next text node later in the file is taken.
        /// </summary>
        public string get943Field(string inputFile, string NodeElement, int page, string month = "", string day = "")
        {

            string returnValue = "";
            bool go = false;
            bool header = false;
            string NodeName = "";
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 1)
                            {
                                if (reader.Name == "ReturnHeader")
                                    header = true;
                            }
                            if (page == 2)
                            {
                                if (reader.Name == "ReturnData")
                                    header = true;
                            }

                            if (page == 3)
                            {
                                if (reader.Name == "IRS943ScheduleA")
                                    header = true;
                            }


                            if (header)
                            {
                                // The first NodeElement after the section start wins. Clearing
                                // header ignores later ones until the section element appears
                                // again.
                                if (page == 1 || page == 2 || page == 3)
                                {
                                    if (reader.Name == NodeElement)
                                    {
                                        go = true;
                                        header = false;
                                        NodeName = reader.Name;
                                    }
                                }
                            }

                            break;
                        case XmlNodeType.Text:
                            // The first text node after the match is returned and ends the read.
                            if (go)
                            {
                                returnValue = reader.Value;
                                go = false;
                                return returnValue;
                            }
                            break;
                        case XmlNodeType.Whitespace:
                            if (go && page != 3)
                            {
                                string test2 = NodeName;
                                return "";
                            }
                            break;
                    }
                }
                reader.Close();
            }
            // Still the empty string when reached.
            return returnValue;

        }

        /// <summary>
        /// Builds one _943ScheduleA per month of the schedule, reading elements named IRS943Month1
        /// through IRS943Month12 in that order. Within a month, each TaxLiabilityAmtGrp gives a
        /// state code from its USStateAbbreviationCd attribute and an amount from its
        /// TaxLiabilityAmt child, added to that month's TaxLiabilityAmt keyed by state. A month
        /// entry is appended when its closing tag is read, so entries keep file order. Groups are
        /// gathered only on page 3, and only when NodeElement is TaxLiabilityAmtGrp.
        /// </summary>
        public List<_943ScheduleA> get943ScheduleA(string inputFile, string NodeElement, int page)
        {
            List<_943ScheduleA> _943values = new List<_943ScheduleA>();
            _943ScheduleA monthEntry = new _943ScheduleA();
            // The number of the month element expected next. Only IRS943Month plus this number is
            // recognized, so months must appear in ascending order without gaps. If IRS943Month2
            // is missing, IRS943Month3 and later never match and no further groups are read.
            int month = 1;
            string state = "";
            string returnValue = "";
            string NodeName = "";
            // On between the start and end of the expected month element, and groups are only read
            // while it is on.
            bool newMonth = false;
            // Set when a group's state is read and cleared once its amount is stored, which ties
            // each amount to the state of its own group.
            bool attributes = false;
            // Set on the TaxLiabilityAmt element, so the next text node is taken as the amount.
            bool go = false;
            XmlReaderSettings settings = new XmlReaderSettings();
            settings.IgnoreWhitespace = false;
            string number = "";
            using (XmlReader reader = XmlReader.Create(inputFile, settings))
            {
                while (reader.Read())
                {
                    switch (reader.NodeType)
                    {
                        case XmlNodeType.Element:
                            if (page == 3)
                            {
                                if (reader.Name == "IRS943Month" + month.ToString())
                                {
                                    newMonth = true;
                                    monthEntry.MonthCd = month.ToString();
                                    // XmlReader gives a self-closing element no end tag. The entry
                                    // is therefore discarded and the counter advanced here, and
                                    // that month gets no entry in the list. For example,
                                    // <IRS943Month2/> moves the counter to 3, and the next entry
                                    // added is for month 3.
                                    if (reader.IsEmptyElement)
                                    {
                                        monthEntry = new _943ScheduleA();
                                        newMonth = false;
                                        month++;
                                    }
                                }


                                if (reader.Name == "TaxLiabilityAmtGrp" && newMonth)
                                {

                                    // The group test also requires NodeElement to be
                                    // TaxLiabilityAmtGrp. With any other NodeElement no state is
                                    // read, and no amounts are added to any month.
                                    if (reader.Name == NodeElement)
                                    {
                                        state = reader["USStateAbbreviationCd"];
                                        returnValue = reader.Value;
                                        NodeName = reader.Name;
                                        attributes = true;
                                    }
                                }


                                if (reader.Name == "TaxLiabilityAmt" && attributes)
                                {

                                    go = true;


                                }


                            }
                            break;
                        case XmlNodeType.Text:
                            if (page == 3 && attributes)
                            {

                                if (go)
                                {
                                    // Convert.ToDecimal parses the text with the current culture
                                    // and throws a FormatException on text that is not a number,
                                    // which leaves the method.
                                    monthEntry.TaxLiabilityAmt.Add(state, Convert.ToDecimal(reader.Value));
                                    attributes = false;
                                    go = false;

                                }


                            }

                            break;
                        case XmlNodeType.EndElement:
                            // Closing the expected month stores the entry and starts a fresh one.
                            // After month 12 the counter stays at 12. The break there only leaves
                            // the switch, and reading goes on to the end of the file.
                            if (reader.Name == "IRS943Month" + month.ToString())
                            {

                                _943values.Add(monthEntry);
                                monthEntry = new _943ScheduleA();
                                newMonth = false;
                                if (month == 12)
                                {
                                    break;
                                }
                                else
                                {
                                    month++;
                                }

                            }

                            break;




                    }
                }
                reader.Close();
            }

            // Entries are in the order their month elements closed in the file.
            return _943values;



        }
    }
}
