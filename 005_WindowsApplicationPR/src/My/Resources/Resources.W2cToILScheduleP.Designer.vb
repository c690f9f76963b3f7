Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Module Resources

        Public ReadOnly Property fw2c_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354014), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354036), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_2_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354052), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354074), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354096), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_a() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354114), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_a_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354130), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_a_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354152), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354174), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_b_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354190), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354212), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354234), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_c_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354250), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354272), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_d() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354294), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_d_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354310), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw2c_d_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354332), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354354), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_20_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354370), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354390), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_21_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354406), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354426), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_22_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354442), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354462), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_23_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354478), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354498), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_24_l() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354514), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354534), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354550), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3_l_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354566), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354586), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354598), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354616), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3c_a_15() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354634), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3ss_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354656), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property fw3ss_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354676), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property GA_G1003() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354696), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354716), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw14_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354734), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw14_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354758), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354782), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw3_18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354798), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354820), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property HI_hw30_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354838), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ID_910() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354862), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ID_967() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354878), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ID_tax020() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354894), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property ID_tax026() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354916), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_21_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354938), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_21_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354964), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_22_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(354990), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_22_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355016), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_23_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355042), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_23_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355068), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_24_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355094), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_24_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355120), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_25_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355146), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_25_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355172), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_26_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355198), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_941_26_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355224), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_Schedule_P() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355250), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property IL_Schedule_P_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355280), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
