' Stand-in for the host's type library (NET_RpsTLB): the interfaces and named constants that
' DordeVex's files use. The host hands in the objects that implement them.
Namespace NET_RpsTLB
    ''' <summary>One security entry: the levels needed to view and to edit a setting.</summary>
    Public Interface ISecurity
        Property ViewLevel As Integer
        Property EditLevel As Integer
    End Interface
End Namespace
