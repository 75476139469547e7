' Shows a modal dialog where the user picks a time of day as hours and minutes, and returns it as
' a count of minutes since midnight. Display splits the incoming minutes across two text boxes and
' shows the form. When OK is pressed and both boxes pass the range check, Display reads back the
' total that the OK handler computed. Key filtering on each box, the arrow keys and the scroll bar
' all edit whichever box has focus, wrapping at 24 hours or 60 minutes. Most handlers report
' errors through gErrObj and then exit.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports DSEnum = NET_RpsTLB.DSEnum
Imports DSModule = NET_RpsTLB.DSModule
Imports DSSession = NET_RpsTLB.DSSession
Imports VECommon = NET_RpsTLB.VECommon
Imports TBusMsg = NET_RpsTLB.TBusMsg
Imports VECFG_CC = NET_RpsTLB.VECFG_CC
Imports VECFG_CM = NET_RpsTLB.VECFG_CM
Imports VECFG_CS = NET_RpsTLB.VECFG_CS
Imports VE_PERF_SCHED = NET_RpsTLB.VE_PERF_SCHED
Imports VE_CONNECTION = NET_RpsTLB.VE_PERF_SCHED
Imports VE_DBMGR = NET_RpsTLB.VE_DBMGR
Imports VE_FORMULA = NET_RpsTLB.VE_FORMULA
Imports RTCNVB = NET_RpsTLB.RTCNVB
Imports System.Runtime.InteropServices.Marshal
Imports PCM = NET_RpsTLB.PCM
Imports RTDisplay = NET_RpsTLB.RTDisplay
Imports RTThreshold = NET_RpsTLB.RTThreshold
Imports RTHelp = NET_RpsTLB.RTHelp

Friend Class frmTime
	Inherits System.Windows.Forms.Form
	
	Private Const mcMODULE_NAME As String = "frmTime"
	
	''' <summary>
	''' Text of the hour box when it gained focus, restored by txtHour_Leave if the box is left
	''' holding an out-of-range value.
	''' </summary>
	Private LastGoodHour As String
	''' <summary>
	''' Text of the minute box when it gained focus, restored by txtMinute_Leave the same way.
	''' </summary>
	Private LastGoodMinute As String
	''' <summary>
	''' Result of the dialog: Display resets it to 0, OK sets 1 and Cancel sets 2, so closing the
	''' window any other way leaves 0.
	''' </summary>
	Private m_iStatus As Short
	''' <summary>
	''' Total minutes computed by cmdOK_Click; Display reads it only when m_iStatus is 1.
	''' </summary>
	Private TimeInMinutes As Short

#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmTime
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Lazily creates one shared form and creates a new one if the previous form was disposed;
	''' m_InitializingDefInstance is True only while that constructor runs.
	''' </summary>
	Public Shared Property DefInstance() As frmTime
		Get
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmTime()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmTime)
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region 

    ''' <summary>
    ''' Seeds the boxes from iTime (minutes since midnight), shows the form modally and blocks until
    ''' OK or Cancel hides it. Returns 0 and writes the chosen minutes to res only on OK. Returns 2
    ''' when the user cancels or closes the window, and returns the error number on failure, leaving
    ''' res untouched in both cases.
    ''' </summary>
    Public Function Display(ByRef iTime As Short, ByRef res As Object) As Integer
        Const cCancelled As Integer = 2
        Const cStatusOK As Integer = 1
        Const cSuccess As Integer = 0
        Dim tmpstr As String
        Dim min As Short

        On Error GoTo ErrorHandler
        ' Assumes cancellation until the OK status is seen after the dialog returns.
        Display = cCancelled
        txtHour.Text = "00"
        txtMinute.Text = "00"
        ' Despite the name, min holds whole hours, for example 135 gives 2 here and 15 from the
        ' Mod below.
        min = iTime \ 60
        tmpstr = CStr(min) & ":" & CStr(iTime Mod 60)
        ' Pads both parts to two digits, so "2:15" becomes "02:15" and the Left and Right calls
        ' split it into "02" and "15".
        tmpstr = VB6.Format(tmpstr, "hh:nn")
        txtHour.Text = VB.Left(tmpstr, 2)
        txtMinute.Text = VB.Right(tmpstr, 2)
        ' Cleared before showing so a status left over from an earlier use of the shared form
        ' cannot be mistaken for OK.
        m_iStatus = 0
        ' Hiding a modal form ends ShowDialog, which is how the OK and Cancel handlers return
        ' control here.
        ShowDialog()
        If m_iStatus = cStatusOK Then
            res = TimeInMinutes
            Display = cSuccess
        End If
ExitHandler:
        On Error Resume Next
        Exit Function
ErrorHandler:
        ' The same error block appears in each handler below: it records the error with this
        ' module and routine name, shows it, logs it, clears it and leaves through ExitHandler.
        Display = Err.Number
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "Display", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Function
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		m_iStatus = 2
		
        Hide()
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error GoTo ErrorHandler

        ' Computed before validation but only used when the check below passes, for example hours
        ' "07" and minutes "30" give 450.
        TimeInMinutes = Val(txtHour.Text) * 60 + Val(txtMinute.Text)

        ' Val returns a Double, so Mod 1 = 0 rejects fractional text. Out-of-range or fractional
        ' input only beeps and keeps the dialog open.
        If Val(txtHour.Text) Mod 1 = 0 And Val(txtMinute.Text) Mod 1 = 0 And Val(txtHour.Text) >= 0 And Val(txtHour.Text) <= 23 And Val(txtMinute.Text) >= 0 And Val(txtMinute.Text) <= 59 Then

            m_iStatus = 1

            Hide()
        Else
            Beep()
        End If
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "cmdOK_Click", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub

    ''' <summary>
    ''' Down or PageDown steps the focused box down and Up or PageUp steps it up, through the same
    ''' routines the scroll bar uses.
    ''' </summary>
    Private Sub frmTime_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        Const constDown As Integer = Keys.Down
        Const constPageDown As Integer = Keys.PageDown
        Const constUp As Integer = Keys.Up
        Const constPageUp As Integer = Keys.PageUp

        On Error GoTo ErrorHandler
        Select Case KeyCode
            Case constPageDown, constDown
                UpDown1_DownClick()
                KeyCode = 0
            Case constPageUp, constUp
                UpDown1_UpClick()
                KeyCode = 0
        End Select
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "Form_KeyDown", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub

	Private Sub frmTime_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Captions are loaded first so the localized title and button text are in place before the
		' form appears.
		VBLM_SetProperties()
		On Error Resume Next
		
		'UPGRADE_ISSUE: Screen property Screen.TwipsPerPixelY was not upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="E9B2C20B-9796-4F08-A40D-50D94C781BBF"'
		'UPGRADE_ISSUE: Screen property Screen.TwipsPerPixelX was not upgraded. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="E9B2C20B-9796-4F08-A40D-50D94C781BBF"'
		SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX((Me.Width))) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY((Me.Height))) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub

    Private Sub txtHour_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHour.Enter
        Dim statusText As String

        On Error GoTo ErrorHandler
        'UPGRADE_WARNING: TextBox property txtHour.SelStart has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtHour.SelectionStart = 0
        'UPGRADE_WARNING: TextBox property txtHour.SelLength has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtHour.SelectionLength = Len(txtHour.Text)
        ' Snapshot used by txtHour_Leave to undo an invalid edit.
        LastGoodHour = txtHour.Text
        statusText = GetMultiString(1177)
        ' The status bar hint is fetched by number from the multi-language strings, with its
        ' NUMBER placeholder filled with 1.
        statusText = ReplaceVariable(statusText, "NUMBER", 1)
        StatusBar1.SimpleText = statusText
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtHour_GotFocus", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub

    ''' <summary>
    ''' Lets through only digits and backspace, and only digits that keep the predicted hour at 23
    ''' or below. A rejected key sets KeyAscii to 0, which marks the event handled at EventExitSub.
    ''' The prediction puts the digit first when the caret is at 0 and last otherwise. After "2",
    ''' typing "3" gives 23 and is accepted, while typing "5" gives 25 and beeps.
    ''' </summary>
    Private Sub txtHour_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtHour.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim tempVal As Short

        On Error GoTo ErrorHandler
        ' With a selection present, for example right after focus selected all, the box is emptied
        ' so the new digit starts a fresh value.
        If txtHour.SelectionLength > 0 Then
            txtHour.Text = ""
        End If
        If Chr(KeyAscii) <> vbBack Then
            If (KeyAscii >= Asc("0")) And (KeyAscii <= Asc("9")) Then
                If txtHour.SelectionStart = 0 Then
                    tempVal = Val(Chr(KeyAscii) & txtHour.Text)
                Else
                    tempVal = Val(txtHour.Text & Chr(KeyAscii))
                End If
                If tempVal > 23 Then
                    Beep()
                    KeyAscii = 0
                End If
            Else
                Beep()
                KeyAscii = 0
            End If
        End If
ExitHandler:
        On Error Resume Next
        ' Routed to EventExitSub so the handled flag is applied on both the normal and the error
        ' path.
        GoTo EventExitSub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtHour_KeyPress", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
EventExitSub:
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	''' <summary>
	''' Fills an empty box with 0 and pads to two digits, so "7" becomes "07" and "021" (typed after
	''' "02") becomes "21". Anything outside 0 to 23 reverts to the text saved on entry.
	''' </summary>
	Private Sub txtHour_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtHour.Leave
        On Error GoTo ErrorHandler
        If txtHour.Text = "" Then
            txtHour.Text = CStr(0)
        End If
        txtHour.Text = VB6.Format(txtHour.Text, "00")
        If Val(txtHour.Text) < 0 Or Val(txtHour.Text) > 23 Or Val(txtHour.Text) Mod 1 <> 0 Then
            txtHour.Text = LastGoodHour
        End If
ExitHandler:
        On Error Resume Next
        ' Placed in ExitHandler so the status hint is cleared even when an error occurred.
        StatusBar1.SimpleText = ""
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtHour_LostFocus", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub

	''' <summary>
	''' Mirrors txtHour_Enter for the minute box, with its own status string.
	''' </summary>
	Private Sub txtMinute_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMinute.Enter
        Dim statusText As String

        On Error GoTo ErrorHandler
        'UPGRADE_WARNING: TextBox property txtMinute.SelStart has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtMinute.SelectionStart = 0
        'UPGRADE_WARNING: TextBox property txtMinute.SelLength has a new behavior. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6BA9B8D2-2A32-4B6E-8D36-44949974A5B4"'
        txtMinute.SelectionLength = Len(txtMinute.Text)
        LastGoodMinute = txtMinute.Text
        statusText = GetMultiString(1178)
        statusText = ReplaceVariable(statusText, "NUMBER", 1)
        StatusBar1.SimpleText = statusText
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtMinute_GotFocus", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub

	''' <summary>
	''' Same filter as txtHour_KeyPress with an upper limit of 59, so after "5", typing "9" is
	''' accepted and typing "0" followed by another digit is not.
	''' </summary>
	Private Sub txtMinute_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtMinute.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Dim tempVal As Short

        On Error GoTo ErrorHandler
        If txtMinute.SelectionLength > 0 Then
            txtMinute.Text = ""
        End If
        If Chr(KeyAscii) <> vbBack Then
            If (KeyAscii >= Asc("0")) And (KeyAscii <= Asc("9")) Then
                If txtMinute.SelectionStart = 0 Then
                    tempVal = Val(Chr(KeyAscii) & txtMinute.Text)
                Else
                    tempVal = Val(txtMinute.Text & Chr(KeyAscii))
                End If
                If tempVal > 59 Then
                    Beep()
                    KeyAscii = 0
                End If
            Else
                Beep()
                KeyAscii = 0
            End If
        End If
ExitHandler:
        On Error Resume Next
        GoTo EventExitSub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtMinute_KeyPress", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
EventExitSub:
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

	''' <summary>
	''' Same normalization as txtHour_Leave with a range of 0 to 59.
	''' </summary>
	Private Sub txtMinute_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMinute.Leave
        On Error GoTo ErrorHandler
        If txtMinute.Text = "" Then
            txtMinute.Text = CStr(0)
        End If
        txtMinute.Text = VB6.Format(txtMinute.Text, "00")
        If Val(txtMinute.Text) < 0 Or Val(txtMinute.Text) > 59 Or Val(txtMinute.Text) Mod 1 <> 0 Then
            txtMinute.Text = LastGoodMinute
        End If
ExitHandler:
        On Error Resume Next
        StatusBar1.SimpleText = ""
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "txtMinute_LostFocus", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub
	
	''' <summary>
	''' Adds one to whichever box has focus and wraps, so hour "23" becomes "00" and minute "59"
	''' becomes "00". Beeps when focus is on any other control.
	''' </summary>
	Private Sub UpDown1_UpClick()
		Dim newval As Short

        On Error GoTo ErrorHandler
        Select Case ActiveControl.Name
            Case "txtHour"
                ' Val yields a Double; with Option Strict Off it is narrowed to Short on
                ' assignment.
                newval = (Val(txtHour.Text) + 1) Mod 24
                If newval < 0 Then
                    newval = System.Math.Abs((24 + newval)) Mod 24
                End If
                txtHour.Text = VB6.Format(newval, "00")
            Case "txtMinute"
                newval = (Val(txtMinute.Text) + 1) Mod 60
                If newval < 0 Then
                    newval = System.Math.Abs((60 + newval)) Mod 60
                End If
                txtMinute.Text = VB6.Format(newval, "00")
            Case Else
                Beep()
        End Select
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "UpDown1_UpClick", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub
	
	''' <summary>
	''' Subtracts one with wraparound. For hour "00", (0 - 1) Mod 24 is -1, and the branch below
	''' turns it into Abs(24 - 1) Mod 24 = 23. Minute "00" becomes 59 the same way.
	''' </summary>
	Private Sub UpDown1_DownClick()
		Dim newval As Short

        On Error GoTo ErrorHandler
        Select Case ActiveControl.Name
            Case "txtHour"
                newval = (Val(txtHour.Text) - 1) Mod 24
                If newval < 0 Then
                    newval = System.Math.Abs((24 + newval)) Mod 24
                End If
                txtHour.Text = VB6.Format(newval, "00")
            Case "txtMinute"
                newval = (Val(txtMinute.Text) - 1) Mod 60
                If newval < 0 Then
                    newval = System.Math.Abs((60 + newval)) Mod 60
                End If
                txtMinute.Text = VB6.Format(newval, "00")
            Case Else
                Beep()
        End Select
ExitHandler:
        On Error Resume Next
        Exit Sub
ErrorHandler:
        With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "UpDown1_DownClick", , , , , gWarningLevel)
            .AddlText = ""
            .MsgBox_Renamed()
            .LogError()
            .Clear()
        End With
        Resume ExitHandler
        Resume
    End Sub
	
	''' <summary>
	''' Errors are ignored so a failed string lookup leaves the designer text in place.
	''' </summary>
	Private Sub VBLM_SetProperties()
		On Error Resume Next
        Text = GetMultiString(1175)
        cmdCancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
		On Error GoTo 0
	End Sub

	''' <summary>
	''' The top arrow of a vertical scroll bar sends SmallDecrement, which is mapped to increasing
	''' the value. The bottom arrow sends SmallIncrement, which decreases it. Dragging and paging
	''' are ignored.
	''' </summary>
	Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
		If e.Type = System.Windows.Forms.ScrollEventType.SmallDecrement Then
			UpDown1_UpClick()
		ElseIf e.Type = System.Windows.Forms.ScrollEventType.SmallIncrement Then
			UpDown1_DownClick()
		Else
			' ignore other events
		End If
	End Sub
End Class
