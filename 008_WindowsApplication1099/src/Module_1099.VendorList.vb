' Loads every vendor's Id and name, sorted by name, from the database and binds them to a combo
' box.
Imports System.Data.Linq.SqlClient
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List
Imports C1.Win.C1InputPanel
Imports C1.C1Report

Partial Module Module_1099


    Friend Sub VendorList(ByRef cmbVendor As ComboBox)
        Dim db As New MyDatabaseContext(g_strConnectionString)

        ' The rows are only read for display here, so change tracking is switched off.
        db.ObjectTrackingEnabled = False
        Dim Query_Vendor = From VENDOR In db.Main_Vendors _
                           Order By VENDOR.VendorName _
                           Select VENDOR.Id, VENDOR.VendorName

        If Query_Vendor IsNot Nothing Then
            cmbVendor.DataSource = Query_Vendor.AsQueryable
            ' These member names must match the Id and VendorName properties that the query
            ' selects.
            cmbVendor.DisplayMember = "VendorName"
            cmbVendor.ValueMember = "Id"
        End If

    End Sub

End Module
