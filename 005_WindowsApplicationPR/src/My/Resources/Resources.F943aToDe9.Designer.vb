Namespace My.Resources

    Partial Public Module Resources

        Public ReadOnly Property _24_f943a_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349526), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _24_f943a_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349552), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _24_f944_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349578), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _24_f944_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349602), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _24_f944_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349626), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_AZ_A1_R() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349650), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f940_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349676), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f940_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349700), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f940_sa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349724), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f940_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349750), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f943_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349774), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f943_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349798), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f943_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349822), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f944_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349846), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f944_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349870), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _25_f944_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349894), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f940_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349918), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f940_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349942), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f940_sa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349966), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f940_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(349992), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f941_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350016), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f941_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350040), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f941_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350064), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f943_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350088), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f943_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350112), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f943_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350136), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f944_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350160), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f944_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350184), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property _26_f944_v() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350208), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property A1_QRT_16_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350232), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property A1_QRT_16_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350258), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Accounting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350284), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Accounting_Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350308), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Accounting1() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350340), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property Accounting2() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350366), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property

        Public ReadOnly Property AK_TQ01C_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350392), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AmeNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350418), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AR3MAR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350434), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AR941M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350450), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AZ_A1_QRT_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350466), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property AZ_A1_QRT_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350492), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Calculator_Progress_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350518), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Calculator_Progress_Orange() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350572), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Calendar_Month() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350628), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check_Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350660), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check_Book() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350682), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check_Move_Up() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350706), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check_Search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350736), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Check_Secure() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350764), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CO_DR_1093_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350792), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CO_DR_1093_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350822), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CO_DR_1094_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350852), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CO_DR_1094_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350882), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CO_DR_1094_p3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350912), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Copy() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350942), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Copy_Information() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350954), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Copy_Move_Left() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(350990), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Copy_New() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(351022), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property CT_941_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(351042), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Customer_Male_Search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(351064), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property de88() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(351108), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property de9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(351120), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
