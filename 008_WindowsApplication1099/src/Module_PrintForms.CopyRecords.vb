' Defines small holder classes, each with one public field: a Long in the outer classes and a
' String in the nested ones. Every class shown has a parameterless constructor, and most also have
' a copy constructor that copies the field from another instance when that instance is not
' Nothing. The types share no state and do not call one another, so the order of construction does
' not matter. A copy is fully independent of its source after construction: the Long is copied by
' value, and the String reference points to an immutable .NET string.
Imports C1.Win.C1FlexGrid
Imports System.Math

Partial Module Module_PrintForms

    Partial Class j
        Partial Class k
            ''' <summary>
            ''' fs starts as Nothing, not as an empty string, until a caller assigns it or the copy
            ''' constructor below sets it.
            ''' </summary>
            Public fs As String

            ''' <summary>
            ''' Lets callers build a blank k and fill fs afterwards.
            ''' </summary>
            Public Sub New()
            End Sub

            Public Sub New(other As k)
                ' If other is Nothing, fs stays Nothing, so a null source gives a blank record
                ' instead of a NullReferenceException.
                If other IsNot Nothing Then fs = other.fs
            End Sub
        End Class

    End Class
    Class l
        ''' <summary>
        ''' ft is a 64-bit Long that defaults to 0, so a new l looks the same as one copied from a
        ''' record whose ft was 0.
        ''' </summary>
        Public ft As Long

        Public Sub New()
        End Sub

        Public Sub New(other As l)
            ' For example, copying an l whose ft is 42 gives a new l with ft 42; setting other.ft
            ' to 7 afterwards leaves the copy at 42.
            If other IsNot Nothing Then ft = other.ft
        End Sub

        ''' <summary>
        ''' m is nested only for naming, so creating an m needs no l instance and shares nothing
        ''' with one.
        ''' </summary>
        Class m
            Public fu As String

            Public Sub New()
            End Sub

            Public Sub New(other As m)
                ' Both objects now hold the same String reference, but because strings are
                ' immutable, assigning a new value to fu on either object never changes the other.
                If other IsNot Nothing Then fu = other.fu
            End Sub
        End Class
    End Class
    Class n
        Public fv As Long

        Public Sub New()
        End Sub

        Public Sub New(other As n)
            ' As in l, passing Nothing leaves fv at its default of 0.
            If other IsNot Nothing Then fv = other.fv
        End Sub

        Class p
            Public fw As String

            Public Sub New()
            End Sub

            Public Sub New(other As p)
                ' When other is Nothing, fw stays Nothing, so later code that reads fw must allow
                ' for a null string.
                If other IsNot Nothing Then fw = other.fw
            End Sub
        End Class
    End Class
    Class q
        Public fx As Long

        Public Sub New()
        End Sub

        Public Sub New(other As q)
            If other IsNot Nothing Then fx = other.fx
        End Sub

        Class r
            Public fy As String

            Public Sub New()
            End Sub

            Public Sub New(other As r)
                If other IsNot Nothing Then fy = other.fy
            End Sub
        End Class
    End Class
    Class s
        Public fz As Long

        Public Sub New()
        End Sub

        Public Sub New(other As s)
            ' Only fz is copied, so a copied s holds exactly the source's value at the moment of
            ' construction.
            If other IsNot Nothing Then fz = other.fz
        End Sub

        Class t
            Public ga As String

            Public Sub New()
            End Sub

            Public Sub New(other As t)
                If other IsNot Nothing Then ga = other.ga
            End Sub
        End Class
    End Class

    Class u
        Public gb As Long

        Public Sub New()
        End Sub

        Public Sub New(other As u)
            ' Passing Nothing leaves gb at 0; passing an instance with gb = 5 gives a copy with gb
            ' = 5.
            If other IsNot Nothing Then gb = other.gb
        End Sub

        Class w
            Public gc As String

            Public Sub New()
            End Sub

            Public Sub New(other As w)
                If other IsNot Nothing Then gc = other.gc
            End Sub
        End Class
    End Class

    Class z
        Public gd As Long

        Public Sub New()
        End Sub

        Public Sub New(other As z)
            If other IsNot Nothing Then gd = other.gd
        End Sub

        Class aa
            Public ge As String

            Public Sub New()
            End Sub

            Public Sub New(other As aa)
                If other IsNot Nothing Then ge = other.ge
            End Sub
        End Class
    End Class
    Class ab
        Public gf As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ab)
            ' Copies gf only when other exists, the same null guard used by every copy constructor
            ' in this module.
            If other IsNot Nothing Then gf = other.gf
        End Sub

        Class ac
            Public gg As String

            Public Sub New()
            End Sub

            Public Sub New(other As ac)
                If other IsNot Nothing Then gg = other.gg
            End Sub
        End Class
    End Class
    Class ad
        Public gh As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ad)
            If other IsNot Nothing Then gh = other.gh
        End Sub

        Class ae
            Public gi As String

            Public Sub New()
            End Sub

            Public Sub New(other As ae)
                If other IsNot Nothing Then gi = other.gi
            End Sub
        End Class
    End Class
    Class af
        Public gj As Long

        Public Sub New()
        End Sub

        Public Sub New(other As af)
            If other IsNot Nothing Then gj = other.gj
        End Sub

        Class ag
            Public gk As String

            Public Sub New()
            End Sub

            Public Sub New(other As ag)
                If other IsNot Nothing Then gk = other.gk
            End Sub
        End Class
    End Class

    Class ah
        Public gm As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ah)
            ' gm is copied by value, so later changes to the source's gm do not reach this copy.
            If other IsNot Nothing Then gm = other.gm
        End Sub

        Class ai
            Public gn As String

            Public Sub New()
            End Sub

            Public Sub New(other As ai)
                If other IsNot Nothing Then gn = other.gn
            End Sub
        End Class
    End Class
    Class aj
        Public go As Long

        Public Sub New()
        End Sub

        Public Sub New(other As aj)
            If other IsNot Nothing Then go = other.go
        End Sub

        Class ak
            Public gp As String

            Public Sub New()
            End Sub

            Public Sub New(other As ak)
                If other IsNot Nothing Then gp = other.gp
            End Sub
        End Class
    End Class
    Class al
        Public gq As Long

        Public Sub New()
        End Sub

        Public Sub New(other As al)
            If other IsNot Nothing Then gq = other.gq
        End Sub

        Class am
            Public gr As String

            Public Sub New()
            End Sub

            Public Sub New(other As am)
                If other IsNot Nothing Then gr = other.gr
            End Sub
        End Class
    End Class
    Class an
        Public gs As Long

        Public Sub New()
        End Sub

        Public Sub New(other As an)
            ' When other is Nothing, gs keeps its default of 0.
            If other IsNot Nothing Then gs = other.gs
        End Sub

        Class ao
            Public gt As String

            Public Sub New()
            End Sub

            Public Sub New(other As ao)
                If other IsNot Nothing Then gt = other.gt
            End Sub
        End Class
    End Class

    Class ap
        Public gu As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ap)
            If other IsNot Nothing Then gu = other.gu
        End Sub

        Class aq
            Public gv As String

            Public Sub New()
            End Sub

            Public Sub New(other As aq)
                If other IsNot Nothing Then gv = other.gv
            End Sub
        End Class
    End Class
    Class ar
        Public gw As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ar)
            ' gw is copied by value when other is not Nothing.
            If other IsNot Nothing Then gw = other.gw
        End Sub

        Class at
            Public gx As String

            Public Sub New()
            End Sub

            Public Sub New(other As at)
                If other IsNot Nothing Then gx = other.gx
            End Sub
        End Class
    End Class
    Class au
        Public gy As Long

        Public Sub New()
        End Sub

        Public Sub New(other As au)
            If other IsNot Nothing Then gy = other.gy
        End Sub

        Class av
            Public gz As String

            Public Sub New()
            End Sub

            Public Sub New(other As av)
                If other IsNot Nothing Then gz = other.gz
            End Sub
        End Class
    End Class
    Class aw
        Public ha As Long

        Public Sub New()
        End Sub

        Public Sub New(other As aw)
            ' Passing Nothing leaves ha at 0; passing an instance copies its ha.
            If other IsNot Nothing Then ha = other.ha
        End Sub

        Class ax
            Public hb As String

            Public Sub New()
            End Sub

            Public Sub New(other As ax)
                If other IsNot Nothing Then hb = other.hb
            End Sub
        End Class
    End Class

    Class ay
        Public hc As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ay)
            ' hc is copied by value when other is not Nothing, so the copy and the source stay
            ' separate.
            If other IsNot Nothing Then hc = other.hc
        End Sub

        Class az
            Public hd As String

            Public Sub New()
            End Sub

            Public Sub New(other As az)
                If other IsNot Nothing Then hd = other.hd
            End Sub
        End Class
    End Class
    Partial Class ba
        ''' <summary>
        ''' he follows the same Long pattern as the classes above and defaults to 0.
        ''' </summary>
        Public he As Long

        Public Sub New()
        End Sub

        Public Sub New(other As ba)
            ' Copies he only when other exists; passing Nothing gives a ba with he = 0.
            If other IsNot Nothing Then he = other.he
        End Sub

        Partial Class bb
            ''' <summary>
            ''' hf starts as Nothing and is a public field, so callers set it directly after
            ''' construction.
            ''' </summary>
            Public hf As String

            ''' <summary>
            ''' With only this constructor declared, a copy of a bb is made by creating a new bb and
            ''' assigning hf by hand.
            ''' </summary>
            Public Sub New()
            End Sub
        End Class
    End Class
End Module
