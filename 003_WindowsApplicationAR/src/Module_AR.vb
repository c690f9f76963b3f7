' Builds fixed option lists once in the module's static constructor and copies them into combo
' boxes or index-keyed maps for the accounts-receivable screens, so the position of an entry in a
' list is also its index in the filled control. Other routines bind combo boxes to LINQ to SQL
' queries over departments, shippers, salespeople, sales taxes, sales items, second locations and
' invoice PO numbers through MyDatabaseContext and g_strConnectionString, showing a description
' while keeping the row Id as the value. Conversion helpers turn text into numbers, dates and
' checked e-mail or phone entries, mostly returning 0 or False rather than throwing.
' ValidateEntries gates SaveNewAddress, so an address row is inserted only after every required
' field passes. Remaining helpers read checked grid rows, preparer settings from an XML file, the
' assembly file version and whether a file is locked.
Imports System.IO
Imports System.Xml
Imports System.Data.Linq
Imports System.Linq.Expressions
Imports C1.Win.C1FlexGrid
Imports C1.C1Report
Imports System.Net.Mail
Imports System.Threading
Imports System.Globalization
Imports System.Reflection

Module Module_AR
#Region "Fields"

    ''' <summary>
    ''' Each list is typed As Object, so callers reach it through late binding. All are filled once
    ''' by the module's Sub New before any member of the module is first used. Order matters because
    ''' callers work with positions: listMonth starts with a blank so that January sits at index 1
    ''' and each month's index equals its number, and GetPaymentTypeIndex and GetSalesTaxStatusIndex
    ''' return positions in listPaymentType and listTaxStatus.
    ''' </summary>
    Friend listMonth, listQuarter, listTaxStatus, listBillingCycle, listCreditType, listState,
        listPostEntriestoGL, listPaymentType, listPaymentOnly,
        listShortPaymentOnly, listGLAccountType, listARRecAccounts,
        listInvoiceType, listStatementType, listPostingMethod As Object

#End Region

#Region "Static Constructor"

    ''' <summary>
    ''' Static constructor to initialize the fields.
    ''' </summary>
    Sub New()
        'Month List
        listMonth = New List(Of String)() From {
            "", "January", "February", "March", "April", "May",
            "June", "July", "August", "September", "October",
            "November", "December"
        }
        'Quarter List
        listQuarter = New List(Of String)() From {
            "1st", "2nd", "3rd", "4th"
        }
        'Tax Status List
        listTaxStatus = New List(Of String)() From {
            "", "Taxable", "Non-Taxable", "Out of State"
        }
        ' Positions 0 and 1 are both blank, so Monthly is at index 2 and Annually at index 5;
        ' GetBillingCycleListForRecurringCharges puts these indexes into its text, for example "2
        ' - Monthly".
        listBillingCycle = New List(Of String)() From {
            "", "", "Monthly", "Quarterly", "Semi-Annually", "Annually"
        }
        ' No blank entry here, unlike the tax status and billing cycle lists, so Small Balance is
        ' index 0.
        listCreditType = New List(Of String)() From {
            "Small Balance", "Billing Errors",
            "Duplicate Payments", "Paid With New Card"
        }
        ' Index 0 is blank, standing for no state chosen; ValidateEntries rejects a blank
        ' selection, so that entry and the trailing blanks cannot be saved with an address.
        listState = New List(Of String)() From {
            "", "AL", "AK", "AR", "AZ", "AZ", "CA", "CO", "CT", "DE", "FL", "GA",
            "HI", "ID", "IL", "IN", "IA", "KS", "KY", "LA", "MA", "MD", "ME",
            "MI", "MN", "MO", "MS", "MT", "NE", "NH", "NJ", "NM", "NV", "NY",
            "NC", "ND", "OH", "OK", "OR", "PA", "RI", "SC", "SD", "TN", "TX",
            "UT", "VA", "VT", "WA", "WI", "WV", "WY", "", ""
        }
        ' No is index 0, Yes index 1 and Edit in G/L index 2, copied in this order by
        ' CreatePostToGLEntryTypesList.
        listPostEntriestoGL = New List(Of String)() From {
            "No", "Yes", "Edit in G/L"
        }
        ' Same entries as listPaymentOnly plus a trailing blank at index 6. CreatePaymentTypeList,
        ' GetPaymentComboList and GetPaymentTypeIndex all read this list, so an empty payment type
        ' resolves to index 6 while index 0 holds the prompt text.
        listPaymentType = New List(Of String)() From {
        "Select Payment Type", "Check", "FedEx", "P-Card",
        "Wire Transfer", "ACH", ""
        }
        ' Prompt at index 0 followed by the five payment methods, without the trailing blank of
        ' listPaymentType.
        listPaymentOnly = New List(Of String)() From {
        "Select Payment Type", "Check", "FedEx", "P-Card",
        "Wire Transfer", "ACH"
        }
        ' Prompt at index 0, then the two short-payment kinds at 1 and 2.
        listShortPaymentOnly = New List(Of String)() From {
        "Select Payment Type", "Short Pay", "Short Fed"
        }
        ' Blank entries at both ends; GetPostingGLAccountTypeList inserts every entry at its own
        ' position, so Bank is 1, Prepaids is 9 and the final blank is 10.
        listGLAccountType = New List(Of String)() From {
            "", "Bank", "AR Trade", "AR Non-Trade", "AR Client Billing",
            "AR Holding", "Allowance for Doubtful Accounts", "AR Other",
            "Deposits", "Prepaids", ""
        }
        ' The four receivable kinds, spelled the same as their entries in listGLAccountType.
        listARRecAccounts = New List(Of String)() From {
            "AR Trade", "AR Non-Trade", "AR Client Billing", "AR Holding"
        }
        listInvoiceType = New List(Of String)() From {
            "Client Billing", "Holding Invoice", "Non-Trade Invoice"
        }
        ' Type 1 at index 0 through Type 3 at index 2.
        listStatementType = New List(Of String)() From {
            "Type 1", "Type 2", "Type 3"
        }
        ' Detail at index 0 and Summary at index 1, copied by CreatePostingMethodList.
        listPostingMethod = New List(Of String)() From {
        "Detail", "Summary"
        }
    End Sub

#End Region

#Region "AR Combo Boxes Utility"


    ''' <summary>
    ''' Create Contact Year List.
    ''' </summary>
    ''' <param name="cmbBox">combobox to be filed in</param>
    ''' <param name="blnFlag">Indicate if we want to add one blank to year list</param>
    Friend Sub GetYearList(ByRef cmbBox As ComboBox, Optional ByVal blnFlag As Boolean = True)
        ' Clearing first lets the routine be called again on the same combo without duplicating
        ' entries.
        cmbBox.Items.Clear()
        ' With blnFlag True, the default, index 0 is blank and the newest year moves to index 1.
        If blnFlag Then
            cmbBox.Items.Add("")
        End If
        ' Years run from g_YearNumericBoxMaximum down to g_YearNumericBoxMinimum, newest first,
        ' giving maximum minus minimum plus one entries; if the maximum is below the minimum the
        ' loop adds none.
        For iYear As Long = g_YearNumericBoxMaximum To g_YearNumericBoxMinimum Step -1
            cmbBox.Items.Add(iYear.ToString)
        Next
    End Sub

    ''' <summary>
    ''' Returns True only when the global g_datCustomerExpDate holds a date and strDate falls on or
    ''' before it; otherwise False.
    ''' </summary>
    Friend Function CheckExpiryDate(ByVal strDate As String) As Boolean
        Dim bReturn = False
        ' DateTime.Parse uses the current culture and throws FormatException for text it cannot
        ' read; there is no Try here, so that exception reaches the caller.
        Dim dtDate As DateTime = DateTime.Parse(strDate)
        ' The <= comparison makes a date equal to the expiry date count as not expired.
        If IsDate(g_datCustomerExpDate) AndAlso
            dtDate <= g_datCustomerExpDate Then
            bReturn = True
        End If
        Return bReturn
    End Function

    ''' <summary>
    ''' get AssemblyFileVersion
    ''' </summary>
    ''' <returns></returns>
    Public Function GetAssemblyFileVersion() As String
        Dim executingAssembly As Assembly = Assembly.GetExecutingAssembly()
        ' Only attributes declared on the running assembly itself are scanned, and the first
        ' AssemblyFileVersionAttribute found supplies the version string.
        For Each attr As Attribute In executingAssembly.GetCustomAttributes(False)
            If TypeOf attr Is AssemblyFileVersionAttribute Then
                Dim info = DirectCast(attr, AssemblyFileVersionAttribute)
                Return info.Version
            End If
        Next
        ' With no file version attribute the caller gets a TargetInvocationException whose
        ' InnerException is a KeyNotFoundException carrying this message.
        Throw New TargetInvocationException(New System.Collections.Generic.KeyNotFoundException("Cannot find the application file version."))
    End Function


    ''' <summary>
    ''' Start PDF file and wait for user to close the PDF application
    ''' </summary>
    ''' <param name="strFile"></param>
    Friend Sub StartAndWaitProcess(strFile As String)
        Try
            ' g_blnDefaultAdobeReader chooses between handing the file to an external viewer
            ' process and showing it inside the AR_PdfView dialog; both paths hold the caller
            ' until the user is done.
            If g_blnDefaultAdobeReader Then
                'Adobe Reader PDF
                If File.Exists(strFile) Then
                    Using clsReport As New Process
                        Dim si = clsReport.StartInfo
                        ' Only FileName is set, so with shell execution the file's extension
                        ' association decides which program opens it.
                        si.FileName = strFile
                        si.WindowStyle = ProcessWindowStyle.Normal
                        clsReport.Start()
                        'Wait a second.
                        Thread.Sleep(1000)
                        ' WaitForExit blocks the calling thread until the started process ends, so
                        ' the caller does not continue until the viewer is closed.
                        clsReport.WaitForExit()
                        clsReport.Close()
                        si = Nothing
                    End Using
                End If
            Else
                'C1pdfViewer
                Dim dialog1 As AR_PdfView = New AR_PdfView()
                ' The dialog gets the path and is shown modally; its result is ignored, so any way
                ' of closing it returns control.
                dialog1.fileName = strFile
                If dialog1.ShowDialog() = DialogResult.OK Then
                    'Nothing to do
                End If
            End If
        Catch ex As Exception
            ' Any failure on either path, such as Process.Start finding no program for the file,
            ' is reported with its message and the sub then returns normally.
            Dim strError = ex.Message
            AMEMessageBoxShow(0, AME_Message_Type._Error, strError)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Entries are added in list order, so Client Billing is index 0 and Non-Trade Invoice index 2.
    ''' </summary>
    Friend Sub GetInvoiceTypeList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listInvoiceType
            cmbBox.Items.Add(item)
        Next
    End Sub

    Friend Sub GetStatementTypeList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listStatementType
            cmbBox.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' fill ht_PreparerInfo
    ''' </summary>
    ''' <param name="ht_temp">Hashtable to be filled</param>
    Friend Sub GetPreparerInformation(ByRef ht_temp As Hashtable)
        Try
            Dim doc As New XmlDocument()
            ' With XmlResolver set to Nothing the loader does not fetch external resources, such
            ' as DTDs, referenced by the file.
            doc.XmlResolver = Nothing
            ' The path is built from the application's own directory, so the file is found in the
            ' _config folder beside the executable whatever the working directory is.
            doc.Load(My.Application.Info.DirectoryPath & "\_config\AME_Preparer_Information.xml")
            Dim nodes As XmlNodeList = doc.SelectNodes("/configuration/PreparerInfo")
            ' Each PreparerInfo node contributes its first 25 child elements, keyed 0 to 24 by
            ' position, so the meaning of a key depends on element order in the file.
            For Each node As XmlNode In nodes
                For i As Integer = 0 To 24
                    ' Hashtable.Add throws on a key already present, so a second PreparerInfo node
                    ' or a table passed in with keys 0 to 24 fails; a node with fewer than 25
                    ' children fails with a null reference. Either error lands in the Catch, and
                    ' entries added before it stay in ht_temp.
                    ht_temp.Add(i, node.ChildNodes.Item(i).InnerText)
                Next
            Next
        Catch ex As Exception
            ' Only a fixed message naming the routine is shown; the exception text is not passed
            ' on.
            AMEMessageBoxShow(0, AME_Message_Type._Error, "GetPreparerInformation Function")
        End Try
    End Sub

    Friend Function ConvertStringToDecimal(value As String) As Decimal
        Try
            Dim decValue As Decimal = 0
            ' Nothing or an empty string returns 0 without parsing; whitespace-only text reaches
            ' TryParse, fails, and also returns 0.
            If value IsNot Nothing AndAlso value.Length <> 0 Then
                ' These flags accept forms like " $1,234.50 " or "12.5-", but not parentheses or
                ' exponents, which make TryParse fail so the result is 0.
                Dim styles As NumberStyles = NumberStyles.AllowLeadingWhite Or
                                             NumberStyles.AllowTrailingWhite Or
                                             NumberStyles.AllowLeadingSign Or
                                             NumberStyles.AllowTrailingSign Or
                                             NumberStyles.AllowDecimalPoint Or
                                             NumberStyles.AllowThousands Or
                                             NumberStyles.AllowCurrencySymbol
                ' Parsing is pinned to en-US, so comma is the thousands separator, period the
                ' decimal point and $ the currency symbol whatever the user's regional settings.
                Dim cultureSpecific As CultureInfo = CultureInfo.CreateSpecificCulture("en-US")
                If Decimal.TryParse(value, styles, cultureSpecific, decValue) Then
                    ' Math.Round with no mode rounds halves to even: 1234.565 becomes 1234.56 and
                    ' 1234.575 becomes 1234.58.
                    Return Math.Round(decValue, 2)
                Else
                    Return 0.0
                End If
            Else
                Return 0.0
            End If
        Catch ex As Exception
            Return 0.0
        End Try
    End Function

    Friend Function ConvertStringToInteger(value As String) As Integer
        Try
            Dim intValue As Integer = 0
            ' Nothing, empty or whitespace text returns 0 before any parsing.
            If Not String.IsNullOrWhiteSpace(value) Then
                ' NumberStyles.Number allows a decimal point and thousands separators, so
                ' "1,200.00" parses as 1200, but "12.5" fails because an Integer cannot hold the
                ' fraction, and gives 0 rather than a rounded value.
                Dim styles As NumberStyles = NumberStyles.Number
                Dim cultureSpecific As CultureInfo = CultureInfo.CreateSpecificCulture("en-US")
                ' Values outside the Integer range also make TryParse fail, giving 0.
                If Integer.TryParse(value, styles, cultureSpecific, intValue) Then
                    Return Convert.ToInt32(Math.Round(intValue, 0))
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Friend Function ConvertStringToLong(value As String) As Long
        Try
            Dim lngValue As Long = 0
            If Not String.IsNullOrWhiteSpace(value) Then
                ' Same rules as ConvertStringToInteger but over the Long range: "3,000,000,000"
                ' parses, while "7.25" gives 0.
                Dim styles As NumberStyles = NumberStyles.Number
                Dim cultureSpecific As CultureInfo = CultureInfo.CreateSpecificCulture("en-US")
                If Long.TryParse(value, styles, cultureSpecific, lngValue) Then
                    Return Convert.ToInt64(Math.Round(lngValue, 0))
                Else
                    Return 0
                End If
            Else
                Return 0
            End If
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Friend Function IsInteger(value As String) As Boolean
        ' The 7 is only a throwaway target for the parsed value; the result is whether the text
        ' parses as an Integer with the current culture's default integer style, so "1,000" or
        ' "1.0" gives False.
        Return Integer.TryParse(value, 7)
    End Function

    Friend Function IsLong(value As String) As Boolean
        ' The If yields 0 or 1, which converts to False or True: Nothing, or text that does not
        ' parse as a Long, gives False.
        Return If(value Is Nothing OrElse Not Long.TryParse(value, 7), 0, 1)
    End Function

    ''' <summary>
    ''' Checks if string value is a valid date in the specified format(s)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns>True or False</returns>
    Friend Function IsValidDate(value As String) As Boolean
        '' FYI "M/dd/yyyy"
        Dim formats() = {
            "MM/dd/yyyy",
            "M/dd/yyyy"
        }
        ' The / in each format stands for the current culture's date separator, so under a culture
        ' using dots slashed text is rejected. A single-digit month is allowed but the day must
        ' always have two digits and the year four.
        Return DateTime.TryParseExact(value, formats,
            CultureInfo.CurrentCulture.DateTimeFormat, DateTimeStyles.None, Nothing)
    End Function

#End Region

#Region "Shorten String Function"

    ''' <summary>
    ''' Shorten the maximum length of string,no error even if the original length less than maxLength
    ''' </summary>
    ''' <param name="stringToShorten">can NOT be nothing</param>
    ''' <param name="maxLength"> maximum length</param>
    ''' <returns> string shorterned</returns>
    Friend Function ShortenString(stringToShorten As String, maxLength As Integer) As String

        ' stringToShorten must not be Nothing, and a negative maxLength makes Substring throw.
        ' Example: ("ABCDEFG", 4) returns "ABCD" and ("ABC", 4) returns "ABC".
        If (stringToShorten.Length > maxLength) Then
            Return stringToShorten.Substring(0, maxLength)
        Else
            Return stringToShorten
        End If

    End Function

#End Region

#Region "Email Address"
    ''' <summary>
    ''' Validates that email addresses aren't an empty string.
    ''' </summary>
    ''' <param name="emailAddress"></param>
    ''' <returns></returns>
    Friend Function ValidEmailAddress(ByVal emailAddress As String, ByRef errorMessage As String) As Boolean
        ' A Nothing address throws on .Length, so callers must pass a string.
        If emailAddress.Length = 0 Then
            errorMessage = "Email Adress is empty"
            Return False
        End If
        'Check the length of email address to verify that the @ symbol serves as the "at" symbol.
        If (emailAddress.IndexOf("@") > -1) Then
            'check that at least one dot follows @ sign, and the last dot
            If (emailAddress.IndexOf(".", emailAddress.IndexOf("@")) > emailAddress.IndexOf("@")) AndAlso
                (emailAddress.Split(CChar(".")).Length > 0) AndAlso
                (Not emailAddress.EndsWith(".")) Then
                errorMessage = ""
                Return True
            End If
        End If
        ' Every other shape, including text with no @, ends here with the generic message.
        errorMessage = "Email Adress is not valid"
        Return False
    End Function
    ''' <summary>
    ''' Determine if String is possible email
    ''' </summary>
    ''' <param name="pMaybeEmail"></param>
    ''' <returns></returns>
    Friend Function IsValidEmailFormat(ByVal pMaybeEmail As String) As Boolean

        ' check for the existence of an @ sign and a length greater than the smallest possible valid email address,
        If pMaybeEmail.Contains("@") AndAlso
           pMaybeEmail.Length > 5 Then

            ' If parsing fails an exception will be caught, 
            Try
                Dim parsedAddress As New System.Net.Mail.MailAddress(pMaybeEmail)
                Return True
            Catch
                Return False
            End Try

        Else
            Return False
        End If

    End Function


#End Region

#Region "Work on MaskedTextBox"
    ''' <summary>
    ''' Determine if String from  MaskedTextBox is empty
    ''' </summary>
    ''' <param name="pMaybePhone"></param>
    ''' <returns></returns>
    Friend Function IsBlankPhoneMaskedTextBox(ByVal pMaybePhone As String) As Boolean
        ' Only "(", the two-character ") " and "-" are removed before the blank test: an empty
        ' mask reading "( ) -" reduces to a single space and counts as blank, while "(555)
        ' 123-4567" leaves digits. A ")" not followed by a space stays and makes the text
        ' non-blank.
        If String.IsNullOrWhiteSpace(
            pMaybePhone.Replace("(", "").Replace(") ", "").Replace("-", "").Trim) Then
            Return True
        Else
            Return False
        End If
    End Function
#End Region

#Region "Insert Address"
    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, which shows a warning, moves
    ''' focus to that field, or drops down the state list, and returns False. Address1, City, State
    ''' and Zip are always required; Address2 is never checked.
    ''' </summary>
    Private Function ValidateEntries(ByRef txtAddress1 As TextBox, ByRef txtAddress2 As TextBox, ByRef txtCity As TextBox, ByRef cmbState As ComboBox,
                                          ByRef txtZip As TextBox, ByRef mtxtPhone As MaskedTextBox, ByRef mtxtFax As MaskedTextBox,
                                          ByRef txtEmail As TextBox, ByRef txtContactPerson As TextBox,
                                          isPhoneRequired As Boolean,
                                          isFaxRequired As Boolean,
                                          isEmailRequired As Boolean,
                                          isContactPersonRequired As Boolean
                                          ) As Boolean
        If String.IsNullOrWhiteSpace(txtAddress1.Text) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Address1 can NOT be blank.")
            txtAddress1.Focus()
            Return False
        End If
        If String.IsNullOrWhiteSpace(txtCity.Text) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "City can NOT be blank.")
            txtCity.Focus()
            Return False
        End If
        ' cmbState must not be Nothing, since Or evaluates cmbState.SelectedItem as well. A
        ' missing selection or a blank item such as index 0 of listState fails.
        If (cmbState Is Nothing Or cmbState.SelectedItem Is Nothing) OrElse String.IsNullOrWhiteSpace(cmbState.SelectedItem.ToString()) Then

            AMEMessageBoxShow(0, AME_Message_Type._Warning, "State can NOT be blank.")
            cmbState.DroppedDown = True
            Return False
        End If

        If String.IsNullOrWhiteSpace(txtZip.Text) Then

            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Zip can NOT be blank.")
            txtZip.Focus()
            Return False
        End If
        ' mtxtPhone has no Nothing guard, unlike fax, email and contact person, so it must be
        ' supplied whenever isPhoneRequired is True.
        If (isPhoneRequired AndAlso IsBlankPhoneMaskedTextBox(mtxtPhone.Text)) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Phone can NOT be blank.")
            mtxtPhone.Focus()
            Return False
        End If
        If (mtxtFax IsNot Nothing AndAlso isFaxRequired AndAlso IsBlankPhoneMaskedTextBox(mtxtFax.Text)) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Fax can NOT be blank.")
            mtxtFax.Focus()
            Return False
        End If
        ' A non-blank address that fails IsValidEmailFormat gets the same blank message; when
        ' email is not required no format check happens at all.
        If (txtEmail IsNot Nothing AndAlso isEmailRequired AndAlso
        (String.IsNullOrWhiteSpace(txtEmail.Text) OrElse Not (IsValidEmailFormat(txtEmail.Text)))) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Email can NOT be blank.")
            txtEmail.Focus()
            Return False
        End If
        If (txtContactPerson IsNot Nothing AndAlso isContactPersonRequired AndAlso String.IsNullOrWhiteSpace(txtContactPerson.Text)) Then
            AMEMessageBoxShow(0, AME_Message_Type._Warning, "Contact Person can NOT be blank.")
            txtContactPerson.Focus()
            Return False
        End If
        ' Reaching here means every required field passed.
        Return True
    End Function
    ''' <summary>
    ''' Returns the new address Id. It returns Nothing both when validation fails and when the
    ''' insert throws; either way a message tells the user why. Text is stored upper-cased, except Zip
    ''' and Email. CreateDate is a short date string in the current culture.
    ''' </summary>
    Friend Function SaveNewAddress(ByRef txtAddress1 As TextBox, ByRef txtAddress2 As TextBox, ByRef txtCity As TextBox, ByRef cmbState As ComboBox,
                            ByRef txtZip As TextBox, ByRef mtxtPhone As MaskedTextBox, ByRef mtxtFax As MaskedTextBox,
                            ByRef txtEmail As TextBox, ByRef txtContactPerson As TextBox, isPhoneRequired As Boolean,
                            isFaxRequired As Boolean,
                            isEmailRequired As Boolean,
                            isContactPersonRequired As Boolean
                            ) As Long?
        Try
            ' Nothing is written unless ValidateEntries passes; it has already warned the user, so
            ' the Else returns Nothing without another message.
            If ValidateEntries(txtAddress1, txtAddress2, txtCity, cmbState, txtZip, mtxtPhone, mtxtFax, txtEmail, txtContactPerson, isPhoneRequired, isFaxRequired, isEmailRequired, isContactPersonRequired) Then
                ' The context is disposed at End Using even though the Return leaves from inside
                ' the block.
                Using db As New MyDatabaseContext(g_strConnectionString)


                    Dim strAddress2 = IIf((txtAddress2 IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(txtAddress2.Text)), txtAddress2.Text.ToUpper(), "")
                    ' Phone and fax count as present only if something remains after stripping
                    ' mask literals and spaces; the stored value keeps the full masked text, such
                    ' as "(555) 123-4567".
                    Dim strPhone = IIf((mtxtPhone IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(mtxtPhone.Text.Replace("(", "").Replace(") ", "").Replace("-", "").Replace(" ", ""))), mtxtPhone.Text.ToUpper(), "")
                    Dim strFax = IIf((mtxtFax IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(mtxtFax.Text.Replace("(", "").Replace(") ", "").Replace("-", "").Replace(" ", ""))), mtxtFax.Text.ToUpper(), "")
                    Dim strEmail = IIf((txtEmail IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(txtEmail.Text)), txtEmail.Text, "")
                    Dim strContactPerson = IIf((txtContactPerson IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(txtContactPerson.Text)), txtContactPerson.Text.ToUpper, "")

                    ' Each value is joined with an empty string so no column receives Nothing;
                    ' State takes the selected item's text exactly as shown in the combo.
                    Dim newAddress As New Main_AddressInfo With {
                    .Address1 = String.Concat(txtAddress1.Text.ToUpper(), ""),
                    .Address2 = strAddress2 & "",
                    .City = String.Concat(txtCity.Text.ToUpper(), ""),
                    .State = String.Concat(cmbState.SelectedItem.ToString(), ""),
                    .Zip = String.Concat(txtZip.Text, ""),
                    .Phone = strPhone & "",
                    .Fax = strFax & "",
                .Email = strEmail & "",
                .ContactPerson = strContactPerson & "",
                .CreateDate = Now.ToShortDateString}
                    db.Main_AddressInfo.InsertOnSubmit(newAddress)
                    ' SubmitChanges runs the insert, and newAddress.Id is read only after it, the
                    ' point at which LINQ to SQL fills database-generated members.
                    db.SubmitChanges()
                    Return newAddress.Id
                End Using
            Else
                Return Nothing
            End If
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, ex.Message)
            Return Nothing
        End Try
    End Function

#End Region

#Region "SalesPeople ID"
    Friend Function CheckForAnExistingSalesPeopleID(strCode As String) As Boolean
        Try
            Dim recordsCount = 0
            Using db As New MyDatabaseContext(g_strConnectionString)
                ' FirstOrDefault yields 0 when no row matches, so an existing ID is recognised
                ' only through an Id above 0. A database error is shown and returns True.
                Dim existingId = (From j In db.AR_SalesPeople
                          Where Equals(j.SalesPersonID, strCode)
                          Select j.Id).FirstOrDefault()
                recordsCount = existingId
                If recordsCount > 0 Then
                    'There is an existing sales Persion ID
                    Return True
                Else
                    Return False
                End If
            End Using
        Catch ex As Exception
            AMEMessageBoxShow(0, AME_Message_Type._Error, ex.Message)
            Return True
        End Try
    End Function

#End Region

#Region "Departments Combo List"

    ''' <summary>
    ''' Create a string and fill Job Department Combo in Tab class of job application
    ''' </summary>
    ''' <param name="strTemp">seperated by char "\t"</param>
    Friend Sub GetDepartmentComboList(ByRef strTemp As String)
        ' Rows are appended to whatever strTemp already holds; the string is not cleared first.
        Using db As New MyDatabaseContext(g_strConnectionString)
            Dim departments =
                    (From j In db.Main_Departments
                   Order By j.DepartmentName
                   Select j.Id,
                                  j.DepartmentID,
                                  j.DepartmentName)
            If (departments IsNot Nothing) Then
                ' Each department adds three tab-terminated fields, Id, DepartmentID and
                ' DepartmentName, so a row (1, "D01", "ADMIN") adds "1", Tab, "D01", Tab, "ADMIN",
                ' Tab, and a reader must split on tabs and take fields in groups of three.
                For Each item As Object In departments
                    'the tab in between the columns "\t"
                    strTemp &= item.Id & vbTab & item.DepartmentID & vbTab & item.DepartmentName & vbTab
                Next
            End If
        End Using
    End Sub

#End Region


#Region "Posting Options"

    ''' <summary>
    ''' map is untyped and reached by late binding, so it can be any object with an Insert(position,
    ''' text) member; keys follow list order, with blanks at 0 and 10.
    ''' </summary>
    Friend Sub GetPostingGLAccountTypeList(ByRef map)
        Dim index = 0
        For Each item In listGLAccountType
            map.Insert(index, item.ToString())
            index += 1
        Next

    End Sub

    ''' <summary>
    ''' for Payment Module , combo box map
    ''' </summary>
    ''' <param name="map">for Payment Module combo box map</param>
    Friend Sub GetPaymentComboList(ByRef map)
        ' Keys are positions in listPaymentType, 0 for the prompt through 6 for the trailing
        ' blank, matching what GetPaymentTypeIndex returns for the same text.
        Dim index = 0
        For Each item In listPaymentType
            map.Insert(index, item.ToString())
            index += 1
        Next
    End Sub

#End Region

#Region "Shipping info"

    Friend Sub GetDepartmentList(ByRef cmbBox)
        ' DataSource is cleared first because a bound combo rejects changes to Items; clearing
        ' both lets a combo filled either way be refilled.
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        ' The context is not disposed because the query is deferred and runs only when the combo
        ' enumerates it through DataSource.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Tracking must be switched off before the first query on the context; these rows are only
        ' displayed, so LINQ to SQL skips change tracking for them.
        db.ObjectTrackingEnabled = False
        ' The company's departments by name; the value is the department's Id, which the
        ' customer and location screens save as the default department.
        Dim list =
            (From d In db.Main_Departments
             Order By d.DepartmentName
             Select New With {d.Id, .Description = d.DepartmentName})
        ' ValueMember and DisplayMember name the Id and Description properties of the anonymous
        ' rows.
        cmbBox.ValueMember = "Id"
        cmbBox.DisplayMember = "Description"
        cmbBox.DataSource = list.AsQueryable
    End Sub

    ''' <summary>
    ''' get Select list 
    ''' </summary>
    ''' <param name="cmbBox"></param>
    Friend Sub GetShippedInfo(ByRef cmbBox)

        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim db As New MyDatabaseContext(g_strConnectionString)


        db.ObjectTrackingEnabled = False

        ' Distinct applies to the Id and name pair, so two shippers sharing a name both still
        ' appear; sorting by name follows Distinct.
        Dim list =
            (From c In db.AR_Shippers
             Select New With {
               c.Id, .Description = c.Name}
           ).Distinct.OrderBy(Function(x) x.Description)
        If list IsNot Nothing Then
            cmbBox.ValueMember = "Id"
            cmbBox.DisplayMember = "Description"
            cmbBox.DataSource = list.AsQueryable
        End If
    End Sub

    ''' <summary>
    ''' get shipper name from a ShipperId
    ''' </summary>
    ''' <param name="ShipperId"></param>
    ''' <returns></returns>
    Friend Function GetShipperNameById(ShipperId As Long) As String
        ' Returns an empty string, not Nothing, when no shipper has that Id.
        Dim shipperName As String = ""
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False
        Dim rec =
            (From c In db.AR_Shippers
             Where Equals(c.Id, ShipperId)
             Select c.Name).FirstOrDefault()
        If rec IsNot Nothing Then shipperName = rec.ToString()
        Return shipperName

    End Function

    Friend Sub GetSalesPersonInfo(ByRef cmbBox)

        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        ' Only salespeople with a first or a last name are listed, ordered by Id; the shown text
        ' joins the two names with a space.
        Dim list =
            (From c In db.AR_SalesPeople
             Where c.FName IsNot Nothing OrElse
                        c.LName IsNot Nothing
             Order By c.Id
             Select New With {
               c.Id, .Description = c.FName & " " & c.LName}
           ).Distinct
        If list IsNot Nothing Then
            cmbBox.ValueMember = "Id"
            cmbBox.DisplayMember = "Description"
            cmbBox.DataSource = list.AsQueryable
        End If
    End Sub

    ''' <summary>
    ''' get sales person name from a SalesPerson Id
    ''' </summary>
    ''' <param name="SalesPersonId"></param>
    ''' <returns>salesperson name string</returns>
    Friend Function GetSalesPersonNameById(SalesPersonId As Long) As String
        ' An unknown Id yields an empty string rather than Nothing.
        Dim salesPersonName As String = ""
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False
        Dim rec =
            (From c In db.AR_SalesPeople
             Where Equals(c.Id, SalesPersonId)
             Select c.FName & " " & c.LName).FirstOrDefault()
        If rec IsNot Nothing Then salesPersonName = rec.ToString()
        Return salesPersonName

    End Function

    Friend Sub GetSalesTaxes(ByRef cmbBox)

        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        ' Taxes are listed by Id with their Description; the bound value is the Id that
        ' GetSalesTaxesRate takes.
        Dim list =
            (From c In db.AR_SalesTaxes
             Order By c.Id
             Select New With {
               c.Id, c.Description}
                ).Distinct
        If list IsNot Nothing Then
            cmbBox.ValueMember = "Id"
            cmbBox.DataSource = list.AsQueryable
            cmbBox.DisplayMember = "Description"
        End If
    End Sub

    ''' <summary>
    ''' take a object and get its selected valuemember, its Id of selected text
    ''' </summary>
    ''' <param name="cmbBox">take a object (combobox) to be checked</param>
    ''' <returns>Id of selected text of cmbBox</returns>
    Friend Function GetComboBoxSelectedValueMember(ByRef cmbBox As Object) As Long?
        ' cmbBox is late-bound, so any object with SelectedValue works. With nothing selected the
        ' result has no value; a SelectedValue of 42 returns 42, and a non-numeric value throws
        ' from Convert.ToInt64.
        Dim retVal = cmbBox.SelectedValue
        If retVal IsNot Nothing Then
            Return Convert.ToInt64(retVal)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' get sales tax rate
    ''' </summary>
    ''' <param name="id"></param>
    ''' <returns></returns>
    Friend Function GetSalesTaxesRate(id As Long) As Decimal
        ' taxRate starts as a Double and is converted to Decimal on return; a missing row or a
        ' null SalesTaxRate leaves it 0.
        Dim taxRate = 0.0
        Try
            Using db As New MyDatabaseContext(g_strConnectionString)
                db.ObjectTrackingEnabled = False
                Dim SalesTaxInfo =
                    (From c In db.AR_SalesTaxes
                     Where Equals(c.Id, id)).FirstOrDefault()
                If SalesTaxInfo IsNot Nothing Then
                    If IsNothing(SalesTaxInfo.SalesTaxRate) Then
                        taxRate = 0.0
                    Else
                        taxRate = SalesTaxInfo.SalesTaxRate
                    End If
                End If
                Return taxRate
            End Using
        Catch ex As Exception
            ' A database error also returns 0, so a zero rate looks the same as a failure.
            Return 0.0
        End Try
    End Function
#End Region

#Region "List Creation for Combo Boxes"
    ''' <summary>
    ''' No is index 0, Yes 1, Edit in G/L 2.
    ''' </summary>
    Friend Sub CreatePostToGLEntryTypesList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listPostEntriestoGL
            cmbBox.Items.Add(item)
        Next
    End Sub
    Friend Sub CreateCreditTypeList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listCreditType
            cmbBox.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' The blank at index 0 stands for no tax status chosen.
    ''' </summary>
    Friend Sub CreateTaxStatusList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listTaxStatus
            cmbBox.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Both leading blanks are copied too, so the combo's indexes match listBillingCycle positions.
    ''' </summary>
    Friend Sub CreateBillingCycleList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listBillingCycle
            cmbBox.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' cmbBox is untyped here, so any object with an Items collection is accepted through late
    ''' binding.
    ''' </summary>
    Friend Sub CreateStateList(ByRef cmbBox)
        cmbBox.Items.Clear()
        For Each item In listState
            cmbBox.Items.Add(item)
        Next
    End Sub


    ''' <summary>
    ''' Includes the prompt at index 0 and the blank at index 6, matching GetPaymentTypeIndex.
    ''' </summary>
    Friend Sub CreatePaymentTypeList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listPaymentType
            cmbBox.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' get payment type list index
    ''' </summary>
    ''' <param name="strPaymentType">string type</param>
    ''' <returns>Index in the  listPaymentType</returns>
    Friend Function GetPaymentTypeIndex(ByVal strPaymentType As String) As Integer
        ' Returns the position of the first exact match in listPaymentType: "Check" gives 1, ""
        ' gives 6, and text not in the list, such as "Cash", gives 7, one past the last index.
        Dim index As Integer = 0
        For Each paymentType As String In listPaymentType
            If paymentType = strPaymentType Then
                Exit For
            End If
            index += 1
        Next
        Return index
    End Function


    Friend Function GetSalesTaxStatusIndex(ByVal strTaxStatus As String) As Integer
        ' Same search over listTaxStatus: "" gives 0, "Taxable" 1, "Out of State" 3, and an
        ' unknown status 4.
        Dim index As Integer = 0
        For Each status As String In listTaxStatus
            If status = strTaxStatus Then
                Exit For
            End If
            index += 1
        Next
        Return index
    End Function

    Friend Sub CreatePostingMethodList(ByRef cmbBox As ComboBox)
        cmbBox.Items.Clear()
        For Each item In listPostingMethod
            cmbBox.Items.Add(item)
        Next
    End Sub
    ''' <summary>
    ''' get Billing Cycle List For Recurring Charges
    ''' </summary>
    ''' <param name="map">put combobox list using map method</param>
    Friend Sub GetBillingCycleListForRecurringCharges(ByRef map)
        Dim index = 0
        For Each item In listBillingCycle
            ' Each entry is prefixed with its own index: the two blanks become "0 - " and "1 - ",
            ' then "2 - Monthly" up to "5 - Annually".
            map.Insert(index, CStr(index) + " - " + item.ToString())
            index += 1
        Next
    End Sub


    ''' <summary>
    ''' Fill the map with tab separated sales items rows - used in items grid.
    ''' </summary>
    ''' <param name="map"> Sales Items List </param>
    Friend Sub CreateSalesItemsMap(ByRef map)
        ' The query runs when the For Each enumerates it; this context keeps tracking on and is
        ' not disposed.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        Dim list =
            (From c In db.AR_SalesItems
             Order By c.Description
             Select New With {
                          c.Id, c.SalesItemID, c.Description, c.UnitPrice, c.Taxable}).AsQueryable()
        Dim desc = String.Empty
        Dim strTaxable = String.Empty
        If Not IsNothing(list) Then
            For Each item As Object In list
                ' UnitPrice is shown with exactly two decimals, so 12.5 becomes "12.50".
                desc = String.Format("{0:0.00}", item.UnitPrice)
                strTaxable = IIf(item.Taxable, "Yes", "No")
                ' Keys here are database Ids, not positions. Each row holds SalesItemID,
                ' Description, UnitPrice and "Yes" or "No" for Taxable, separated by tabs.
                map.Insert(item.Id, item.SalesItemID.ToString() & vbTab & item.Description & ControlChars.Tab & desc & ControlChars.Tab & strTaxable)
            Next
        End If
    End Sub


    ''' <summary>
    ''' get Second Location List for a given customer 
    ''' </summary>
    ''' <param name="cmbBox"></param>
    ''' <param name="CustomerID"></param>
    Friend Sub CreateSecondLocationList(
                                        ByRef cmbBox As Object,
                                        CustomerID As Long)
        ' Only locations whose IdCustomer equals CustomerID are listed; a customer with none gives
        ' an empty combo.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()

        Dim list = (From c In db.AR_SecondLocation
                Order By c.Id
                Where c.IdCustomer = CustomerID
                Select New With {
                c.Id, .Description = c.ShipName}).Distinct
        Dim ct As Integer = 0
        If list IsNot Nothing Then
            cmbBox.DisplayMember = "Description"
            cmbBox.ValueMember = "Id"
            ' The query is bound directly, without AsQueryable, and runs when the combo reads it.
            cmbBox.DataSource = list
        End If

    End Sub

    Friend Sub CreateSalesItemsList(ByRef cmbBox)
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()

        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Ordered by Description but showing SalesItemID, so the codes appear in the order of
        ' their descriptions rather than of the codes themselves.
        Dim list =
            (From c In db.AR_SalesItems
             Order By c.Description
             Select New With {
                c.Id, .Description = c.SalesItemID}
            ).Distinct
        If list IsNot Nothing Then
            cmbBox.ValueMember = "Id"
            cmbBox.DisplayMember = "Description"
            cmbBox.DataSource = list.AsQueryable
        End If
    End Sub

    Friend Sub CreateSalesTaxesList(ByRef cmbBox)
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Same pattern with SalesTaxID as the shown text and the order taken from Description.
        Dim list =
            (From c In db.AR_SalesTaxes
             Order By c.Description
             Select New With {
                c.Id, .Description = c.SalesTaxID}
            ).Distinct
        If list IsNot Nothing Then
            cmbBox.ValueMember = "Id"
            cmbBox.DisplayMember = "Description"
            cmbBox.DataSource = list.AsQueryable
        End If
    End Sub

    Friend Sub CreatePOsList(ByRef cmbBox)
        cmbBox.DataSource = Nothing
        cmbBox.Items.Clear()
        Dim list As IQueryable(Of String)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Distinct PO numbers across all invoices; the list holds plain strings, so ValueMember
        ' and DisplayMember are emptied and each number is both text and value.
        list =
            (From C In db.AR_Invoices
             Order By C.PONumber
             Select C.PONumber).Distinct
        If list IsNot Nothing Then
            cmbBox.ValueMember = ""
            cmbBox.DisplayMember = ""
            cmbBox.DataSource = list.AsQueryable
        End If
    End Sub


    Friend Function CreateSelectedIDsList(ByRef flexGrid As C1FlexGrid) As List(Of Long)
        Try
            Dim lstGuaranteedIDs = New List(Of Long)()
            ' Rows from Rows.Fixed onward are data rows; only visible ones whose column 2 checkbox
            ' is checked contribute column 1 as a Long. Example: three data rows, the middle one
            ' hidden and the others checked, give two Ids.
            For rowsCount As Integer = flexGrid.Rows.Fixed To flexGrid.Rows.Count - 1
                If (flexGrid.Rows(rowsCount).Visible AndAlso
                    flexGrid.GetCellCheck(rowsCount, 2) = CheckEnum.Checked) Then
                    ' CLng throws on a blank or non-numeric cell; the Catch then returns Nothing
                    ' for the whole list rather than the Ids gathered so far, so callers must
                    ' check for Nothing.
                    lstGuaranteedIDs.Add(CLng(flexGrid(rowsCount, 1)))
                End If
            Next
            Return lstGuaranteedIDs
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Friend Function CreateVisibleItemsIDsList(ByRef flexGrid As C1FlexGrid) As List(Of Long)
        Try
            Dim lstGuaranteedIDs = New List(Of Long)()
            For rowsCount As Integer = flexGrid.Rows.Fixed To flexGrid.Rows.Count - 1
                ' Same walk as CreateSelectedIDsList without the checkbox test: column 1 of every
                ' visible data row is taken.
                If (flexGrid.Rows(rowsCount).Visible) Then
                    lstGuaranteedIDs.Add(CLng(flexGrid(rowsCount, 1)))
                End If
            Next
            Return lstGuaranteedIDs
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

    Friend Function TruncateCustomerCodeForPrinting(strCustomerCode As String) As String
        ' g_MaxLengthOfCustomerCode is converted with CInt, so it must be a whole value in Integer
        ' range. A code of that length or shorter is returned unchanged and a longer one keeps
        ' only its first maxLength characters; strCustomerCode must not be Nothing.
        Dim maxLength As Integer = CInt(g_MaxLengthOfCustomerCode)
        Return If(strCustomerCode.Length > maxLength, strCustomerCode.Substring(0, maxLength), strCustomerCode)
    End Function

#Region "Class_UnusedPaymentsAmountModel"

    Friend Function GetUnusedOverpaymentsAmountFromList(lstUnusedPaymentsAmounts As List(Of Class_UnusedPaymentsAmountModel),
                                                        strCustomerCode As String) As Decimal
        ' Returns the amount of the first model whose CustomerCode equals strCustomerCode; with no
        ' match FirstOrDefault yields the amount type's default, and a Nothing list throws.
        Return (From model In lstUnusedPaymentsAmounts Where model.CustomerCode = strCustomerCode Select model.UnusedPaymentsAmount).FirstOrDefault
    End Function

#End Region

#Region "File In Use"

    Public Function IsFileInUse(filePath As String) As Boolean
        Dim fileInUse As Boolean = False
        ' A file that does not exist is reported as not in use.
        If (File.Exists(filePath) = True) Then
            Try
                ' Opening for read and write with FileShare.None succeeds only if no other handle
                ' holds the file; End Using closes the stream at once.
                Using fs As New FileStream(filePath, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                End Using
            Catch ex As IOException
                fileInUse = True
            Catch ex As Exception
                ' Any other failure, such as access denied on a read-only file, is also reported
                ' as in use.
                fileInUse = True
            End Try
        End If
        Return fileInUse
    End Function
#End Region

End Module
