' Defines two small classes that each hold a pair of strings. Each has a constructor that copies
' both fields from another instance.
Imports System.Drawing.Printing
Imports C1.C1Report

Partial Module Module_Report

#Region " row data print "

    Partial Friend Class pa
        Public blb As String
        Public blc As String

        Public Sub New(other As pa)
            ' A Nothing source is skipped, so both fields stay Nothing and no exception is thrown.
            If other IsNot Nothing Then
                blb = other.blb
                blc = other.blc
            End If
        End Sub
    End Class

    Friend Class pb
        Public bld As String
        Public ble As String

        Public Sub New()
        End Sub

        Public Sub New(other As pb)
            If other IsNot Nothing Then
                bld = other.bld
                ble = other.ble
            End If
        End Sub
    End Class


#End Region ' row data

End Module
