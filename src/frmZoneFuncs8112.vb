Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
''' <summary>
''' Modal dialog that edits a four-digit zone function code. Each digit is chosen from an
''' eight-entry list, and the digit value is always the list index plus one.
''' </summary>
Friend Class frmZoneFuncs8112
	Inherits System.Windows.Forms.Form
	
	Private Shared m_vb6FormDefInstance As frmZoneFuncs8112
	Private Shared m_InitializingDefInstance As Boolean
	
	'##ModelId=37FA555A0167
	Private m_iStatus As Short
	
	Public Sub New()
		MyBase.New()
		' The first instance becomes the shared default in two cases: when DefInstance is building
		' it, or when this form type declares the entry point.
		If m_vb6FormDefInstance Is Nothing Then
			If m_InitializingDefInstance Then
				m_vb6FormDefInstance = Me
			Else
				' An assembly without an entry point throws here. The error is swallowed, and no
				' default instance is set.
				Try
					'For the start-up form, the first instance created is the default instance.
					If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
						m_vb6FormDefInstance = Me
					End If
				Catch
				End Try
			End If
		End If
		InitializeComponent()
		' This runs on every construction, after the controls exist. Errors in it are ignored.
		Form_Initialize_Renamed()
	End Sub
	
	Public Shared Property DefInstance() As frmZoneFuncs8112
		Get
			' A new default instance is created lazily, and again whenever the previous one has
			' been disposed.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmZoneFuncs8112()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmZoneFuncs8112)
			m_vb6FormDefInstance = Value
		End Set
	End Property
	
    '##ModelId=37FA555A0177
    Public Function Display(ByRef sZone As Object, ByRef sCode As Object) As Integer
        'Displays the form and returns an OK or Cancel response
        On Error Resume Next
        VBLM_SetProperties()
        ' String 1750 holds a ZONE placeholder that is replaced with sZone.
        Dim tmpString As String = modGeneral.GetMultiString(1750)
        tmpString = modGeneral.ReplaceVariable(tmpString, "ZONE", CStr(sZone))
        lblZoneText.Text = tmpString

        'Load the digits
        InitDigits()

        'Initialize Digit 0
        cmbDigit(0).SelectedIndex = CInt(Val(VB.Mid(sCode, 1, 1))) - 1
        'Initialize Digit 1
        cmbDigit(1).SelectedIndex = CInt(Val(VB.Mid(sCode, 2, 1))) - 1
        'Initialize Digit 2
        cmbDigit(2).SelectedIndex = CInt(Val(VB.Mid(sCode, 3, 1))) - 1
        'Initialize Digit 3
        cmbDigit(3).SelectedIndex = CInt(Val(VB.Mid(sCode, 4, 1))) - 1

        ' Both buttons Hide rather than Close, which ends ShowDialog without disposing the form.
        ' Escape maps to cmdCancel through CancelButton, and there is no control box.
        Me.ShowDialog()

        ' Status 1 is set only by cmdOK after validation passes. sCode is overwritten only in that
        ' case, and Display returns 0 for OK and 1 otherwise.
        If m_iStatus = 1 Then
            sCode = lblZoneCode.Text
            Display = 0
        Else
            Display = 1
        End If

        'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        modDbObj.gDbObj = Nothing
        'UPGRADE_NOTE: Object gErrObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        modGeneral.gErrObj = Nothing
        'UPGRADE_NOTE: Object gString may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        modGeneral.gString = Nothing


    End Function

    '
    '##ModelId=37FA555A0186
    Private Sub InitDigits()
        '
        'This routine finds the digits required for this
        'situation and populates the numeric combos with
        'the appropriate data.
        '********************************************************
        On Error Resume Next

        'Initialize Digit 0
        With cmbDigit(0)
            ' The "1. " to "8. " prefixes must stay in step with list order, because the code
            ' digit is taken from the selected position and not from the text.
            .Items.Add(("1. " & modGeneral.GetMultiString(1751))) '"GPO-Any period"
            .Items.Add(("2. " & modGeneral.GetMultiString(1752))) '"Curr Hour, P1-5, P7-8"
            .Items.Add(("3. " & modGeneral.GetMultiString(1753))) '"Ex Loader,Curr Hr, P1-5, P7-8"
            .Items.Add(("4. " & modGeneral.GetMultiString(1754))) '"Targ Hr, P1-5, P7-8"
            .Items.Add(("5. " & modGeneral.GetMultiString(1755))) '"Targ Hr Prev Period"
            .Items.Add(("6. " & modGeneral.GetMultiString(1756))) '"Manual Zone Fn,"
            .Items.Add(("7. " & modGeneral.GetMultiString(1757))) '"Two Hour Ex Ld,Curr Hr,P1-5,P7-8"
            .Items.Add(("8. " & modGeneral.GetMultiString(1758))) '"Two Hr Ex Ld, Targ Hr, P1-5,P7-8"
        End With

        With cmbDigit(1)
            .Items.Add(("1. " & modGeneral.GetMultiString(1759))) '"GPO - NORMAL"
            .Items.Add(("2. " & modGeneral.GetMultiString(1760))) '"No Normal"
            .Items.Add(("3. " & modGeneral.GetMultiString(1761))) '"GPO - Run to Restore Only"
            .Items.Add(("4. " & modGeneral.GetMultiString(1762))) '"No Run to Restore"
            .Items.Add(("5. " & modGeneral.GetMultiString(1763))) '"Non-Dominant Only"
            .Items.Add(("6. " & modGeneral.GetMultiString(1764))) '"Non-Dominant + Dominant"
            .Items.Add(("7. " & modGeneral.GetMultiString(1765))) '"Dominant Only"
            .Items.Add(("8. " & modGeneral.GetMultiString(1766))) '"Dominant Only(no run to rest)"
        End With

        With cmbDigit(2)
            .Items.Add(("1. " & modGeneral.GetMultiString(1767))) '"< 7 Days Since Curr Entry"
            .Items.Add(("2. " & modGeneral.GetMultiString(1768))) '"8 to 31 Days Since Curr Entry"
            .Items.Add(("3. " & modGeneral.GetMultiString(1769))) '"32 to 61 Days Since Curr Entry"
            .Items.Add(("4. " & modGeneral.GetMultiString(1770))) '"62 to 91 Days Since Curr Entry"
            .Items.Add(("5. " & modGeneral.GetMultiString(1771))) '"92 to 120 Days Since Curr Entry"
            .Items.Add(("6. " & modGeneral.GetMultiString(1772))) '"121 to 150 Days Since Curr Entry"
            .Items.Add(("7. " & modGeneral.GetMultiString(1773))) '"151 to 180 Days Since Curr Entry"
            .Items.Add(("8. " & modGeneral.GetMultiString(1774))) '"Do not use - will be invalidated"
        End With

        With cmbDigit(3)
            .Items.Add(("1. " & modGeneral.GetMultiString(1775))) '"< 7 Days Since Normal Entry"
            .Items.Add(("2. " & modGeneral.GetMultiString(1776))) '"8 to 31 Days Since Normal Entry"
            .Items.Add(("3. " & modGeneral.GetMultiString(1777))) '"32 to 61 Days Since Normal Entry"
            .Items.Add(("4. " & modGeneral.GetMultiString(1778))) '"62 to 91 Days Since Normal Entry"
            .Items.Add(("5. " & modGeneral.GetMultiString(1779))) '"92 to 120 Days Since Normal Entry"
            .Items.Add(("6. " & modGeneral.GetMultiString(1780))) '"121 to 150 Days Since Normal Entry"
            .Items.Add(("7. " & modGeneral.GetMultiString(1781))) '"151 to 180 Days Since Normal Entry"
            .Items.Add(("8. " & modGeneral.GetMultiString(1782))) '"Do not use - will be invalidated"
        End With
    End Sub
	
	
	'##ModelId=37FA555A0196
	Private Function Validate_Renamed() As Integer
		'
		'Because digits have been logically
		'ordered according to priority, this
		'routine ensures correct prioritization,
		'enforcing the rules outlined in the manual.
		'It may also be used to allow only certain
		'digits to run based on workstation-specific
		'data (i.e. licensing, turning off of govkfo...)
		'********************************************************
		Dim bytValue(4) As Byte
		Dim I As Short
		
		On Error Resume Next
		
		Validate_Renamed = 0
		
		' Mid is 1-based, so bytValue(1) and bytValue(2) hold the first and second digits of the
		' code. Only those two are checked below.
		For I = LBound(bytValue) To UBound(bytValue)
			bytValue(I) = VB.Val(VB.Mid(lblZoneCode.Text, I, 1))
		Next 
		
		'Prevent the user from selecting an invalid combination for
		Select Case bytValue(1)
			' A first digit of 1 allows only 1, 5 or 7 as the second digit. First digits 5 to 8
			' have no restriction.
			Case 1
				If bytValue(2) <> 1 And bytValue(2) <> 5 And bytValue(2) <> 7 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object modGeneral.GetMultiString. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    MsgBox(modGeneral.GetMultiString(1783), MsgBoxStyle.OkOnly, modGeneral.GetMultiString(262)) '"For this Dial Digit, Run to Restore period can only be 1,5 or 7."
					Validate_Renamed = 1
				End If
			Case 2, 4
				If bytValue(2) <> 1 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object modGeneral.GetMultiString. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    MsgBox(modGeneral.GetMultiString(1784), MsgBoxStyle.OkOnly, modGeneral.GetMultiString(262)) '"For this Dial Digit, Run to Restore must be set to 1."
					Validate_Renamed = 1
				End If
			Case 3
				If bytValue(2) <> 1 And bytValue(2) <> 2 And bytValue(2) <> 4 Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object modGeneral.GetMultiString. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    MsgBox(modGeneral.GetMultiString(1785), MsgBoxStyle.OkOnly, modGeneral.GetMultiString(262)) '"For this Dial Digit, Run to Restore must be set to 1, 2 or 4."
					Validate_Renamed = 1
				End If
		End Select
		
		' A nonzero result keeps the dialog open so the user can correct the second digit.
		If Validate_Renamed Then
			'Force the focus back on the bad digit
            cmbDigit(1).Focus()
		End If
	End Function
	
	
	'UPGRADE_WARNING: Event cmbDigit.SelectedIndexChanged may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub cmbDigit_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDigit.SelectedIndexChanged
        Dim Index As Short = cmbDigit.GetIndex(eventSender)

        Dim I As Short

        'Ensure valid key
        On Error Resume Next

        'Reinitialize ZoneCode
        lblZoneCode.Text = ""

        ' All four digits are rebuilt on every change. While Display sets the combos one by one,
        ' digits not yet set show as 0.
        For I = 0 To 3
            ' A combo with no selection contributes "0", since SelectedIndex is -1. Example:
            ' indexes 0, 4, 2, 7 give "1538".
            lblZoneCode.Text = lblZoneCode.Text & CStr(cmbDigit(I).SelectedIndex + 1)
        Next I
	End Sub

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		'
		'Provides escape, returning OK
		'as blank zone code.
		'********************************************************
		
		'Ensure valid key
		On Error Resume Next
		
		' Status 2 makes Display return 1 and leave sCode unchanged.
		m_iStatus = 2
		Me.Hide()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		'
		'Validates for correct
		'combinations of digits, warning the
		'user as required.
		'********************************************************
		
		'Ensure valid key
		On Error Resume Next
		
		' A failed validation exits without setting the status, so the dialog stays open.
		If Validate_Renamed() Then Exit Sub
		
		m_iStatus = 1
		Me.Hide()
	End Sub
	
	
	Private Sub Form_Initialize_Renamed()

        On Error Resume Next

        InitApplicationVariables()
	End Sub
	
	Private Sub frmZoneFuncs8112_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'Center the form in the screen in design mode
        On Error Resume Next

        ' This centres the form on the primary screen. The twip round trip amounts to (screen −
        ' form) / 2, for example (1024 − 415) / 2 ≈ 304 px. Only Location is applied, so the zero
        ' width and height are ignored.
        Me.SetBounds(Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsX((Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsX(Me.Width)) / 2), Microsoft.VisualBasic.Compatibility.VB6.Support.TwipsToPixelsY((Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - Microsoft.VisualBasic.Compatibility.VB6.Support.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
	End Sub
	
	Private Sub VBLM_SetProperties()
        On Error Resume Next

        ' Each caption keeps its designer text if its lookup fails, because errors are skipped.
        Me.Text = modGeneral.GetMultiString(1748) ' "Zone Functions"

        cmdCancel.Text = modGeneral.GetMultiString(119) ' "&Cancel"
        cmdOK.Text = modGeneral.GetMultiString(101) ' "&OK"

        lblDigit(3).Text = modGeneral.GetMultiString(1388) ' "Digit &4:"
        lblDigit(2).Text = modGeneral.GetMultiString(1389) ' "Digit &3:"
        lblDigit(1).Text = modGeneral.GetMultiString(1390) ' "Digit &2:"
        lblDigit(0).Text = modGeneral.GetMultiString(1391) ' "Digit &1:"

        lblZoneText.Text = modGeneral.GetMultiString(1750) ' "Zone N Function Code:"

        On Error GoTo 0

    End Sub

End Class
