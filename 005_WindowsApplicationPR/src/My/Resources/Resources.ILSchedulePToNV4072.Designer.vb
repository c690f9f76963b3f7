Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Public Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_Schedule_P_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355316), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_Schedule_P_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355352), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_Schedule_P_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355388), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_Schedule_P_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355424), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_Schedule_P_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355460), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_UI_340() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355496), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_UI_340_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355518), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IL_UI_40A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355546), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IN_UC_1_S() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355568), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IN_UC_5A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355590), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property IN_UC_5B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355610), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kcns100() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355630), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kcns101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355654), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kw3_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355678), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kw3_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355700), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kw5_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355722), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KS_kw5_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355744), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KY_42A801_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355766), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KY_42A801_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355794), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KY_42A806_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355822), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property KY_42A806_18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355850), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LA_1201_1QTR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355878), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property LA_L1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355906), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MA_M_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355920), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MA_M_3M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355936), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MA_M_941() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355954), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MA_M_942() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355974), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ME_941ME_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(355994), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ME_Schedule_1_941ME_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356020), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ME_Schedule_2_941ME_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356068), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ME_Schedule_2_UC_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356116), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ME_UC_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356162), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MI_1028_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356186), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MI_1028_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356210), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MO_W3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356234), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MODES_10B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356248), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MODES_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356270), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MT_MW_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356288), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MT_UI_5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356306), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MT_UI_5A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356324), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MW508_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356344), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MW508_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356364), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MW508_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356384), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MW508_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356404), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property MW508_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356424), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ncui101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356444), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ncui101b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356462), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ND_306() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356482), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NE_941N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356498), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NE_UI11T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356516), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NE_UI11W() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356536), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NE_W_3N() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356556), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NH_NHES_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356574), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NH_NHES_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356598), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NJ_927() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356622), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NJ_W_3M() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356638), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NM_Schedule_CR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356656), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NM_Supplemental_Schedule_CR() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356688), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NM_TRD_41414() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356746), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NM_wwt_pv() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356774), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NV_nucs_4072_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356796), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property NV_nucs_4072_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(eus4fsUra60Dryv9b2.eSTtrkpk2xnMmkLUTv.eHJNYN113(356828), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
