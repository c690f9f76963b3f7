Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Partial Public Module Resources
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_EFTPS_Name_9_4() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(358804), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_1() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(358842), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_10() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(358904), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_11() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(358968), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_12() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359032), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_13() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359096), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_14() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359160), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_15() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359224), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_16() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359288), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_17() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359352), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_18() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359416), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_19() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359480), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_2() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359544), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_20() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359606), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_21() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359670), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_22() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359734), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_23() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359798), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_24() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359862), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_25() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359926), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_26() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(359990), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_27() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360054), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_28() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360118), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_29() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360182), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_3() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360246), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_30() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360308), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_31() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360372), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_32() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360436), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_33() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360500), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_34() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360564), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_35() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360628), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_36() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360692), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_37() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360756), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_38() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360820), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_39() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360884), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_4() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(360948), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_40() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361010), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_41() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361074), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_42() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361138), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_43() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361202), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_44() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361266), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_45() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361330), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_46() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361394), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_47() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361458), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_48() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361522), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_49() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361586), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_5() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361650), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_50() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361712), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_51() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361776), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_52() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361840), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_53() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361904), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_54() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(361968), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_55() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362032), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_56() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362096), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_57() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362160), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_58() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362224), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_59() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362288), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_6() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362352), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_60() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362414), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_61() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362478), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_62() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362542), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_63() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362606), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_64() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362670), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_65() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362734), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_66() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362798), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_67() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362862), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_68() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362926), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_69() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(362990), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_7() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(363054), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_8() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(363116), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property PR_StateRatesAndLimits_Name_9() As String
            Get
                Return ResourceManager.GetString(EncodedText.TextStore.Decode(363178), resourceCulture)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property Records() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363240), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property Red_X() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363258), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_Add_TX17_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363272), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363304), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_22() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363328), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_23() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363352), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363376), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_25() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363400), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_TX17_26() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363424), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Public ReadOnly Property RI_W3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(EncodedText.TextStore.Decode(363448), resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
