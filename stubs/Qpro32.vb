' Stand-in for qpro32.dll's BitGet0 and BitPack0 (a Windows DLL that can't be loaded here):
' the same bit work, managed. Bit 0 is the lowest bit of flags.
Public Module qpro32
    ''' <summary>1 when the bit is set in flags, else 0.</summary>
    Public Function BitGet0(ByRef flags As Object, ByVal bit As Integer) As Integer
        Return CInt((CLng(flags) >> bit) And 1L)
    End Function

    ''' <summary>Puts the low numbits of newbits into flags from bit on; returns the new flags.</summary>
    Public Function BitPack0(ByRef flags As Object, ByVal bit As Integer, ByVal numbits As Integer, ByVal newbits As Integer) As Integer
        Dim mask As Long = ((1L << numbits) - 1L) << bit
        flags = CInt((CLng(flags) And Not mask) Or ((CLng(newbits) << bit) And mask))
        Return CInt(flags)
    End Function
End Module
