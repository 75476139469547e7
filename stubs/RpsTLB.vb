' Stand-in for the host's type library (NET_RpsTLB): the interfaces and named constants that
' DordeVex's files use. The host hands in the objects that implement them.
Namespace NET_RpsTLB
    ''' <summary>One security entry: the levels needed to view and to edit a setting.</summary>
    Public Interface ISecurity
        Property ViewLevel As Integer
        Property EditLevel As Integer
        ''' <summary>The setting that the entry guards (its key in SecurityLevels).</summary>
        Property PropertyName As String
    End Interface
End Namespace

Namespace NET_RpsTLB
    ''' <summary>The host's database result codes.</summary>
    Public Module DbErrors
        Public Const DBERR_NOERROR As Integer = 0
    End Module
End Namespace
