Namespace My.Resources

    Partial Public Module Resources

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_3_21_q2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352746), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_3_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352774), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_3_22_q2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352796), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_3_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352824), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_sb_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352846), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352870), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_21_q2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352892), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352920), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_22_q2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352942), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352970), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_v_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(352992), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941_V_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353014), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property f941sb_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353036), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property Fax_Machine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353058), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property Financer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353084), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property FL_RT_6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353104), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Public ReadOnly Property FL_RT_61() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353122), resourceCulture)
                Return CType(obj, Byte())
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property FL_RT_6A() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353142), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353162), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_1_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353172), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_1_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353192), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353212), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_1_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353232), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353252), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353268), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_2_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353284), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_2_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353304), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353324), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_2_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353344), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353364), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_3_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353380), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_4_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353400), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_b_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353420), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_b_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353440), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353460), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_b_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353480), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_bc_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353500), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_bc_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353522), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_c_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353544), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_c_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353564), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353584), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_c_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353604), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_d_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353624), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_d_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353644), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_d_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353664), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_d_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353684), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_i_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353704), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_i_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353724), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353744), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_17() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353764), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353784), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353804), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353824), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353844), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353864), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353884), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_l_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353904), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_n_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353924), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2_n_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353944), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2c() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353964), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2c_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353976), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Public ReadOnly Property fw2c_1_14() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(Global.StringProtection.StringTable.GetString(353992), resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
