Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Public Module Resources

        Public ReadOnly Property rt6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363462), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property rt6_alt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363472), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property rt6a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363490), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property rt6a_alt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363502), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SC_UCE_120_101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363522), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SC_UCE_120A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363554), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SC_WH_1605() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363580), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SC_WH_1606() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363604), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SD_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363628), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property SD_21A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363642), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property search() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363658), resourceCulture)
                Return CType(obj, System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property Timer_Information() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363674), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property TQ01C_Continuation_Sheet() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363712), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property UC_7823() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363764), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property UCT_101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363782), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property UT_33H() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363800), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363816), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363830), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_5M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363844), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_5Q() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363858), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363872), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_FC21_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363884), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_FC21_21_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363908), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property VA_FC21_21_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363936), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property W_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363964), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property W2c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363974), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property W3c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363984), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property WA_5208A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(363994), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property WA_5208B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(364014), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Worksheet_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(364034), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Worksheet_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(364060), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property WT_7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ProtectedStrings.StringStore.GetString(364092), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
