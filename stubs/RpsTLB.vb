' Stand-in for the host's type library (RpsTLB, and NET_RpsTLB as its .NET interop names it): the interfaces and named constants that
' DordeVex's files use. The host hands in the objects that implement them.
Namespace RpsTLB
    ''' <summary>One security entry: the levels needed to view and to edit a setting.</summary>
    Public Interface ISecurity
        Property ViewLevel As Integer
        Property EditLevel As Integer
        ''' <summary>The setting that the entry guards (its key in SecurityLevels).</summary>
        Property PropertyName As String
    End Interface
End Namespace

Namespace NET_RpsTLB
    ''' <summary>The same entry as the .NET interop of the type library names it, so that every
    ''' entry the host hands in is both.</summary>
    Public Interface ISecurity
        Inherits RpsTLB.ISecurity
    End Interface
End Namespace

Namespace NET_RpsTLB
    ''' <summary>The host's named constants. DBERR_NOERROR, OK_CLICKED and CANCEL_CLICKED take the
    ''' values that the forms compare them with (0 for success, status 1 for OK, 2 for Cancel).
    ''' The type library's numbers for the sensor settings are not here: the stand-in numbers them
    ''' 1 to 4, and the host example passes these numbers.</summary>
    Public Module Constants
        Public Const DBERR_NOERROR As Integer = 0
        Public Const OK_CLICKED As Short = 1
        Public Const CANCEL_CLICKED As Short = 2
        Public Const dsSENSITIVITY As Short = 1
        Public Const dsMOTIONSENSITIVITY As Short = 2
        Public Const dsINERTIA As Short = 3
        Public Const cmbMotion As Short = 4
    End Module
End Namespace
