Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(AppCore.NativeLoader.ResolveStringById(46626), GetType(Resources).Assembly)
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
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46696), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property AmeNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46720), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46736), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46756), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46776), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46796), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46816), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46836), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46856), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46876), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46900), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46924), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46948), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46972), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1096_r_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(46996), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47020), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47040), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47060), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47080), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47100), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47124), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47148), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47172), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47196), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47220), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47244), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47268), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47290), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47312), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47334), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47356), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47378), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47400), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47422), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47448), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47474), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47500), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47526), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47552), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47578), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47604), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47630), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098e_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47656), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47682), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47704), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47726), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47748), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47770), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47792), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47814), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47836), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47862), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47888), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47914), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47940), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47966), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(47992), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48018), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48044), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1098t_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48070), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48096), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48118), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48140), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48162), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48184), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48210), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48236), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48262), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48288), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48314), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099a_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48340), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48366), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48392), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48418), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48444), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48470), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48496), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48522), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48548), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48574), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48600), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48626), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48652), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48678), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48700), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48722), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48744), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48766), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48788), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48810), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48832), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48858), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48884), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48910), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48936), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48962), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(48988), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49014), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49040), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099b_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49066), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49092), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49114), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49136), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49158), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49180), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49206), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49232), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49258), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49284), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49310), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099c_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49336), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49362), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49392), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49422), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49452), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49482), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49512), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49542), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49572), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49602), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49628), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49654), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49680), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49706), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49736), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49766), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49796), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49826), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49856), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099div_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49886), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49916), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49946), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(49976), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50006), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50036), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50066), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50096), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50126), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50156), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50182), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50208), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50234), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50260), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50290), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50320), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50350), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50380), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50410), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099int_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50440), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50470), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50496), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50522), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50548), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50574), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50600), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50626), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50652), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50678), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50700), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50722), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50744), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50766), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50788), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50814), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50840), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50866), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50892), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50918), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099k_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50944), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(50970), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51000), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51030), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51060), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51090), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51120), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51150), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51176), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51202), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51228), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51254), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_25_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51280), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_25_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51310), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_25_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51340), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51370), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51396), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51426), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51456), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_b2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51486), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51518), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51548), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099msc_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51578), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51608), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51638), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51668), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51698), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51728), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51758), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51788), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51818), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51848), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51878), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51908), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51934), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51960), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(51986), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52012), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52038), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_3_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52064), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_3_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52094), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_3_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52124), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_3_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52154), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_3_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52184), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52214), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52244), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52274), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52304), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52334), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52364), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52394), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099nec_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52424), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52454), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52484), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52514), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52544), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52574), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52600), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52626), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52656), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099oid_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52686), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52716), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52742), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52768), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52794), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52820), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52846), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52876), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52906), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52936), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52966), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(52996), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53026), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53056), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099ptr_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53086), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099q_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53116), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099q_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53138), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099q_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53160), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099q_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53186), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099q_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53212), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53238), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53264), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53290), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53316), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53342), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_1_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53368), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53394), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53420), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53446), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53472), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53498), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_2_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53524), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53550), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53572), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53594), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53616), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53638), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53660), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53682), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53704), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53730), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53756), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53782), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53808), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53834), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53860), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53886), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53912), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53938), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53964), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_c_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(53990), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_d_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54016), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_d_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54042), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_d_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54068), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099r_d_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54094), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54120), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54142), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54164), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54186), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54208), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_b_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54230), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_b_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54256), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_b_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54282), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54308), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_c_20() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54334), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_c_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54360), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099s_c_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54386), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099sa_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54412), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099sa_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54436), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099sa_b_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54460), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099sa_b_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54488), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property f1099sa_c_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54516), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property pdficon_large() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54544), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Icon similar to (Icon).
        '''</summary>
        Friend ReadOnly Property search() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject(AppCore.NativeLoader.ResolveStringById(54574), resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
