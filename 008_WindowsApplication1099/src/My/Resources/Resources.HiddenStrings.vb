' Stand-in for the string-hiding helpers of the 1099 part's own My namespace, which are not in the repo:
' My.Resources.Resources.<name> (String<key>, ARIALUNI, TEXTBOX...), My.Resources.MS_SysLanguage.IEE_Code_13(key)
' and My.Resources.Font_Strings.f_Font, and the bare MSG(key) of the print routines. Each returns its key as text ("18632" for String18632, "107044" for
' IEE_Code_13(107044), the name itself for the others) and decodes nothing.
Namespace My.Resources

    Partial Module Resources
        ''' <summary>
        ''' Every property in this module has a getter only and no backing field, so each read
        ''' returns the same literal and nothing can assign a different text at run time.
        ''' </summary>
        Friend ReadOnly Property ARIALUNI() As String
            Get
                ' The result is the property's name verbatim, so any caller using it as a lookup
                ' key, label or font family name receives exactly "ARIALUNI" and nothing else.
                Return "ARIALUNI"
            End Get
        End Property
        ''' <summary>
        ''' Members of a Visual Basic module can be reached without the module name, so callers may
        ''' write My.Resources.BUTTON as well as My.Resources.Resources.BUTTON, unless another
        ''' member of My.Resources has the same name.
        ''' </summary>
        Friend ReadOnly Property BUTTON() As String
            Get
                Return "BUTTON"
            End Get
        End Property
        ''' <summary>
        ''' Because Module Resources is declared Partial, other declarations in this namespace can
        ''' add members to it; a second CHECKBOX property in any of them would be a duplicate-member
        ''' compile error.
        ''' </summary>
        Friend ReadOnly Property CHECKBOX() As String
            Get
                Return "CHECKBOX"
            End Get
        End Property
        ''' <summary>
        ''' Underscores and capitals are kept as written, so the result is "DIALOG_FORM" with no
        ''' conversion of case or separators.
        ''' </summary>
        Friend ReadOnly Property DIALOG_FORM() As String
            Get
                Return "DIALOG_FORM"
            End Get
        End Property
        ''' <summary>
        ''' The mixed-case text "DefaultFontName" is returned whatever fonts the machine has; code
        ''' that builds a Font from it receives that exact word.
        ''' </summary>
        Friend ReadOnly Property DefaultFontName() As String
            Get
                Return "DefaultFontName"
            End Get
        End Property
        Friend ReadOnly Property LABEL() As String
            Get
                Return "LABEL"
            End Get
        End Property
        ''' <summary>
        ''' The getter returns a compile-time string literal, so reads have no side effects and do
        ''' not allocate a new string on each call.
        ''' </summary>
        Friend ReadOnly Property SECTION_HEADER() As String
            Get
                Return "SECTION_HEADER"
            End Get
        End Property
        Friend ReadOnly Property TEXTBOX() As String
            Get
                Return "TEXTBOX"
            End Get
        End Property
        ''' <summary>
        ''' From here each StringNNNNN property returns only its digits without the "String" prefix,
        ''' so CInt(String18158) yields the number 18158.
        ''' </summary>
        Friend ReadOnly Property String18158() As String
            Get
                Return "18158"
            End Get
        End Property
        ''' <summary>
        ''' The keys rise but are not contiguous, so a key between two listed ones, such as
        ''' String18203, has no property and fails at compile time rather than at run time.
        ''' </summary>
        Friend ReadOnly Property String18202() As String
            Get
                Return "18202"
            End Get
        End Property
        Friend ReadOnly Property String18412() As String
            Get
                Return "18412"
            End Get
        End Property
        Friend ReadOnly Property String18426() As String
            Get
                Return "18426"
            End Get
        End Property
        Friend ReadOnly Property String18448() As String
            Get
                Return "18448"
            End Get
        End Property
        Friend ReadOnly Property String18452() As String
            Get
                Return "18452"
            End Get
        End Property
        Friend ReadOnly Property String18460() As String
            Get
                Return "18460"
            End Get
        End Property
        Friend ReadOnly Property String18466() As String
            Get
                Return "18466"
            End Get
        End Property
        Friend ReadOnly Property String18468() As String
            Get
                Return "18468"
            End Get
        End Property
        Friend ReadOnly Property String18470() As String
            Get
                Return "18470"
            End Get
        End Property
        Friend ReadOnly Property String18474() As String
            Get
                Return "18474"
            End Get
        End Property
        Friend ReadOnly Property String18480() As String
            Get
                Return "18480"
            End Get
        End Property
        Friend ReadOnly Property String18482() As String
            Get
                Return "18482"
            End Get
        End Property
        Friend ReadOnly Property String18496() As String
            Get
                Return "18496"
            End Get
        End Property
        Friend ReadOnly Property String18500() As String
            Get
                Return "18500"
            End Get
        End Property
        Friend ReadOnly Property String18502() As String
            Get
                Return "18502"
            End Get
        End Property
        Friend ReadOnly Property String18508() As String
            Get
                Return "18508"
            End Get
        End Property
        Friend ReadOnly Property String18522() As String
            Get
                Return "18522"
            End Get
        End Property
        Friend ReadOnly Property String18532() As String
            Get
                Return "18532"
            End Get
        End Property
        Friend ReadOnly Property String18540() As String
            Get
                Return "18540"
            End Get
        End Property
        Friend ReadOnly Property String18544() As String
            Get
                Return "18544"
            End Get
        End Property
        Friend ReadOnly Property String18546() As String
            Get
                Return "18546"
            End Get
        End Property
        ''' <summary>
        ''' No getter takes arguments or touches shared state, so the order in which callers read
        ''' these properties never changes the results.
        ''' </summary>
        Friend ReadOnly Property String18558() As String
            Get
                Return "18558"
            End Get
        End Property
        Friend ReadOnly Property String18566() As String
            Get
                Return "18566"
            End Get
        End Property
        Friend ReadOnly Property String18572() As String
            Get
                Return "18572"
            End Get
        End Property
        Friend ReadOnly Property String18578() As String
            Get
                Return "18578"
            End Get
        End Property
        Friend ReadOnly Property String18580() As String
            Get
                Return "18580"
            End Get
        End Property
        Friend ReadOnly Property String18584() As String
            Get
                Return "18584"
            End Get
        End Property
        Friend ReadOnly Property String18588() As String
            Get
                Return "18588"
            End Get
        End Property
        Friend ReadOnly Property String18590() As String
            Get
                Return "18590"
            End Get
        End Property
        Friend ReadOnly Property String18594() As String
            Get
                Return "18594"
            End Get
        End Property
        Friend ReadOnly Property String18602() As String
            Get
                Return "18602"
            End Get
        End Property
        Friend ReadOnly Property String18604() As String
            Get
                Return "18604"
            End Get
        End Property
        Friend ReadOnly Property String18608() As String
            Get
                Return "18608"
            End Get
        End Property
        Friend ReadOnly Property String18610() As String
            Get
                Return "18610"
            End Get
        End Property
        Friend ReadOnly Property String18612() As String
            Get
                Return "18612"
            End Get
        End Property
        Friend ReadOnly Property String18616() As String
            Get
                Return "18616"
            End Get
        End Property
        Friend ReadOnly Property String18618() As String
            Get
                Return "18618"
            End Get
        End Property
        Friend ReadOnly Property String18620() As String
            Get
                Return "18620"
            End Get
        End Property
        Friend ReadOnly Property String18622() As String
            Get
                Return "18622"
            End Get
        End Property
        Friend ReadOnly Property String18624() As String
            Get
                Return "18624"
            End Get
        End Property
        Friend ReadOnly Property String18626() As String
            Get
                Return "18626"
            End Get
        End Property
        Friend ReadOnly Property String18627() As String
            Get
                Return "18627"
            End Get
        End Property
        Friend ReadOnly Property String18628() As String
            Get
                Return "18628"
            End Get
        End Property
        ''' <summary>
        ''' A caller that concatenates results, as in String18632 &amp; String18634, gets the digits
        ''' run together as "1863218634" with no separator between them.
        ''' </summary>
        Friend ReadOnly Property String18632() As String
            Get
                Return "18632"
            End Get
        End Property
        Friend ReadOnly Property String18634() As String
            Get
                Return "18634"
            End Get
        End Property
        Friend ReadOnly Property String18636() As String
            Get
                Return "18636"
            End Get
        End Property
        Friend ReadOnly Property String18638() As String
            Get
                Return "18638"
            End Get
        End Property
        Friend ReadOnly Property String18640() As String
            Get
                Return "18640"
            End Get
        End Property
        Friend ReadOnly Property String18642() As String
            Get
                Return "18642"
            End Get
        End Property
        Friend ReadOnly Property String18648() As String
            Get
                Return "18648"
            End Get
        End Property
        Friend ReadOnly Property String18650() As String
            Get
                Return "18650"
            End Get
        End Property
        Friend ReadOnly Property String18652() As String
            Get
                Return "18652"
            End Get
        End Property
        Friend ReadOnly Property String18660() As String
            Get
                Return "18660"
            End Get
        End Property
        Friend ReadOnly Property String18666() As String
            Get
                Return "18666"
            End Get
        End Property
        Friend ReadOnly Property String18670() As String
            Get
                Return "18670"
            End Get
        End Property
        Friend ReadOnly Property String18672() As String
            Get
                Return "18672"
            End Get
        End Property
        Friend ReadOnly Property String18674() As String
            Get
                Return "18674"
            End Get
        End Property
        Friend ReadOnly Property String18684() As String
            Get
                Return "18684"
            End Get
        End Property
        Friend ReadOnly Property String18685() As String
            Get
                Return "18685"
            End Get
        End Property
        Friend ReadOnly Property String18694() As String
            Get
                Return "18694"
            End Get
        End Property
        Friend ReadOnly Property String18724() As String
            Get
                Return "18724"
            End Get
        End Property
        Friend ReadOnly Property String18728() As String
            Get
                Return "18728"
            End Get
        End Property
        ''' <summary>
        ''' String18738 is the highest key declared here; any larger key has no property.
        ''' </summary>
        Friend ReadOnly Property String18738() As String
            Get
                Return "18738"
            End Get
        End Property
    End Module

    ''' <summary>
    ''' NotInheritable blocks subclassing; the class still has the default public constructor, but
    ''' its only member is Shared, so no instance is needed to call it.
    ''' </summary>
    Friend NotInheritable Class MS_SysLanguage
        ''' <summary>
        ''' Any Integer key is accepted, including zero and negatives; there is no range check, no
        ''' lookup and therefore no failure path.
        ''' </summary>
        Friend Shared Function IEE_Code_13(ByVal key As Integer) As String
            ' Integer.ToString with no format uses the general format, so no group separators
            ' appear: 107044 gives "107044", 0 gives "0", and -5 gives the current culture's
            ' negative sign followed by "5".
            Return key.ToString
        End Function
    End Class

    ''' <summary>
    ''' Like MS_SysLanguage, this class has only a Shared member, so callers write
    ''' Font_Strings.f_Font without creating an object.
    ''' </summary>
    Friend NotInheritable Class Font_Strings
        Friend Shared ReadOnly Property f_Font() As String
            Get
                ' The lowercase "f_" and the underscore are kept exactly as in the property name.
                Return "f_Font"
            End Get
        End Property
    End Class

End Namespace

''' <summary>
''' Declared outside Namespace My.Resources, so MSG sits in the project's root namespace and, as a
''' module member, can be called by its bare name from any code in the project.
''' </summary>
Module HiddenStrings1099
    ''' <summary>
    ''' MSG formats its key the same way as MS_SysLanguage.IEE_Code_13, so MSG(k) and IEE_Code_13(k)
    ''' return equal strings for every Integer k.
    ''' </summary>
    Friend Function MSG(ByVal key As Integer) As String
        ' MSG(18158) therefore equals My.Resources.String18158, the two routes giving the same
        ' digits, and an unknown key cannot fail because nothing is looked up.
        Return key.ToString
    End Function
End Module
