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

    ''' <summary>
    ''' This pattern is anchored with ^ and $. The first half checks the local part, either quoted
    ''' or dotted with no two dots in a row and ending in a letter or digit. The second half checks
    ''' the domain, either a bracketed dotted IP or labels with a final label of 2 to 24 characters.
    ''' </summary>
    Friend patternEmail As String = "^(?("")(""[^""]+?""@)|(([0-9a-z]((\.(?!\.))|[-!#\$%&'\*\+/=\?\^`\{\}\|~\w])*)(?<=[0-9a-z])@))" & "(?(\[)(\[(\d{1,3}\.){3}\d{1,3}\])|(([0-9a-z][-\w]*[0-9a-z]*\.)+[a-z0-9][\-a-z0-9]{0,22}[a-z0-9]))$"
    ''' <summary>
    ''' This pattern has no ^ or $ anchors, so Regex.IsMatch is true for any text that holds a digit
    ''' or a comma. For example, "$1,250.00" matches on "1,250.00". Commas may appear anywhere in
    ''' the number. A decimal point needs at least one digit after it, so "12." matches only "12".
    ''' </summary>
    Friend patternAmount As String = "(?:\d|,)+(?:\.(?:\d)+)?"

    ''' <summary>
    ''' This list is declared As Object, so its member calls are late bound, and code compiled with
    ''' Option Strict On must cast it to List(Of String) first. It holds 53 codes in alphabetical
    ''' order, including DC, PR and VI.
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
    ''' This list of filer field labels has 18 entries, the last one empty, and that empty entry
    ''' counts toward any indexing or iteration.
    ''' </summary>
    Friend list1099_Adjust As Object = New List(Of String) From {
        "Account No:",
        "Address:",
        "Address Line1:",
        "Address Line2:",
        "City:",
        "Email:",
        "FAX:",
        "Federal ID Number:",
        "Name1:",
        "Name2:",
        "Phone:",
        "State:",
        "Tel:",
        "ZIP:",
        "Enter the name and title of the person required to sign:",
        "Designated Filer (DF) information is required if reporting 1099-NEC Nonemployee Compensation.",
        "How would you like to submit your Pyaments in 2020?",
        ""
    }

    ''' <summary>
    ''' This list has 17 entries and ends with an empty string. It has no separate "Tel:" label,
    ''' unlike list1099_Adjust.
    ''' </summary>
    Friend list1099_2020 As Object = New List(Of String) From {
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
        "(DF only, if necessary) Designated Filer information is required if reporting 1099-NEC Nonemployee Compensation.",
        "Will you be transmitting 25 or more Nonemployee Compensation statements Electronically?",
        ""
    }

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
    ''' These are the transmitter and contact field labels. Of the two e-mail labels, only the first
    ''' is marked required.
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


    Friend listBox1098 As Object = New List(Of String) From {
    "1098",
    "1098-E"
}


    Friend listBox1098_E As Object = New List(Of String) From {
    "Loans"
}

    Friend listBox1098_T As Object = New List(Of String) From {
    "Qualified Tuition and Related Expenses",
    "Refunds",
    "Scholarships or Grants",
    "Adjustments",
    "Adjustments for prior years"
}


    Friend listBox1099_A As Object = New List(Of String) From {
    "Productive Paid",
    "Abandonment Secured by Property"
}


    ''' <summary>
    ''' Each caption starts with its box number, so the box number and the caption text change
    ''' together.
    ''' </summary>
    Friend listBox1099_B As Object = New List(Of String) From {
    "1a: Date of Sale or Exchange",
    "1b: CUSIP Number",
    "1d: Descrption",
    "1e: Proceeds",
    "2: Noncovered Securities",
    "4: Federal Income Tax Withheld",
    "5: Loss Not Allowed",
    "6: Accrued Market Discount",
    "7: Wash Sale Loss Disallowed"
}

    Friend listBox1099_C As Object = New List(Of String) From {
    "Date of lender or Borrower aqcuisition",
    "Amount of debt discharged",
    "Fair market value"
}


    Friend listBox1099_Q As Object = New List(Of String) From {
    "Distribution Amount",
    "Earnings Amount",
    "Refund Amount"
}


    ''' <summary>
    ''' This list has 15 entries, and the last four are empty strings.
    ''' </summary>
    Friend listBox1099_DIV As Object = New List(Of String) From {
    "Total Ordinary Dividends",
    "Qualified Dividends",
    "Capital Gain Distributions",
    "Federal Income Tax Withheld",
    "Foreign Tax Withheld",
    "Foreign Country/U.S. Possession",
    "Exempt Interest Dividends",
    "Specified Private Activity Bond Interest Dividends",
    "The Gross Proceeds Paid to an Attorney",
    "Fatca",
    "Investment Expense",
    "",
    "",
    "",
    ""
}

    ''' <summary>
    ''' These captions match listBox1099_INT_14, except that the last two boxes are numbered 7 and 8
    ''' and there is an extra empty entry at the end.
    ''' </summary>
    Friend listBox1099_INT_15 As Object = New List(Of String) From {
    "State/PayerÔÇÖs Federal ID Number",
    "Account Number",
    "1: Interest Income",
    "2: Early Withdrawal Penalty",
    "3: Interest on U.S. Savings",
    "4: Federal Income Tax Withheld",
    "5: Investment Expense",
    "6: Foreign Tax Paid",
    "7: Foreign Country/U.S. Possession",
    "8: Tax-Exempt Interest",
    ""
}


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


    Friend listBox1099_MISC As Object = New List(Of String) From {
    "State/PayerÔÇÖs Federal ID Number",
    "Payer's name, street address, city, state, ZIP code, and telephone number",
    "Rents",
    "Royalties",
    "Other Income",
    "Federal Income Tax Withheld",
    "Fishing boat proceeds",
    "Medical and Health Care Payments",
    "",
    ""
}


    Friend listBox1099_OID As Object = New List(Of String) From {
    "State/PayerÔÇÖs Federal ID Number",
    "OID information",
    "Original issue discount",
    "Other periodic interest",
    "Early withdrawal penalty",
    "Federal income tax withheld",
    "U.S. Treasury obligations",
    "U.S. Savings Bond information"
}


    Friend listBox1099_NEC As Object = New List(Of String) From {
    "Include Negative Amounts in Totals"
}


    Friend listBox1099_NEC_25 As Object = New List(Of String) From {
    "Submit 1096 electronically",
    "Print both Copy A and 1096 for the IRS"
}


    Friend listBox1099_PATR As Object = New List(Of String) From {
    "Patronage dividends",
    "Nonpatronage distributions",
    "Per-unit retain allocations",
    "Redemption of nonqualified per-unit retain allocations",
    "Federal income tax withheld",
    "Redemption of nonqualified notices",
    "AMT (line 13)",
    "Qualified payroll (line 14)",
    "Qualified production (line 15)",
    ""
}


    Friend listBox1099_R As Object = New List(Of String) From {
    "Gross distribution",
    "Taxable amounts",
    "Capital gain (included in taxable amount)",
    "Federal Income Tax Withheld",
    "Employee contributions to Roth designate account",
    "Net unrealized appreciation in employer's securities",
    "Other income",
    "Distribution code(s)",
    "State tax withheld"
}

    Friend listBox1099_S As Object = New List(Of String) From {
    "State/Payer's State no. - State income tax withheld"
}

    Friend listBox1099_SA As Object = New List(Of String) From {
    "Gross Distribution",
    "Earnings on excess contribution",
    "Distribution Code"
}

    Friend listBox1099_K As Object = New List(Of String) From {
    "Payment Card/Third Party Network (PSE)"
}

End Module
