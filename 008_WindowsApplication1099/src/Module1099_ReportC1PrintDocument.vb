' Builds one of four 1099 reports in a ComponentOne print document when the preview form loads,
' and shows it in the preview control. The load handler reads the preparer name, clears the
' document, installs a shared page header and footer, and then calls the PrintReport_ method
' picked by g_ReportIndex. Reports 0, 1 and 3 bind render-table rows to SQL data sets registered
' in the document's DataSchema, so their rows are produced when the document reflows. Report 2
' instead writes cells directly from the fgTemp1 grid and a database lookup. m_ReportPreparerBy
' must be set before SetupPageFooters reads it, and the key and document events report progress
' and allow cancelling.
Imports C1.C1Preview.DataBinding
Imports C1.C1Preview
Imports System.Drawing
Imports C1.Win.C1FlexGrid

Partial Friend Class Module1099_ReportC1PrintDocument
    ''' <summary>
    ''' Set in Load from the preparer information and read by SetupPageFooters; when it is empty,
    ''' the footer's centre cell stays blank.
    ''' </summary>
    Private m_ReportPreparerBy As String = String.Empty
    ''' <summary>
    ''' Supplies every row of report 2; the other reports never read it.
    ''' </summary>
    Friend fgTemp1 As C1FlexGrid = Nothing

    ''' <summary>
    ''' Each call makes a new SqlClient source on the global connection string. Callers add it to
    ''' the document's DataSchema next to the DataSet built on it, so the binding can resolve it
    ''' during reflow.
    ''' </summary>
    Private Function CreateDataSource() As DataSource
        Dim ds As New DataSource
        ds.ConnectionProperties.DataProvider = DataProviderEnum.SqlClient
        ds.ConnectionProperties.ConnectString = g_strConnectionString
        Return ds
    End Function
    ''' <summary>
    ''' Builds "caption: value", where value is a &lt;%= %&gt; expression evaluated at render time.
    ''' For example, caption "Total" and aggregateName "Sum1" give the text "Total: " followed by
    ''' "&lt;%=Sum1%&gt;". Each part gets its own parent style.
    ''' </summary>
    Private Function CreateAggregateInfo(ByVal caption As String, ByVal aggregateName As String, ByVal captionStyle As Style, ByVal aggregateStyle As Style) As RenderObject
        Dim rp As New RenderParagraph
        Dim pt As ParagraphText = New ParagraphText(caption & ": ")
        pt.Style.Parents = captionStyle
        rp.Content.Add(pt)
        pt = New ParagraphText("<%=" & aggregateName & "%>")
        pt.Style.Parents = aggregateStyle
        rp.Content.Add(pt)
        Return rp
    End Function

    Private Sub Module1099_ReportC1PrintDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Dim hshPreparerInfo As Hashtable
            Me.Cursor = Cursors.WaitCursor
            hshPreparerInfo = New Hashtable
            C1PrintPreviewControl1.ToolBars.File.Open.Visible = False
            ' GetPreparerInformation fills the hashtable, and the entry under integer key 13
            ' becomes the footer's preparer name. It has to be read here, before SetupPageFooters
            ' builds the footer text.
            GetPreparerInformation(hshPreparerInfo)
            m_ReportPreparerBy = hshPreparerInfo.Item(13)
            ' Clear drops any earlier content before the header, footer and body are added again.
            C1PrintDocument1.Clear()
            SetupPageHeaders(C1PrintDocument1)
            SetupPageFooters(C1PrintDocument1)
            ' NOTE -- can set C1PrintPreviewControl1.PreviewPane.ZoomMode to something else

            ' set default font for entire document (specifying no size -- each render object
            ' will assign it's own point size
            C1PrintDocument1.Style.Font = New Font("Consolas", 9)

            ' A value outside 0 to 3 adds no body at all, leaving only the page header and footer.
            Select Case g_ReportIndex
                Case 0
                    PrintReport_0(C1PrintDocument1)
                Case 1
                    PrintReport_1(C1PrintDocument1) 'modA,modB,modC,modD,modE,modG,modM,modR,modY,modZ,
                Case 2
                    PrintReport_2(C1PrintDocument1)
                Case 3
                    PrintReport_3(C1PrintDocument1)
            End Select
        Finally
            ' Runs even if a report throws, so the cursor is restored and whatever was added still
            ' gets laid out. The margins are set before Reflow, which generates the pages and
            ' evaluates the data bindings.
            Me.Cursor = Cursors.Default
            C1PrintDocument1.PageLayout.PageSettings.LeftMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.RightMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.BottomMargin = 0.5
            C1PrintDocument1.PageLayout.PageSettings.TopMargin = 0.5
            C1PrintDocument1.Reflow()
        End Try

    End Sub

    ''' <summary>
    ''' Builds a one-row, three-cell header. Only the centre cell has text: the company name and id
    ''' on separate lines. The empty outer cells keep that text centred across the page.
    ''' </summary>
    Private Sub SetupPageHeaders(ByVal doc As C1PrintDocument)
        Dim rt As New RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        rt.Cells(0, 1).Text = g_strMyCompanyName & vbCrLf & g_strMyCompanyID & vbCrLf
        rt.Cells(0, 2).Text = ""
        doc.PageLayout.PageHeader = rt
        ' The spacing string "0.05" is read as a measurement in the document's default unit.
        doc.PageLayout.PageHeader.Style.Spacing.Bottom = "0.05"
    End Sub

    ''' <summary>
    ''' Builds a footer with the same three-cell layout as the header. The right cell holds the date
    ''' when the document is built, in the current culture's short date format.
    ''' </summary>
    Private Sub SetupPageFooters(ByVal doc As C1PrintDocument)
        Dim rt As New RenderTable
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Center
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.CellStyle.Font = New Font("Consolas", 9)
        rt.Cells(0, 0).Text = ""
        ' A preparer value of X prints "Prepared By X"; an empty value prints nothing.
        rt.Cells(0, 1).Text = CStr(IIf(m_ReportPreparerBy.Length > 0, "Prepared By " & m_ReportPreparerBy, ""))
        rt.Cells(0, 2).Text = DateTime.Now.ToShortDateString
        doc.PageLayout.PageFooter = rt
        doc.PageLayout.PageFooter.Style.Spacing.Top = "0.05"
    End Sub

    ''' <summary>
    ''' Appending CRLF ends the paragraph with a line break, so the next body object starts on a
    ''' fresh line. The text is justified at 11 points.
    ''' </summary>
    Private Sub AddReportParagraph(ByVal doc As C1PrintDocument, ByVal strTemp As String)
        Dim ps As New RenderParagraph
        strTemp &= ("" & vbCrLf)
        ps.Content.AddText(strTemp)
        ps.Text = strTemp
        ps.Style.TextAlignHorz = AlignHorzEnum.Justify
        ps.Style.Font = New Font("Consolas", 11)
        doc.Body.Children.Add(ps)
    End Sub

    ''' <summary>
    ''' Adds a 16-point title and, only when SubTitle is non-empty, a subtitle. The subtitle
    ''' inherits the document's default Consolas 9 font, which Load sets before any report runs. A
    ''' 0.25 empty block always follows as a gap above the report.
    ''' </summary>
    Private Sub SetupReportTitle(ByVal doc As C1PrintDocument, ByVal strTitle As String, Optional ByVal SubTitle As String = "")
        Dim rp As New RenderParagraph
        rp.Content.AddText(strTitle)
        rp.Style.TextAlignHorz = AlignHorzEnum.Justify
        rp.Style.Font = New Font("Consolas", 16)
        doc.Body.Children.Add(rp)
        If SubTitle.Length <> 0 Then
            Dim t As New RenderText(SubTitle)
            doc.Body.Children.Add(t)
        End If
        Dim e As New RenderEmpty("0.25")
        doc.Body.Children.Add(e)
    End Sub

    ''' <summary>
    ''' Report 0 lists the 1099 rows for g_strYear, sorted by code and then account number. One data
    ''' row is produced per record.
    ''' </summary>
    Private Sub PrintReport_0(ByVal doc As C1PrintDocument)
        Dim s As String = g_strYear
        SetupReportTitle(doc, "1099 Report - List by CODE", "1099 YEAR " & s)
        Dim ds As DataSource = CreateDataSource()
        ' Quotes in the year are doubled so the SQL literal stays intact, and rows with an empty
        ' DIV are left out.
        Dim data As New DataSet(ds, "SELECT * FROM AL WHERE (DIV) <> '' AND [1099YEAR]='" & s.Replace("'", "''") & "' ORDER BY [DIV], [Nbr No1]")
        doc.DataSchema.DataSources.Add(ds)
        doc.DataSchema.DataSets.Add(data)

        ' The styles are children of the document style, so they inherit the Consolas font; styCap
        ' adds left alignment to the data cells.
        Dim stySec As Style = C1PrintDocument1.Style.Children.Add
        stySec.TextAlignHorz = AlignHorzEnum.Left
        Dim stySecHd As Style = C1PrintDocument1.Style.Children.Add
        Dim styCap As Style = stySecHd.Children.Add
        styCap.TextAlignHorz = AlignHorzEnum.Left

        ' create table object
        Dim rt As New RenderTable

        ' column captions
        rt.Cells(0, 0).Text = "CODE"
        rt.Cells(0, 1).Text = "ACCT NO"
        rt.Cells(0, 2).Text = "NAME"
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 3).Text = "AMOUNT"
        rt.Cells(0, 4).Text = "MTD AMOUNT"
        rt.Cells(0, 5).Text = "QTD AMOUNT"
        rt.Cells(0, 6).Text = "YTD AMOUNT"

        ' Marks row 0 as a page header, so the caption row repeats at the top of every page.
        rt.RowGroups(0, 1).PageHeader = True
        ' sets style for first row
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Rows(0).Style.FontBold = True
        ' group row
        rt.Cells(1, 0).Text = "<%#DIV%>"
        ' Row 1 is only a template: its <%# %> fields are filled per record once row group (1,1)
        ' is bound to the data set below.
        rt.Cells(1, 0).Style.Parents = styCap
        rt.Cells(1, 1).Text = "<%#[Nbr No1]%>"
        rt.Cells(1, 1).Style.Parents = styCap
        rt.Cells(1, 2).Text = "<%#[NAME]%>"
        rt.Cells(1, 2).Style.Parents = styCap
        rt.Cells(1, 3).Text = "<%#[Print Amount]%>"
        rt.Cells(1, 3).Style.Parents = styCap

        rt.Cells(1, 4).Text = "<%#[Current Month Amount]%>"
        rt.Cells(1, 4).Style.Parents = styCap

        rt.Cells(1, 5).Text = "<%#[Last Quarter Amount]%>"
        rt.Cells(1, 5).Style.Parents = styCap

        rt.Cells(1, 6).Text = "<%#[YTD AMOUNT]%>"
        rt.Cells(1, 6).Style.Parents = styCap
        ' data group
        Dim dataGroup As TableVectorGroup = rt.RowGroups(1, 1)
        ' assgn data binding here
        dataGroup.DataBinding.DataSource = data
        ' Only the CODE column gets a fixed 3 cm width; the others are sized by the table.
        Dim c As C1.C1Preview.TableCol = rt.Cols(0)
        c.Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        ' add to document
        C1PrintDocument1.Body.Children.Add(rt)
    End Sub

    ''' <summary>
    ''' Report 1 lists each distinct DIV and NAME pair from AL across all years, since its query has
    ''' no year filter. Its table layout matches report 0.
    ''' </summary>
    Private Sub PrintReport_1(ByVal doc As C1PrintDocument)
        SetupReportTitle(doc, "Vendor 1099 A-B-C-D-E-G-M-R-Y-Z-1 INSTRUCTION", "")
        Dim ds As DataSource = CreateDataSource()
        ' GROUP BY on both columns removes duplicate pairs, and the ORDER BY sorts them by
        ' division and then name.
        Dim data As New DataSet(ds, "SELECT NAME, DIV FROM AL GROUP BY DIV, NAME ORDER BY DIV, NAME")
        doc.DataSchema.DataSources.Add(ds)
        doc.DataSchema.DataSets.Add(data)

        Dim stySec As Style = C1PrintDocument1.Style.Children.Add
        stySec.TextAlignHorz = AlignHorzEnum.Left
        Dim stySecHd As Style = C1PrintDocument1.Style.Children.Add
        Dim styCap As Style = stySecHd.Children.Add
        styCap.TextAlignHorz = AlignHorzEnum.Left

        ' create table object
        Dim rt As New RenderTable

        ' column captions
        rt.Cells(0, 0).Text = "DIV"
        rt.Cells(0, 1).Text = "NAME"

        ' Row 0 repeats on each page, as in report 0.
        rt.RowGroups(0, 1).PageHeader = True
        ' sets style for first row
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Rows(0).Style.FontBold = True
        ' group row
        rt.Cells(1, 0).Text = "<%#DIV%>"
        rt.Cells(1, 0).Style.Parents = styCap
        rt.Cells(1, 1).Text = "<%#NAME%>"
        rt.Cells(1, 1).Style.Parents = styCap

        ' data group
        Dim dataGroup As TableVectorGroup = rt.RowGroups(1, 1)
        ' assgn data binding here
        dataGroup.DataBinding.DataSource = data
        Dim c As C1.C1Preview.TableCol = rt.Cols(0)
        c.Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        ' add to document
        C1PrintDocument1.Body.Children.Add(rt)
    End Sub

    ''' <summary>
    ''' Report 2 builds its table directly, with no data binding, from the rows of fgTemp1. It then
    ''' adds a separate totals table that sums NEC and non-NEC amounts on their own.
    ''' </summary>
    Private Sub PrintReport_2(ByRef doc As C1PrintDocument)
        Dim s As String = g_strYear
        SetupReportTitle(doc, "1099-MISC OR 1099-NEC REPORT", "SELECT REPORT: " & s)
        Dim ra As New RenderArea

        ' create table object
        Dim rt As New RenderTable
        ' create table object
        Dim rt2 As New RenderTable

        ' totalAmount collects 1099-NEC amounts and totalAmount2 collects all other forms. They
        ' are printed under columns 4 and 5 of rt.
        Dim totalAmount As Decimal = 0.0
        Dim totalAmount2 As Decimal = 0.0
        Dim intRow As Integer = 1

        ' fgTemp1 must be assigned before the form loads whenever report 2 is chosen, because it
        ' is read here without a null check. Grid row 0 is its caption row, so data starts at row
        ' 1. intRow also starts at 1 because row 0 of rt holds the captions.
        ' The entries grid holds the vendor's id in column 9, its form type in column 5 and the box
        ' amount in column 8; the address is the vendor's own.
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' With only the grid's caption row, the table has captions alone and both totals print as
        ' zero currency.
        If fgTemp1.Rows.Count > 1 Then
            For x As Integer = 1 To fgTemp1.Rows.Count - 1
                rt.Cells(intRow, 0).Text = fgTemp1(x, 2).ToString
                rt.Cells(intRow, 1).Text = fgTemp1(x, 3).ToString
                ' LINQ Single throws if no vendor, or more than one vendor, has this id, and that
                ' aborts the report.
                Dim idVendor As Long = CLng(fgTemp1(x, 9))
                rt.Cells(intRow, 2).Text = db.Main_Vendors.Single(Function(v) v.Id = idVendor).Main_AddressInfo.Address1

                '1099-NEC
                rt.Cells(intRow, 3).Text = fgTemp1(x, 6).ToString

                ' FormatCurrency uses the current culture's currency symbol and separators. A
                ' 1099-NEC's amount goes under NON EMPLOYEE COMP and feeds its total, any other
                ' form's under MISCELLANEOUS INC. For example, NEC rows of 100.00 and 250.50 give
                ' a total of 350.50.
                Dim isNec As Boolean = fgTemp1(x, 5).ToString = "1099-NEC"
                rt.Cells(intRow, If(isNec, 4, 5)).Text = FormatCurrency(fgTemp1(x, 8), 2).ToString
                ' The grid value is an Object and is added to the Decimal total through late
                ' binding, so a non-numeric cell raises an error here.
                If isNec Then totalAmount += fgTemp1(x, 8) Else totalAmount2 += fgTemp1(x, 8)
                intRow += 1
            Next
        End If

        ' sets style for first row
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Rows(0).Style.FontBold = True

        ' Captions can be written after the data because data rows start at row 1 and never touch
        ' row 0.
        rt.Cells(0, 0).Text = "1099 SELECT REPORT"
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Text = "VENDOR NAME"
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 2).Text = "ADDRESS"
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 3).Text = "INFO"
        rt.Cells(0, 3).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 4).Text = "NON EMPLOYEE COMP"
        rt.Cells(0, 4).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 5).Text = "MISCELLANEOUS INC"
        rt.Cells(0, 5).Style.TextAlignHorz = AlignHorzEnum.Left


        ' sets style for first row
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Rows(0).Style.FontBold = True
        rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cols(3).Style.TextAlignHorz = AlignHorzEnum.Center
        ' The amount columns are right-aligned so the currency values line up. Columns 4 and 5 get
        ' no fixed width.
        rt.Cols(4).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(5).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left

        ' set column width
        rt.Cols(0).Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        ' Columns 0 to 3 add up to 3 + 6 + 3 + 2 = 14 cm, which rt2 depends on below.
        rt.Cols(1).Width = New C1.C1Preview.Unit(6, UnitTypeEnum.Cm)
        rt.Cols(2).Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        rt.Cols(3).Width = New C1.C1Preview.Unit(2, UnitTypeEnum.Cm) 'new 1099-NEC
        ra.Children.Add(rt)


        ' rt2 is a one-row totals table. Its first column is 14 cm wide, the same as rt's first
        ' four columns, so the two totals sit under NON EMPLOYEE COMP and MISCELLANEOUS INC.
        rt2.Cells(0, 0).Text = "   TOTAL AMOUNT: "
        rt2.Cells(0, 1).Text = FormatCurrency(totalAmount, 2).ToString
        rt2.Cells(0, 2).Text = FormatCurrency(totalAmount2, 2).ToString


        rt2.Cols(0).Width = New C1.C1Preview.Unit(14, UnitTypeEnum.Cm)
        rt2.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(1).Style.TextAlignHorz = AlignHorzEnum.Right
        rt2.Cols(2).Style.TextAlignHorz = AlignHorzEnum.Right

        rt2.Rows(0).Style.FontBold = True

        ra.Children.Add(rt2)
        ' Both tables sit in one RenderArea, so they are laid out together in the body.
        doc.Body.Children.Add(ra)
    End Sub

    ''' <summary>
    ''' Report 3 builds a period summary for g_strYear. A template of three rows repeats for each
    ''' year group, and a separate table below prints the aggregate values through FRM_TRANSLATE
    ''' expressions.
    ''' </summary>
    Private Sub PrintReport_3(ByVal doc As C1PrintDocument)
        Dim s As String = g_strYear
        SetupReportTitle(doc, "Vendor 1099 PERIOD SELECT", "SELECT: " & s)
        ' styYr is the parent of styMo, styY2 and stydbl, so those three inherit from it and
        ' override only the alignment.
        Dim styY As Style = doc.Style.Children.Add
        styY.TextAlignHorz = AlignHorzEnum.Left
        Dim styN As Style = doc.Style.Children.Add
        styN.TextAlignHorz = AlignHorzEnum.Right
        Dim stySectionTit As Style = doc.Style.Children.Add
        stySectionTit.Font = New Font("Consolas", 9, FontStyle.Bold)

        Dim styYr As Style = doc.Style.Children.Add
        styYr.TextAlignHorz = AlignHorzEnum.Left
        Dim styMo As Style = styYr.Children.Add
        styMo.TextAlignHorz = AlignHorzEnum.Left
        Dim styY2 As Style = styYr.Children.Add
        styY2.TextAlignHorz = AlignHorzEnum.Right
        Dim stydbl As Style = styYr.Children.Add
        stydbl.TextAlignHorz = AlignHorzEnum.Left

        Dim ds As DataSource = CreateDataSource()
        ' DISTINCT with an equality filter on the same year returns at most one row, so the group
        ' below repeats at most once.
        Dim data As New DataSet(ds, "SELECT DISTINCT [1099YEAR] FROM AL WHERE [1099YEAR]='" & s.Replace("'", "''") & "' ORDER BY [1099YEAR]")
        doc.DataSchema.DataSources.Add(ds)
        doc.DataSchema.DataSets.Add(data)

        Dim rt As New RenderTable
        rt.Cells(0, 0).Text = "1099 REPORT YEAR"
        rt.Cells(0, 0).Style.Parents = stySectionTit

        rt.Cells(1, 0).Text = "Year-to-Date"
        rt.Cells(1, 0).Style.Parents = styMo
        rt.Cells(1, 1).Text = "Quarter-to-Date"
        rt.Cells(1, 1).Style.Parents = stydbl
        rt.Cells(1, 2).Text = "Month-to-Date"
        rt.Cells(1, 2).Style.Parents = styY2
        rt.Cells(1, 3).Text = "Last-Check-Date"
        rt.Cells(1, 3).Style.Parents = styY2

        ' column captions
        rt.Cells(2, 1).Text = "YTD AMOUNT"
        rt.Cells(2, 1).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(2, 1).Style.FontBold = True
        rt.Cells(2, 2).Text = "QTD AMOUNT"
        rt.Cells(2, 2).Style.FontBold = True
        rt.Cells(2, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(2, 2).Style.FontBold = True
        rt.Cells(2, 3).Text = "MTD AMOUNT"
        rt.Cells(2, 3).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(2, 3).Style.FontBold = True

        ' Rows 0 to 2 form one group repeated per [1099YEAR] value. SplitBehavior Auto lets the
        ' table engine decide whether a group may break across pages.
        Dim dataGroup As TableVectorGroup = rt.RowGroups(0, 3)
        dataGroup.DataBinding.DataSource = data
        ' mark Year group, must be refer to Row 0, col 0 of render table
        dataGroup.DataBinding.Grouping.Expressions.Add("=[1099YEAR]")
        dataGroup.SplitBehavior = SplitBehaviorEnum.Auto
        ' add aggregate field for dollar amount sum for the 1099YEAR
        doc.DataSchema.Aggregates.Add(New C1.C1Preview.DataBinding.Aggregate("CUMULATIVE YTD AMOUNT", "CUMULATIVE YTD AMOUNT", dataGroup.DataBinding, C1.C1Preview.DataBinding.RunningEnum.Cumulative, C1.C1Preview.DataBinding.AggregateFuncEnum.Sum))
        doc.DataSchema.Aggregates.Add(New C1.C1Preview.DataBinding.Aggregate("CUMULATIVE QTD AMOUNT", "CUMULATIVE QTD AMOUNT", dataGroup.DataBinding, C1.C1Preview.DataBinding.RunningEnum.Cumulative, C1.C1Preview.DataBinding.AggregateFuncEnum.Sum))
        ' add aggregate field for create summary report for MONTHLY AMOUNT
        doc.DataSchema.Aggregates.Add(New C1.C1Preview.DataBinding.Aggregate("MONTHLY AMOUNT", "MONTHLY AMOUNT", dataGroup.DataBinding, C1.C1Preview.DataBinding.RunningEnum.None, C1.C1Preview.DataBinding.AggregateFuncEnum.Sum))
        doc.DataSchema.Aggregates.Add(New C1.C1Preview.DataBinding.Aggregate("TOTAL AMOUNT", "TOTAL AMOUNT", dataGroup.DataBinding, C1.C1Preview.DataBinding.RunningEnum.None, C1.C1Preview.DataBinding.AggregateFuncEnum.Sum))

        ' row group for second column
        Dim secondCellGroup As TableVectorGroup = rt.RowGroups(1, 1)
        ' assign data binding
        secondCellGroup.DataBinding.DataSource = data
        ' insert one row to grid object
        rt.Rows.Insert(0, 1)
        ' sets repeat first cell paage header flag to true
        rt.RowGroups(0, 1).PageHeader = True
        ' set column header
        rt.Cells(0, 0).Text = "YEAR"
        ' Inserting a row at index 0 moves the earlier caption and template rows down by one,
        ' which frees row 0 for these column captions.
        rt.Cells(0, 0).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 1).Text = "MONTHS"
        rt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Left
        rt.Cells(0, 2).Text = "YEAR"
        rt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        rt.Cells(0, 3).Text = "QUARTER"
        rt.Cells(0, 3).Style.TextAlignHorz = AlignHorzEnum.Right
        ' sets style for first row
        rt.Rows(0).Style.BackColor = Color.LightGray
        rt.Rows(0).Style.FontBold = True
        ' Widths of 3 cm and 8 cm are repeated in yt below, so its values line up under these
        ' columns.
        rt.Cols(0).Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        rt.Cols(1).Width = New C1.C1Preview.Unit(8, UnitTypeEnum.Cm)
        ' add to document
        doc.Body.Children.Add(rt)
        ' add year total render table
        Dim ra As New RenderArea
        ' yt sits outside the bound table, so it prints once. Its <%= %> expressions pass each
        ' aggregate name to FRM_TRANSLATE when the document reflows.
        Dim yt As New RenderTable
        yt.Cells(0, 1).Text = "<%= FRM_TRANSLATE('CUMULATIVE YTD AMOUNT') %>"
        yt.Cells(0, 1).Style.TextAlignHorz = AlignHorzEnum.Left
        yt.Cells(0, 2).Text = "<%= FRM_TRANSLATE('CUMULATIVE QTD AMOUNT') %>"
        yt.Cells(0, 2).Style.TextAlignHorz = AlignHorzEnum.Right
        yt.Cells(0, 3).Text = "<%= FRM_TRANSLATE('MONTHLY AMOUNT') %>"
        yt.Cells(0, 3).Style.TextAlignHorz = AlignHorzEnum.Right
        yt.Rows(0).Style.FontBold = True
        yt.Cols(0).Width = New C1.C1Preview.Unit(3, UnitTypeEnum.Cm)
        yt.Cols(1).Width = New C1.C1Preview.Unit(8, UnitTypeEnum.Cm)
        ra.Children.Add(yt)
        doc.Body.Children.Add(ra)
    End Sub

    ''' <summary>
    ''' Pressing Escape while the document is still composing sets Cancel, which stops generation,
    ''' and shows a status message. At any other time the key is ignored.
    ''' </summary>
    Private Sub PR_ReportC1PrintDocument_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Cancel the report on Escape
        If (C1PrintDocument1.BusyState And (e.KeyChar = CChar(ChrW(27)))) Then
            C1PrintDocument1.Cancel = True
            C1PrintPreviewControl1.PreviewPane.StatusText = "Preview canceled"
        End If

    End Sub

    ''' <summary>
    ''' Shows that Escape can cancel while generation is running.
    ''' </summary>
    Private Sub C1PrintDocument1_DocumentStarting(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1PrintDocument1.DocumentStarting
        C1PrintPreviewControl1.PreviewPane.StatusText = "Composing : " & "Press Escape to Cancel..."
    End Sub

    ''' <summary>
    ''' Replaces the composing message once generation finishes.
    ''' </summary>
    Private Sub C1PrintDocument1_DocumentEnded(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1PrintDocument1.DocumentEnded
        C1PrintPreviewControl1.PreviewPane.StatusText = "Preview completed"
    End Sub

End Class
