
' Loads payroll lookup lists from the database for the UI. Each routine opens its own context on
' g_strConnectionString with object tracking off, runs one ordered query, then either fills a
' ComboBox or adds entries to the caller's map. The pay type, pre-tax and misc deduction lists
' share one pattern: each entry is keyed by its description id as text, and its value carries a
' number counted from 1 in row Id order. Pay type descriptions get a leading blank combo item,
' while tax deposit descriptions are data-bound and sorted by text.
Partial Module Module_Main

    Friend Sub GetPayTypeListForComboBox(ByRef cmbBox As ComboBox)
        Dim m_PR_Descriptions As IQueryable(Of si(Of Long, String))
        Dim ADescription As si(Of Long, String)

        cmbBox.Items.Clear()
        ' The blank first item lets index 0 mean no pay type, so each description sits at its
        ' Id-order position plus one.
        cmbBox.Items.Add("")
        Dim db As New MyDatabaseContext(g_strConnectionString)
        ' Rows are only read here and nothing is submitted, so change tracking is switched off.
        db.ObjectTrackingEnabled = False

        m_PR_Descriptions = From PR_Descriptions In db.PR_Descriptions
                 Where PR_Descriptions.CodeID = EnumDescription.PayType
                 Order By PR_Descriptions.Id
                 Select New si(Of Long, String)(PR_Descriptions.Id, PR_Descriptions.Description)

        If m_PR_Descriptions IsNot Nothing Then
            ' The query is deferred and only hits the database when this loop enumerates it.
            For Each ADescription In m_PR_Descriptions
                cmbBox.Items.Add(ADescription.Description)
            Next
        End If

    End Sub

    Friend Sub GetPayTypeList(ByRef map)
        Dim m_PayType As IQueryable(Of sq(Of Long?, String))
        Dim APayType As sq(Of Long?, String)
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        m_PayType = From PR_PayType In db.PR_PayType
                Order By PR_PayType.Id
                Select New sq(Of Long?, String _
                )(PR_PayType.IdDescription, PR_PayType.PR_Descriptions.Description)
        If m_PayType IsNot Nothing Then
            ' The counter restarts at 1 on every call, so the numbering follows only the Order By
            ' Id of this query.
            Dim idx As Integer = 1
            For Each APayType In m_PayType
                ' The key is the description id, not the row Id. For example, the third row with
                ' IdDescription 12 gives key "12" and value "3." followed by its description.
                map.Add(APayType.IdDescription.ToString(), idx.ToString() & "." & APayType.Description.ToString)
                idx = idx + 1
            Next
        End If

    End Sub

    Friend Sub GetPreTaxTypeList(ByRef map)
        Dim m_PreTax As IQueryable(Of sq(Of Long?, String))
        Dim APreTax As sq(Of Long?, String)

        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        m_PreTax = From PR_PreTaxDeduction In db.PR_PreTaxDeduction
                Order By PR_PreTaxDeduction.Id
                Select New sq(Of Long?, String _
                )(PR_PreTaxDeduction.IdDescription, PR_PreTaxDeduction.PR_Descriptions.Description)
        If m_PreTax IsNot Nothing Then
            Dim idx As Integer = 1
            For Each APreTax In m_PreTax
                ' Keys and numbered values are built the same way as in GetPayTypeList.
                map.Add(APreTax.IdDescription.ToString(), idx.ToString() & "." & APreTax.Description.ToString)
                idx = idx + 1
            Next
        End If
    End Sub

    Friend Sub GetMiscDeductionList(ByRef map)
        Dim m_MiscDeduction As IQueryable(Of sq(Of Long?, String))
        Dim AMiscDeduction As sq(Of Long?, String)

        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        m_MiscDeduction = From PR_MiscDeduction In db.PR_MiscDeduction
                Order By PR_MiscDeduction.Id
                Select New sq(Of Long?, String _
                )(PR_MiscDeduction.IdDescription, PR_MiscDeduction.PR_Descriptions.Description)
        If m_MiscDeduction IsNot Nothing Then
            Dim idx As Integer = 1
            For Each AMiscDeduction In m_MiscDeduction
                map.Add(AMiscDeduction.IdDescription.ToString(), idx.ToString() & "." & AMiscDeduction.Description.ToString)
                idx = idx + 1
            Next
        End If
    End Sub

    Friend Sub GetTaxDepositDescriptionsList(ByRef cmbBox As ComboBox)
        Dim m_PR_Descriptions As IQueryable(Of si(Of Long, String))

        cmbBox.Items.Clear()
        Dim db As New MyDatabaseContext(g_strConnectionString)
        db.ObjectTrackingEnabled = False

        ' Unlike the other lists, this one is ordered alphabetically by Description.
        m_PR_Descriptions = From PR_Descriptions In db.PR_Descriptions
                 Where PR_Descriptions.CodeID = EnumDescription.TaxDeposit
                 Order By PR_Descriptions.Description
                 Select New si(Of Long, String)(PR_Descriptions.Id, PR_Descriptions.Description)

        If m_PR_Descriptions IsNot Nothing Then
            cmbBox.DataSource = m_PR_Descriptions.AsQueryable()
            ' These names must match the projected property names, so the combo shows Description
            ' and SelectedValue returns Id.
            cmbBox.DisplayMember = "Description"
            cmbBox.ValueMember = "Id"
        End If

    End Sub
End Module
