' Declares two empty classes whose only content is the ProgId each one exposes to COM.
Option Explicit On

<System.Runtime.InteropServices.ProgId("clsZoneFunctions7400_NET.clsZoneFunctions7400")> Public Class clsZoneFunctions7400

End Class

<System.Runtime.InteropServices.ProgId("clsZoneFunctions8112_NET.clsZoneFunctions8112")> Public Class clsZoneFunctions8112

End Class
