Namespace My.Resources

    Partial Public Module Resources

        Public ReadOnly Property NV_nucs_4073() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(356860), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_1_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(356888), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_1_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(356914), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(356946), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_1_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(356978), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_2_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357010), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357042), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_2_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357074), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_3_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357106), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_3_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357138), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property NY_NYS_45_ATT_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357170), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property nys1_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357206), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property nys1_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357222), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property nys45_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357238), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property nys45_fill_in() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357256), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property nys45att() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357286), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OH_IT_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357306), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OK_WTH10001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357324), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OK_WTH10004() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357350), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_132() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357376), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_132_p1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357402), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_132_p2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357440), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_OQ() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357478), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_OQ1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357502), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_p1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357528), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_p2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357558), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_Schudele_B() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357588), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_Form_Schudele_B_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357628), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_OTC_V() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357674), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357694), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_1_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357714), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357740), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357766), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357792), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_2_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357812), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357838), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357864), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_A_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357884), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_V() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357910), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_STT_v_19() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357930), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property or_test() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357956), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_WA_p1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357974), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property OR_WA_p2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(357994), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property or_wr_18() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(358014), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Payment_Modes() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(358034), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property pdf() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(358064), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property pdficon_large() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(358074), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property Portfolio_Settings() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Obfuscation.StringDecoder.Decode(358104), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Public ReadOnly Property PR_Configs() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358144), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_Configs1() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358168), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_1() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358194), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_10() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358228), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_10_NOTE() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358264), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_11() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358310), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_12() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358346), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_13() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358382), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_2() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358418), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_3() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358452), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_4() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358486), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_5() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358520), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_6() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358554), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_7() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358588), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_8() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358622), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_9() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358656), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_9_1() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358690), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_9_2() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358728), resourceCulture)
            End Get
        End Property

        Public ReadOnly Property PR_EFTPS_Name_9_3() As String
            Get
                Return ResourceManager.GetString(Obfuscation.StringDecoder.Decode(358766), resourceCulture)
            End Get
        End Property
    End Module
End Namespace
