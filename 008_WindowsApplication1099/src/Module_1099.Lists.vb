' Shared lookup data for the module: two regular-expression patterns, the state codes, the
' form-type keys, lists of field labels and, for each form type, its box identifiers. Every list
' is a List(Of String) held in a field typed Object, so a caller has to cast it or use late
' binding to reach Count, Contains or an index. The fields are Friend and can be changed, so a
' change made through one caller is seen by every other caller in the assembly.
Imports C1.C1Pdf
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1Input
Imports C1.Win.C1List
Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command

Imports C1.Win.C1Report
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports AxAcroPDFLib

Partial Module Module_1099

    Friend patternEmail As String = "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9][\-a-z0-9]{0,22}[a-z0-9]))$"
    ''' <summary>
    ''' Not anchored, so it matches the first run of digits and commas, with an optional dot
    ''' followed by one or more digits. In "$1,234.50" the match is "1,234.50", starting after the
    ''' dollar sign. For ".5" the match is only "5", because the part before the dot needs at least
    ''' one digit or comma. A lone "," also matches.
    ''' </summary>
    Friend patternAmount As String = "(?:\d|,)+(?:\.(?:\d)+)?"

    ''' <summary>
    ''' Two-letter postal codes in alphabetical order, 53 entries, including DC, PR and VI.
    ''' </summary>
    Friend listState As Object = New List(Of String) From {
        "AK",
        "AL",
        "AR",
        "AZ",
        "CA",
        "CO",
        "CT",
        "DC",
        "DE",
        "FL",
        "GA",
        "HI",
        "IA",
        "ID",
        "IL",
        "IN",
        "KS",
        "KY",
        "LA",
        "MA",
        "MD",
        "ME",
        "MI",
        "MN",
        "MO",
        "MS",
        "MT",
        "NC",
        "ND",
        "NE",
        "NH",
        "NJ",
        "NM",
        "NV",
        "NY",
        "OH",
        "OK",
        "OR",
        "PA",
        "PR",
        "RI",
        "SC",
        "SD",
        "TN",
        "TX",
        "UT",
        "VA",
        "VI",
        "VT",
        "WA",
        "WI",
        "WV",
        "WY"
    }

    ''' <summary>
    ''' The names the print offsets are kept under in CreditsUpdate.xml, as the print code reads
    ''' them: each form type for the 1099 copies, and the keys of the 1096 screens.
    ''' </summary>
    Friend list1099_Adjust As Object = New List(Of String) From {
        "1098",
        "1098-E",
        "1098-T",
        "1099-A",
        "1099-B",
        "1099-C",
        "1099-DIV",
        "1099-INT",
        "1099-K",
        "1099-MISC",
        "1099-NEC",
        "1099-OID",
        "1099-PATR",
        "1099-Q",
        "1099-R",
        "1099-S",
        "1099-SA",
        "1096",
        "f1096_23",
        "1096-X-Margin"
    }

    ''' <summary>
    ''' The 17 form types, the keys stored in Main_1099.Type1099. Their order is the order of the
    ''' 1096 screens' type buttons.
    ''' </summary>
    Friend list1099_2020 As Object = New List(Of String) From {
        "1098",
        "1098-E",
        "1098-T",
        "1099-A",
        "1099-B",
        "1099-C",
        "1099-DIV",
        "1099-INT",
        "1099-K",
        "1099-MISC",
        "1099-NEC",
        "1099-OID",
        "1099-PATR",
        "1099-Q",
        "1099-R",
        "1099-S",
        "1099-SA"
    }

    ''' <summary>
    ''' Sixteen display labels, each ending in a colon, kept in declared order.
    ''' </summary>
    Friend list1099_2016 As Object = New List(Of String) From {
        "Account No:",
        "Address:",
        "Address Line 1:",
        "Address Line 2:",
        "City:",
        "Email:",
        "Fax:",
        "Primary Federal ID Number:",
        "Name 1:",
        "Name 2:",
        "Phone Number:",
        "State:",
        "Zip Code:",
        "Signature name of title:",
        "Email address of agent (Required):",
        "Telephone number of agent (Required):"
    }

    ''' <summary>
    ''' Fifteen display labels in declared order. "City:" and "State:" also appear in list1099_2016.
    ''' </summary>
    Friend list1099 As Object = New List(Of String) From {
        "EIN Control Name for Participant:",
        "Federal ID Number:",
        "Name 1 for EIN Control Name:",
        "Name 2 for EIN Control Name:",
        "Name of Transmitter (1099 buyer):",
        "Street Address:",
        "City:",
        "State:",
        "ZIP Code:",
        "Foreign Country Name:",
        "Foreign Postal Code:",
        "Contact (agent) Name:",
        "Contact (agent) Phone Number:",
        "Email Address 1 (Required):",
        "Email Address 2:"
    }


    ''' <summary>
    ''' Unlike the other box lists, these entries are written as "Field" plus a number instead of a
    ''' bare box number.
    ''' </summary>
    Friend listBox1098 As Object = New List(Of String) From {
    "Field1",
    "Field6"
}


    Friend listBox1098_E As Object = New List(Of String) From {
    "1"
}

    ''' <summary>
    ''' Entries are box numbers kept as strings, so they compare as text and not as numbers.
    ''' </summary>
    Friend listBox1098_T As Object = New List(Of String) From {
    "1",
    "2",
    "3",
    "4",
    "5",
    "10"
}


    ''' <summary>
    ''' Box identifiers for 1099-A are letters, not numbers.
    ''' </summary>
    Friend listBox1099_A As Object = New List(Of String) From {
    "A",
    "B"
}


    ''' <summary>
    ''' The boxes of each form type are those whose amount the form's entry screen reads (GetBoxAmount).
    ''' </summary>
    Friend listBox1099_B As Object = New List(Of String) From {
    "1D",
    "1E",
    "1G",
    "1",
    "2",
    "3",
    "4",
    "5",
    "6"
}

    ''' <summary>
    ''' Only boxes 2, 3 and 7 are listed. Any other box is absent from this list.
    ''' </summary>
    Friend listBox1099_C As Object = New List(Of String) From {
    "2",
    "3",
    "7"
}


    ''' <summary>
    ''' Box identifiers for 1099-Q are letters.
    ''' </summary>
    Friend listBox1099_Q As Object = New List(Of String) From {
    "F",
    "G",
    "H"
}


    ''' <summary>
    ''' Identifiers mix numbers with letter suffixes, such as "1A" and "2E", and keep their declared
    ''' order.
    ''' </summary>
    Friend listBox1099_DIV As Object = New List(Of String) From {
    "1A",
    "1B",
    "2A",
    "2B",
    "2E",
    "2F",
    "3",
    "4",
    "5",
    "6",
    "7",
    "9",
    "10",
    "12"
}

    ''' <summary>
    ''' Box numbers 1 to 13 without 7 and 12.
    ''' </summary>
    Friend listBox1099_INT_15 As Object = New List(Of String) From {
    "1",
    "2",
    "3",
    "4",
    "5",
    "6",
    "8",
    "9",
    "10",
    "11",
    "13"
}


    ''' <summary>
    ''' Unlike listBox1099_INT_15, these are descriptive labels with the box number written before a
    ''' colon, plus two entries that are not boxes.
    ''' </summary>
    Friend listBox1099_INT_14 As Object = New List(Of String) From {
    "State/PayerÔÇÖs Federal ID Number",
    "Account Number",
    "1: Interest Income",
    "2: Early Withdrawal Penalty",
    "3: Interest on U.S. Savings",
    "4: Federal Income Tax Withheld",
    "5: Investment Expense",
    "6: Foreign Tax Paid",
    "8: Foreign Country/U.S. Possession",
    "9: Tax-Exempt Interest"
}


    ''' <summary>
    ''' Box numbers in ascending order, skipping 4, 7 and 11 to 13.
    ''' </summary>
    Friend listBox1099_MISC As Object = New List(Of String) From {
    "1",
    "2",
    "3",
    "5",
    "6",
    "8",
    "9",
    "10",
    "14"
}


    ''' <summary>
    ''' Starts at "1A". No plain "1" is listed.
    ''' </summary>
    Friend listBox1099_OID As Object = New List(Of String) From {
    "1A",
    "2",
    "3",
    "4",
    "5",
    "6",
    "8",
    "9",
    "10"
}


    ''' <summary>
    ''' Holds boxes 1, 3 and 4.
    ''' </summary>
    Friend listBox1099_NEC As Object = New List(Of String) From {
    "1",
    "3",
    "4"
}


    ''' <summary>
    ''' Holds boxes 1, 2 and 3, which differs from listBox1099_NEC in its middle entry.
    ''' </summary>
    Friend listBox1099_NEC_25 As Object = New List(Of String) From {
    "1",
    "2",
    "3"
}


    ''' <summary>
    ''' Box identifiers for 1099-PATR are the letters A to D.
    ''' </summary>
    Friend listBox1099_PATR As Object = New List(Of String) From {
    "A",
    "B",
    "C",
    "D"
}


    ''' <summary>
    ''' Includes the lettered boxes "2A" and "9B".
    ''' </summary>
    Friend listBox1099_R As Object = New List(Of String) From {
    "1",
    "2A",
    "3",
    "4",
    "5",
    "6",
    "8",
    "9B",
    "10"
}

    ''' <summary>
    ''' Only boxes 1 and 2 are listed.
    ''' </summary>
    Friend listBox1099_S As Object = New List(Of String) From {
    "1",
    "2"
}

    ''' <summary>
    ''' Boxes 1, 2 and 4. Box 3 is not listed.
    ''' </summary>
    Friend listBox1099_SA As Object = New List(Of String) From {
    "1",
    "2",
    "4"
}

    ''' <summary>
    ''' A single entry, so 1099-K has one listed box.
    ''' </summary>
    Friend listBox1099_K As Object = New List(Of String) From {
    "1A"
}

End Module
