' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library, not on
' this machine): the members that DordeVex's files call, doing the real conversions.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        Private ReadOnly TwipsPerInch As Double = 1440

        Private Function Dpi(ByVal horizontal As Boolean) As Double
            Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                Return If(horizontal, g.DpiX, g.DpiY)
            End Using
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X * Dpi(True) / TwipsPerInch
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y * Dpi(False) / TwipsPerInch
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerInch / Dpi(True)
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerInch / Dpi(False)
        End Function

        ''' <summary>A shallow copy of an array, as VB6 assigned arrays by value.</summary>
        Public Function CopyArray(ByVal Source As Object) As Object
            If Source Is Nothing Then Return Nothing
            Return CType(Source, Array).Clone()
        End Function

        Private ReadOnly ItemData As New Global.System.Runtime.CompilerServices.ConditionalWeakTable(Of ListControl, Dictionary(Of Integer, Integer))

        ''' <summary>Keeps a number with a list's item (by its index), as VB6's ItemData did.</summary>
        Public Sub SetItemData(ByVal lst As ListControl, ByVal Index As Integer, ByVal Data As Integer)
            ItemData.GetOrCreateValue(lst)(Index) = Data
        End Sub

        ''' <summary>The number kept with a list's item; 0 when none was kept.</summary>
        Public Function GetItemData(ByVal lst As ListControl, ByVal Index As Integer) As Integer
            Dim data As Integer
            ItemData.GetOrCreateValue(lst).TryGetValue(Index, data)
            Return data
        End Function

        ''' <summary>VB6's Format: Visual Basic's own, which takes the same styles, except that VB6
        ''' read text that holds a number as that number (Format(" 12", "00") is "12").</summary>
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If TypeOf Expression Is String AndAlso IsNumeric(Expression) Then Expression = CDbl(Expression)
            ' Text that holds a time is read as one, and VB6's time styles are kept: "hh" is the
            ' hour of 24 and "nn" the minutes.
            If TypeOf Expression Is String AndAlso IsDate(Expression) Then
                Expression = CDate(Expression)
                Style = Style.Replace("hh", "HH").Replace("nn", "mm")
            End If
            Return Global.Microsoft.VisualBasic.Strings.Format(Expression, Style)
        End Function

        ''' <summary>The text of a list's item, as the list shows it.</summary>
        Public Function GetItemString(ByVal lst As ListControl, ByVal Index As Integer) As String
            Return lst.GetItemText(CallByName(lst, "Items", CallType.Get)(Index))
        End Function

        ''' <summary>The running program's file name without its extension (VB6 App.EXEName).</summary>
        Public Function GetEXEName() As String
            Dim entry = Global.System.Reflection.Assembly.GetEntryAssembly()
            If entry Is Nothing Then Return Global.System.Diagnostics.Process.GetCurrentProcess().ProcessName
            Return Global.System.IO.Path.GetFileNameWithoutExtension(entry.Location)
        End Function
    End Module
End Namespace
