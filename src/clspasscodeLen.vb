' COM-callable wrapper that opens frmVerifyPasscodes with the passcode values, the user count plus
' two, and optional SIA, comm and security settings, and returns its result or the error number.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports RPSU

<ProgId("clspasscodeLen_NET.clspasscodeLen")> _
Public Class clspasscodeLen

    Public Function Display(ByRef vresult As Object, ByRef vpresent As Object, _
        ByRef bChangedStatus As Short, ByRef vPasscodeLength As Short, ByRef iTotalNoOfUsers As Short, _
        Optional ByRef bThroughSIA As Short = 0, _
        Optional ByRef bThroughComm As Short = 0, _
        Optional ByRef SecurityLevels As Object = Nothing) As Integer
        On Error GoTo L1

        Dim Dialog As frmVerifyPasscodes
        Dialog = New frmVerifyPasscodes
        ' A Short plus an Integer literal gives an Integer, so Option Strict needs CShort here: 10
        ' users pass 12, and 32766 overflows, which returns the error number.
        Display = Dialog.Display(vresult, vpresent, bChangedStatus, vPasscodeLength, CShort(iTotalNoOfUsers + 2), bThroughSIA, bThroughComm, SecurityLevels)

L0:
        On Error Resume Next
        Dialog = Nothing
        Exit Function
L1:
        Display = Err.Number
        Resume L0
        Resume 'started after code restore
    End Function
End Class
