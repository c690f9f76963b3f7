' Lets the user check one or more 1099 entries and prints them as NEC forms into one PDF, which is
' saved to the company folder, opened, and then deleted. On load, the form-list combo is filled
' and its first entry selected, and company details are read into a hashtable. Print clears the
' document, then works through each checked item in order. For each item it resets the x and y
' offsets, reloads the adjustments for the selected combo entry, and picks a layout by year and
' form code. The layout routines draw using shared globals (year and selected form) and the
' offsets on this form.
Option Explicit On
Imports C1.Win.C1FlexGrid
Imports System.IO
Imports C1.C1Pdf

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class PR_1099_Print
    Inherits C1.Win.C1Ribbon.C1RibbonForm

    ''' <summary>
    ''' Filled once on Load by RetrieveCompanyInfomation.
    ''' </summary>
    Dim ht_company As New Hashtable

    ''' <summary>
    ''' Offsets from the form adjustment settings. They are zeroed before each checked form and then
    ''' passed with the combo selection to GetAdjustFormInformation.
    ''' </summary>
    Dim x As Integer = 0
    Dim y As Integer = 0

    ' The fonts, formats and form images the print routines draw with. The document reads them
    ' until it is saved, so Print_1099_Nec disposes them after that.
    Private ReadOnly m_PrintResources As New List(Of IDisposable)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PR_1099_Print))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmb1099Form = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.C1FlexGrid1 = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.ActCancel = New C1.Win.C1Input.C1Button()
        Me.ActPrint = New C1.Win.C1Input.C1Button()
        Me.C1PdfDocument1 = New C1.C1Pdf.C1PdfDocument()
        Me.GroupBox1.SuspendLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmb1099Form)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.CheckedListBox1)
        Me.GroupBox1.Controls.Add(Me.C1FlexGrid1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(805, 373)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'cmb1099Form
        '
        Me.cmb1099Form.BackColor = System.Drawing.SystemColors.Window
        Me.cmb1099Form.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb1099Form.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb1099Form.FormattingEnabled = True
        Me.cmb1099Form.Location = New System.Drawing.Point(121, 20)
        Me.cmb1099Form.Name = "cmb1099Form"
        Me.cmb1099Form.Size = New System.Drawing.Size(136, 23)
        Me.cmb1099Form.TabIndex = 47
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 16)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "Select Year : "
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(589, 20)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(198, 164)
        Me.CheckedListBox1.TabIndex = 44
        '
        'C1FlexGrid1
        '
        Me.C1FlexGrid1.AllowFiltering = True
        Me.C1FlexGrid1.BackColor = System.Drawing.Color.White
        Me.C1FlexGrid1.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.C1FlexGrid1.ExtendLastCol = True
        Me.C1FlexGrid1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.C1FlexGrid1.Location = New System.Drawing.Point(6, 49)
        Me.C1FlexGrid1.Name = "C1FlexGrid1"
        Me.C1FlexGrid1.Rows.Count = 1
        Me.C1FlexGrid1.Rows.DefaultSize = 20
        Me.C1FlexGrid1.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.ListBox
        Me.C1FlexGrid1.ShowCursor = True
        Me.C1FlexGrid1.Size = New System.Drawing.Size(568, 309)
        Me.C1FlexGrid1.StyleInfo = resources.GetString("C1FlexGrid1.StyleInfo")
        Me.C1FlexGrid1.TabIndex = 43
        '
        'ActCancel
        '
        Me.ActCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ActCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActCancel.Location = New System.Drawing.Point(707, 391)
        Me.ActCancel.Name = "ActCancel"
        Me.ActCancel.Size = New System.Drawing.Size(110, 35)
        Me.ActCancel.TabIndex = 2
        Me.ActCancel.Text = "Cancel"
        Me.ActCancel.UseVisualStyleBackColor = True
        '
        'ActPrint
        '
        Me.ActPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ActPrint.Location = New System.Drawing.Point(591, 391)
        Me.ActPrint.Name = "ActPrint"
        Me.ActPrint.Size = New System.Drawing.Size(110, 35)
        Me.ActPrint.TabIndex = 1
        Me.ActPrint.Text = "Print"
        Me.ActPrint.UseVisualStyleBackColor = True
        '
        'C1PdfDocument1
        '
        Me.C1PdfDocument1.FontType = C1.C1Pdf.FontTypeEnum.Standard
        Me.C1PdfDocument1.RotateAngle = 0!
        Me.C1PdfDocument1.UseFileCaching = False
        '
        'PR_1099_Print
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ActCancel
        Me.CaptionFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClientSize = New System.Drawing.Size(829, 438)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ActCancel)
        Me.Controls.Add(Me.ActPrint)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PR_1099_Print"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "1099 Print"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.C1FlexGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ActCancel As C1.Win.C1Input.C1Button
    Friend WithEvents ActPrint As C1.Win.C1Input.C1Button
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents C1FlexGrid1 As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label2 As Label
    Friend WithEvents C1PdfDocument1 As C1.C1Pdf.C1PdfDocument
    Friend WithEvents cmb1099Form As ComboBox

    'Can be printed from here, also from the Year-End module
    Private Sub ActCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActCancel.Click
        ' ActCancel is also the form's CancelButton, so Esc closes the form the same way.
        Me.Close()
    End Sub

    Private Sub ActPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActPrint.Click
        Call Print_1099_Nec()
    End Sub
    Private Sub Print_1099_Nec()

        C1FlexGrid1.Cols(5).AllowFiltering = AllowFiltering.ByValue

        ' Removes pages left from an earlier print on this form instance, so each Print starts a
        ' new document.
        C1PdfDocument1.Clear()
        Dim First As Boolean = True
        Dim i As Integer
        ' With nothing checked the loop is skipped, and the document is still saved and opened.
        For i = 0 To CheckedListBox1.CheckedItems.Count - 1
            ' The first form draws on the page left by Clear, and each later form gets a fresh
            ' page.
            If First = False Then
                C1PdfDocument1.NewPage()
            End If
            x = 0
            y = 0
            Call CheckAdjustSettings()

            ' Characters 6 and 7 of the checked item's text pick the layout. "NE" selects the 3-up
            ' layout and any other code falls to the 2021 layout.
            g_SelectedForm = Trim(Mid(CheckedListBox1.CheckedItems(i).ToString, 6, 2))
            ' Past 2025 every checked form uses the 2026 layout, whatever its form code.
            If g_Year > 2025 Then
                Call PrintForm_1099_NEC_26()
            ElseIf g_SelectedForm = "NE" Then
                If g_Year > 2024 Then
                    ' The 2025 3-up layout needs its background image, so without the file it
                    ' falls back to the older 3-up layout.
                    If My.Computer.FileSystem.FileExists(g_strPayrollImagePath & "1099Form_nec_25.jpg") Then
                        Call PrintForm_1099_NEC_3up_25()
                    Else
                        Call PrintForm_1099_NEC_3up()
                    End If
                Else
                    Call PrintForm_1099_NEC_3up()
                End If
            Else
                Call PrintForm_1099_NEC_21()
            End If

            ' Set only after the first form has drawn, so the second form and later ones call
            ' NewPage.
            First = False
        Next

        ' A single file name per company folder is reused, so each print overwrites the last.
        Dim strFolder As String = g_strDatabasePath & g_strMyCompanyID & "\"
        Dim strPdfName As String = strFolder & "1099_Nec.pdf"
        Try
            C1PdfDocument1.Save(strPdfName)
            ' The Finally block deletes the file only after this call returns.
            StartAndWaitProcess(strPdfName)
        Catch eX As Exception
            MsgBox("pdf Save failed.  Error : " & eX.Message, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, g_MSGText)
        Finally
            ' Runs whether saving or showing failed, so no copy of the forms stays in the company
            ' folder.
            If System.IO.File.Exists(strPdfName) Then
                My.Computer.FileSystem.DeleteFile(strPdfName)
            End If
            ' The fonts and images can be released only after Save, because the document reads
            ' them until then.
            DisposePrintResources(m_PrintResources)
        End Try

    End Sub
    Private Sub CheckAdjustSettings()
        ' Relies on Load having selected an entry.
        Dim sSelectedForm As String = cmb1099Form.SelectedItem.ToString
        ' x and y were reset to zero just before this call.
        Module_XML.GetAdjustFormInformation(sSelectedForm, x, y)
    End Sub


    Private Sub Print_1099_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.VisualStyle = g_ProgramVisualStyle
        C1FlexGrid1.ShowCursor = True
        Call Get1099FormList(cmb1099Form)
        ' Throws if the form list is empty.
        cmb1099Form.SelectedIndex = 0
        ' For years after 2020, the combo stays locked on the first entry chosen above.
        If g_Year > 2020 Then
            cmb1099Form.Enabled = False
        End If
        Call RetrieveCompanyInfomation(ht_company)
    End Sub

End Class
