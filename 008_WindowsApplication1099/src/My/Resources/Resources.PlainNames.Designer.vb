Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication_1099.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property Accounting() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Accounting", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AmeNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("AmeNew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1096_r_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1096_r_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098e_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098e_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1098t_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1098t_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099a_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099a_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_1_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_2_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099b_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099b_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099c_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099c_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099div_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099div_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099int_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099int_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099k_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099k_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_25_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_25_1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_25_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_25_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_25_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_25_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_b2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_b2_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099msc_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099msc_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_1_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_2_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_3_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_3_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_3_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_3_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_3_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_3_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_3_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_3_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_3_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_3_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099nec_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099nec_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_1_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_2_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099oid_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099oid_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099ptr_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099ptr_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099q_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099q_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099q_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099q_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099q_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099q_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099q_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099q_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099q_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099q_c_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_1_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_2_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_c_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_c_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_d_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_d_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_d_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_d_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_d_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_d_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099r_d_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099r_d_23", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_26", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_b_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_b_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_b_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_c_20", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_c_21", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099s_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099s_c_22", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099sa_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099sa_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099sa_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099sa_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099sa_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099sa_b_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099sa_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099sa_b_25", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property f1099sa_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("f1099sa_c_24", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property pdficon_large() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pdficon_large", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property search() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("search", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
