' Reads school district records from an XML file in the application folder into a grid, one row
' per OHSchoolDistrict element. The load handler applies the program-wide visual style and then
' fills the grid. The fill switches the grid to owner drawing, which lets the draw handler paint
' row numbers into the last fixed column. Cancel closes the form.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq
Partial Friend Class OH_SchoolDistrictInformation
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    Private Sub OH_SchoolDistrictInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VisualStyle = g_ProgramVisualStyle
        GetXMLInformation()
    End Sub
    Private Sub GetXMLInformation()
        Dim fileLocation As String = Application.StartupPath + "\XML_Files\SchoolDistrictInformation.xml"
        ' If the file is missing, no rows are added, the captions keep their defaults and owner
        ' drawing is never turned on, so no row numbers appear.
        If File.Exists(fileLocation) Then
            Dim reportList As XDocument = XDocument.Load(fileLocation)
            Dim FlushResults = From Report In reportList.Descendants("OHSchoolDistrict") Select Report
            Dim i As Integer = 1
            For Each flresult In FlushResults
                C1FlexGrid1.Rows.Add()
                ' Rows.Add appends at the bottom, so Count - 1 is the new row's index.
                i = C1FlexGrid1.Rows.Count - 1
                ' Elements(...).Value gives the first matching child's text, or Nothing when that
                ' child is absent.
                C1FlexGrid1.Item(i, 1) = flresult.Elements("District_Code").Value
                C1FlexGrid1.Item(i, 2) = flresult.Elements("District_Name").Value
                C1FlexGrid1.Item(i, 3) = flresult.Elements("Org_Name").Value
                C1FlexGrid1.Item(i, 4) = flresult.Elements("District_Address").Value
                C1FlexGrid1.Item(i, 5) = flresult.Elements("District_Phone").Value
                C1FlexGrid1.Item(i, 6) = flresult.Elements("District_Fax").Value
            Next
            C1FlexGrid1.Cols(1).Caption = "code"
            C1FlexGrid1.Cols(2).Caption = "Name"
            C1FlexGrid1.Cols(3).Caption = "Organization"
            C1FlexGrid1.Cols(4).Caption = "Address"
            C1FlexGrid1.Cols(5).Caption = "Phone"
            C1FlexGrid1.Cols(6).Caption = "Fax"
            C1FlexGrid1.DrawMode = C1.Win.C1FlexGrid.DrawModeEnum.OwnerDraw
        End If
    End Sub

    Private Sub ActOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActOk.Click

    End Sub
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        Me.Close()
    End Sub
    Private Sub C1FlexGrid1_OwnerDrawCell(ByVal sender As System.Object, ByVal e As C1.Win.C1FlexGrid.OwnerDrawCellEventArgs) Handles C1FlexGrid1.OwnerDrawCell
        If e.Row >= C1FlexGrid1.Rows.Fixed And e.Col = C1FlexGrid1.Cols.Fixed - 1 Then
            ' Counts data rows from 1; with one fixed row, grid row 4 shows "4".
            Dim rn As Integer = e.Row - C1FlexGrid1.Rows.Fixed + 1
            e.Text = rn.ToString()
        End If
    End Sub
End Class
