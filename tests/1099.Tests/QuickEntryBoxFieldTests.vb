''' <summary>
''' The 1099 modules: quick entries of form DS stored in each box's own field.
''' </summary>
<Collection("1099")>
Public Class QuickEntryBoxFieldTests
    Implements IDisposable

    Private ReadOnly co As New Company

    Public Sub Dispose() Implements IDisposable.Dispose
        co.Dispose()
    End Sub

    <Fact>
    Public Sub DsQuickEntriesOfBoxes4And6_AreNotFiledAsBox5AOrBox3()
        Dim vendor = co.AddVendor("V100", "Acme", "DS", "4")
        Module_1099.AddQuickEntry1099(vendor, "DS", "4", 40D)
        Module_1099.AddQuickEntry1099(vendor, "DS", "6", 60D)
        Dim rows = co.Returns.OrderBy(Function(r) r.Id).ToList
        Assert.Equal({"40.00", Nothing}, {rows(0).Field12, rows(0).Field13})
        Assert.Equal({"60.00", Nothing}, {rows(1).Field21, rows(1).Field11})
    End Sub
End Class
