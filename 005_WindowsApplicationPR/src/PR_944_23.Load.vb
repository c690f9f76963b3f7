' Loads the 2023 form 944 window: it applies the program-wide visual style, sets year-specific
' page images, builds two arrays of single-character boxes, then fills the form from company and
' preparer hashtables before running Calculate944. RetrieveGeneralInfomation reads both hashtables
' by integer key and copies company values into several repeated blocks, so one key such as 0 or 1
' feeds more than one box. The box arrays must exist before that fill runs, since it indexes them.
' A failure while filling is reported in a message box and does not stop the load, so Calculate944
' still runs.
Imports C1.Win.C1Preview
Imports C1.C1Pdf
Imports Microsoft.Win32
Imports System.Data.SqlServerCe
Imports ErikEJ.SqlCe
Imports System.Security.AccessControl
Imports eus4fsUra60Dryv9b2

Partial Class PR_944_23
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub PR_944_23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
  ' Se agrega al estilo de las formas 16-3-2010
        Me.VisualStyle = CType(g_ProgramVisualStyle, C1.Win.C1Ribbon.VisualStyle)

        ' Only the year 2023 has images; any other g_Year leaves the four picture boxes with
        ' whatever background they already carry.
        Select Case g_Year
            Case 2023
                Me.C1PictureBox1.BackgroundImage = My.Resources._23_f944_1
                Me.C1PictureBox2.BackgroundImage = My.Resources._23_f944_2
                Me.C1PictureBox3.BackgroundImage = My.Resources._23_f944_3
                Me.C1PictureBox4.BackgroundImage = My.Resources._23_f944_v
        End Select

        Call GetMounthCollections()
     
        ' Built here, before RetrieveGeneralInfomation, because that method writes through these
        ' arrays; the order of boxes is the order characters are placed in.
        myTextBoxArray1 = New TextBox() {TextBox1, TextBox8, TextBox20, TextBox23, TextBox24, TextBox53, TextBox54, TextBox55, TextBox56}

        myTextBoxArray4 = New TextBox() {TextBox38, TextBox31, TextBox32, TextBox33, TextBox34}

        'Retrieve Information of Company and Preparer
        Call RetrieveGeneralInfomation()
        ' Runs after the fill so it sees the loaded values, and it runs even when the fill
        ' reported an error.
        Call Calculate944()

    End Sub
    
    Private Sub ActCancel_Click(sender As Object, e As EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub

    Private Sub RetrieveGeneralInfomation()
        Dim strTemp As String = String.Empty
        Try

            'Company Information
            Dim myReceivedHashTblForCompany As New Hashtable
            Call RetrieveCompanyInfomation(myReceivedHashTblForCompany)
            strTemp = myReceivedHashTblForCompany(0)
            ' Len returns zero for an empty or Nothing value, so a missing key 0 skips the
            ' character split.
            If Len(strTemp) Then
                'Se agrego los siguientes dos replace debido a que en un FEIN se incluye el -
                strTemp = Trim(strTemp)
                strTemp = Replace(strTemp, eSTtrkpk2xnMmkLUTv.eHJNYN113(812068), "")

                ' The stripped value fills the nine boxes in myTextBoxArray1; characters beyond
                ' the ninth are not shown.
                For i As Integer = 0 To Math.Min(strTemp.Length, myTextBoxArray1.Length) - 1
                    ' For example a stripped value of 123456789 puts 1 in TextBox1, 2 in TextBox8
                    ' and so on up to 9 in TextBox56.
                    myTextBoxArray1(i).Text = strTemp(i).ToString
                Next
            End If

            TextBox2.Text = myReceivedHashTblForCompany(1)
            TextBox3.Text = myReceivedHashTblForCompany(2)
            TextBox4.Text = myReceivedHashTblForCompany(3)
            TextBox5.Text = myReceivedHashTblForCompany(5)
            TextBox6.Text = myReceivedHashTblForCompany(6)
            TextBox7.Text = myReceivedHashTblForCompany(7)

            'Advicer on PR 1
            TextBox29.Text = myReceivedHashTblForCompany(1)
            TextBox30.Text = myReceivedHashTblForCompany(0)

            'Paying Agent
            TextBox76.Text = myReceivedHashTblForCompany(1)
            TextBox75.Text = myReceivedHashTblForCompany(0)

            'Advicer in PR 2
            TextBox160.Text = myReceivedHashTblForCompany(0)
            TextBox159.Text = myReceivedHashTblForCompany(1)
            TextBox158.Text = myReceivedHashTblForCompany(2)
            TextBox157.Text = myReceivedHashTblForCompany(3)
            TextBox156.Text = myReceivedHashTblForCompany(5)
            TextBox155.Text = myReceivedHashTblForCompany(6)
            TextBox154.Text = myReceivedHashTblForCompany(7)

            'Preparer Information
            Dim myReceivedHashTblForPreparer As New Hashtable
            Call RetrievePreparerInformation(myReceivedHashTblForPreparer)

            TextBox36.Text = myReceivedHashTblForPreparer(17)
            TextBox37.Text = myReceivedHashTblForPreparer(18)

            strTemp = myReceivedHashTblForPreparer(19)
            strTemp = Trim(strTemp)
            ' A value longer than the five boxes in myTextBoxArray4 goes whole into the first.
            If strTemp.Length > 5 Then
                myTextBoxArray4(0).Text = strTemp
            Else
                ' For example 12345 fills the five boxes one character each, while 123456 goes
                ' whole into TextBox38; a shorter value leaves the later boxes untouched.
                For i As Integer = 0 To strTemp.Length - 1
                    myTextBoxArray4(i).Text = strTemp(i).ToString
                Next
            End If

            ' The setup flag picks the signer source: company keys 12 to 14 when set, preparer
            ' keys 20 to 22 otherwise.
            If g_blnDefaultUseCompanyPreparerInformationForSigner_Setup Then  'True / False (Use Company / Use Preparer)
                TextBox39.Text = myReceivedHashTblForCompany(12)
                TextBox40.Text = myReceivedHashTblForCompany(13)
                TextBox41.Text = myReceivedHashTblForCompany(14)

            Else

                'Signer
                TextBox39.Text = myReceivedHashTblForPreparer(20)
                TextBox40.Text = myReceivedHashTblForPreparer(21)
                TextBox41.Text = myReceivedHashTblForPreparer(22)
            End If

            'Return Prepared By / Title / Phone / Address / City / State / Zip
            TextBox43.Text = myReceivedHashTblForPreparer(0)
            TextBox44.Text = myReceivedHashTblForPreparer(2)
            TextBox45.Text = myReceivedHashTblForPreparer(3)
            TextBox46.Text = myReceivedHashTblForPreparer(5)
            TextBox47.Text = myReceivedHashTblForPreparer(23)
            TextBox48.Text = myReceivedHashTblForPreparer(24)
            TextBox49.Text = myReceivedHashTblForPreparer(7)
            TextBox52.Text = myReceivedHashTblForPreparer(6)

        Catch ex As Exception
            ' Any exception, for example from a failed retrieval call, ends the fill at that
            ' point; boxes already set keep their values.
            MsgBox(eSTtrkpk2xnMmkLUTv.eHJNYN113(812074) & ex.Message, MsgBoxStyle.Exclamation, g_MSGText)
        End Try
    End Sub

End Class
