' A modal dialog that lets the user pick a relay's function and, for some functions, tick which
' points, keys or users it applies to. Display copies the caller's parameter bytes into
' m_baParameterCode, fills the function list for the panel type and selects the current function,
' which raises SelectedIndexChanged and so builds the checklist through InitParameters. It then
' hides or disables controls according to the security collection and shows the form modally. The
' OK and Cancel handlers set m_iStatus and hide the form so ShowDialog returns, and on OK Display
' writes the chosen function and the tick states back into its ByRef arguments.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Friend Class frmRelayParams2000
	Inherits System.Windows.Forms.Form

#Region "Upgrade Support "
    ''' <summary>
    ''' Shared instance created on first read of DefInstance and created again if the previous one
    ''' was disposed; m_InitializingDefInstance is True only while that constructor runs inside the
    ''' getter.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmRelayParams2000
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmRelayParams2000
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmRelayParams2000()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmRelayParams2000)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

	''' <summary>
	''' Set to vbOK or vbCancel by the buttons; if the form is closed any other way it stays 0,
	''' which is not vbOK, so Display returns 1.
	''' </summary>
	Dim m_iStatus As Short

	Dim m_PanelType As modPanelTypes.ePanelType

	''' <summary>
	''' Property names matched against each security entry's PropertyName; FunctionNo 3, for
	''' example, gives "Function 3" and "----Parameter 3".
	''' </summary>
	Dim m_sFunction As String
	Dim m_sParameter As String

	''' <summary>
	''' Working copy of the caller's parameters, one byte per checklist entry by position, where 1
	''' means ticked; InitParameters reads it and the ItemCheck handler updates it.
	''' </summary>
	Dim m_baParameterCode() As Byte
    Dim m_SecurityLevels As Collection

    Public Function Display(ByRef RelayNo As Object, ByRef FunctionNo As Object, ByRef FunctionCode As Object, ByRef ParameterCode As Object, ByRef SecurityLevels As Object, ByRef PanelType As modPanelTypes.ePanelType) As Integer
        On Error GoTo Err_Renamed
        VBLM_SetProperties()

        'UPGRADE_WARNING: Couldn't resolve default property of object SecurityLevels. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        m_SecurityLevels = SecurityLevels
        ' Must be set before InitFunctions and InitParameters run, because both choose their
        ' entries by panel type.
        m_PanelType = PanelType

        m_sFunction = "Function " & FunctionNo
        m_sParameter = "----Parameter " & FunctionNo

        ' Each element goes through CByte, so a value outside 0 to 255 raises an error and Display
        ' returns that error number instead of showing the form.
        ReDim m_baParameterCode(UBound(ParameterCode))
        Dim i As Short
        For i = LBound(ParameterCode) To UBound(ParameterCode)
            'UPGRADE_WARNING: Couldn't resolve default property of object ParameterCode(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            m_baParameterCode(i) = CByte(ParameterCode(i))
        Next i

        Dim sCaption As String
        Dim oSecurity As NET_RpsTLB.ISecurity

        'Set the captions from tables
        InitFunctions()

        ' The 2012 list has no index 24, so stored code 24 is shown as index 23; the OK branch
        ' maps 23 back to 24, so code 24 round-trips as 24 → 23 → 24.
        If m_PanelType = modPanelTypes.ePanelType.pnl2012 And FunctionCode = 24 Then
            'Change the function code to 23 from 24
            FunctionCode = 23
        End If

        ' Setting the index raises SelectedIndexChanged, which runs InitParameters; that handler
        ' reads m_SecurityLevels, m_sParameter and m_baParameterCode, so they must be filled
        ' before this line.
        cmbFunction.SelectedIndex = CShort(FunctionCode)

        'Turn off controls based on security settings
        For i = 1 To m_SecurityLevels.Count
            'UPGRADE_WARNING: Couldn't resolve default property of object m_SecurityLevels(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            oSecurity = m_SecurityLevels.Item(i)

            'Check the view security
            If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < oSecurity.ViewLevel Then
                ' An entry whose ViewLevel is above the "AuthorityLevel" entry's ViewLevel hides
                ' its label and control; the "AuthorityLevel" entry compared with itself is never
                ' lower, and names other than the two fields are ignored.
                Select Case oSecurity.PropertyName
                    Case m_sFunction
                        lblFunction.Visible = False
                        cmbFunction.Visible = False
                    Case m_sParameter
                        lblParameter.Visible = False
                        lstMSParam.Visible = False
                End Select
            End If

            'Check the edit access
            If m_SecurityLevels.Item("AuthorityLevel").EditLevel < oSecurity.EditLevel Then
                ' Same test on EditLevel, but it disables rather than hides, so a user may see a
                ' field without being able to change it.
                Select Case oSecurity.PropertyName
                    Case m_sFunction
                        lblFunction.Enabled = False
                        cmbFunction.Enabled = False
                    Case m_sParameter
                        lblParameter.Enabled = False
                        lstMSParam.Enabled = False
                End Select
            End If


        Next

        ' Replaces the title set by VBLM_SetProperties with a template whose RELAY and FUNCTION
        ' placeholders are filled from the arguments.
        sCaption = GetMultiString(1493)
        sCaption = ReplaceVariable(sCaption, "RELAY", CStr(RelayNo))
        sCaption = ReplaceVariable(sCaption, "FUNCTION", CStr(FunctionNo))
        Me.Text = sCaption


        '****************************************************************

        'Do the Work here.

        '****************************************************************
        ShowDialog()
        ' Display returns 0 only when OK was pressed and 1 for Cancel or any other close; the
        ' ByRef arguments change only in this branch.
        If m_iStatus = vbOK Then
            FunctionCode = cmbFunction.SelectedIndex

            If m_PanelType = modPanelTypes.ePanelType.pnl2012 And FunctionCode = 23 Then
                FunctionCode = 24
            End If

            ' Ticks are written by position; the next loop then zeroes every remaining slot, so on
            ' a 2012 panel with a point function slots 0 to 5 follow the ticks and the rest become
            ' 0, and with an empty list every slot becomes 0.
            For i = 0 To lstMSParam.Items.Count - 1
                If lstMSParam.GetItemChecked(i) = True Then
                    'UPGRADE_WARNING: Couldn't resolve default property of object ParameterCode(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    ParameterCode(i) = 1
                Else
                    'UPGRADE_WARNING: Couldn't resolve default property of object ParameterCode(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                    ParameterCode(i) = 0
                End If
            Next

            For i = lstMSParam.Items.Count To UBound(ParameterCode)
                'UPGRADE_WARNING: Couldn't resolve default property of object ParameterCode(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                ParameterCode(i) = 0
            Next

            Display = 0
        Else
            Display = 1
        End If

' Reached after both success and error; clearing ignores errors and also drops the shared gDbObj,
' gErrObj and gString references used elsewhere.
Exit_Renamed:
        On Error Resume Next

        oSecurity = Nothing
        'UPGRADE_NOTE: Object m_SecurityLevels may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        m_SecurityLevels = Nothing
        'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gDbObj = Nothing
        'UPGRADE_NOTE: Object gErrObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gErrObj = Nothing

        'UPGRADE_NOTE: Object gString may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gString = Nothing

        Me.Close()

        Exit Function

Err_Renamed:
        Display = Err.Number
        Resume Exit_Renamed
        Resume
    End Function


    ''' <summary>
    ''' Indexes 0 to 18 are common to all panels; 2212 adds 19 to 24 and 2012 adds 19 to 23, while
    ''' 2112 stops at 18. The last string sits at 24 on 2212 but at 23 on 2012, which is the offset
    ''' Display maps.
    ''' </summary>
    Private Sub InitFunctions()
        On Error Resume Next

        With cmbFunction
            .Items.Clear()
            .Items.Insert(0, GetMultiString(1494))
            .Items.Insert(1, GetMultiString(1495))
            .Items.Insert(2, GetMultiString(1496))
            .Items.Insert(3, GetMultiString(1497))
            .Items.Insert(4, GetMultiString(1498))
            .Items.Insert(5, GetMultiString(1499))
            .Items.Insert(6, GetMultiString(1500))
            .Items.Insert(7, GetMultiString(1501))
            .Items.Insert(8, GetMultiString(1502))
            .Items.Insert(9, GetMultiString(1503))
            .Items.Insert(10, GetMultiString(1504))
            .Items.Insert(11, GetMultiString(1505))
            .Items.Insert(12, GetMultiString(1506))
            .Items.Insert(13, GetMultiString(1507))
            .Items.Insert(14, GetMultiString(1508))
            .Items.Insert(15, GetMultiString(1509))
            .Items.Insert(16, GetMultiString(1510))
            .Items.Insert(17, GetMultiString(1511))
            .Items.Insert(18, GetMultiString(1216))

            If m_PanelType = modPanelTypes.ePanelType.pnl2212 Then
                .Items.Insert(19, GetMultiString(1512))  'Exit timer
                .Items.Insert(20, GetMultiString(1513)) 'Fast Exit Timer
                .Items.Insert(21, GetMultiString(1514)) 'Force Away Partitions
                .Items.Insert(22, GetMultiString(1515)) 'Force Away All Partitions
                .Items.Insert(23, GetMultiString(1516)) 'Trig on Exit Partitions
                .Items.Insert(24, GetMultiString(1317))
            ElseIf m_PanelType = modPanelTypes.ePanelType.pnl2012 Then
                .Items.Insert(19, GetMultiString(1512))  'Exit timer
                .Items.Insert(20, GetMultiString(1513)) 'Fast Exit Timer
                .Items.Insert(21, GetMultiString(1514)) 'Force Away Partitions
                .Items.Insert(22, GetMultiString(1515)) 'Force Away All Partitions
                .Items.Insert(23, GetMultiString(1317))
            End If

        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the checklist whenever the function changes. With errors ignored, a missing
    ''' security entry skips the Enabled line and leaves the list's previous state.
    ''' </summary>
    Private Sub InitParameters()
        On Error Resume Next

        Dim iNumberOfPoints As Short

        ' Point functions list 24 points on 2212, 8 on 2112 and 6 on 2012.
        Select Case m_PanelType
            Case modPanelTypes.ePanelType.pnl2212
                iNumberOfPoints = 24
            Case modPanelTypes.ePanelType.pnl2112
                iNumberOfPoints = 8
            Case modPanelTypes.ePanelType.pnl2012
                iNumberOfPoints = 6
        End Select

        Dim sTemp As String
        Dim i As Short

        With lstMSParam
            .Items.Clear()
            .Enabled = m_SecurityLevels.Item("AuthorityLevel").EditLevel >= m_SecurityLevels.Item(m_sParameter).EditLevel

            ' Functions 6 to 8 list three keys, 9 lists eight users and 1 to 5 list the panel's
            ' points; any other index leaves the list empty and disabled. Entry i is ticked when
            ' byte i - 1 equals 1.
            Select Case cmbFunction.SelectedIndex
                Case 6 To 8
                    sTemp = GetMultiString(1517)

                    For i = 1 To 3
                        ' Hex(i + 9) gives "A", "B" and "C" for i = 1 to 3.
                        .Items.Add(ReplaceVariable(sTemp, "KEY", Hex(i + 9)))
                        .SetItemChecked(.Items.Count - 1, CInt(m_baParameterCode(i - 1)) = 1)
                    Next i
                Case 9
                    sTemp = GetMultiString(1518)

                    For i = 1 To 8
                        .Items.Add(ReplaceVariable(sTemp, "USER", CStr(i)))
                        .SetItemChecked(.Items.Count - 1, CInt(m_baParameterCode(i - 1)) = 1)
                    Next i
                Case 1 To 5
                    sTemp = GetMultiString(400)
                    For i = 1 To iNumberOfPoints
                        .Items.Add(ReplaceVariable(sTemp, "POINT", CStr(i)))
                        .SetItemChecked(.Items.Count - 1, CInt(m_baParameterCode(i - 1)) = 1)
                    Next i
                Case Else
                    .Enabled = False
            End Select
        End With
    End Sub


    Private Sub cmbFunction_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFunction.SelectedIndexChanged
        On Error Resume Next

        InitParameters()

    End Sub


    ''' <summary>
    ''' ItemCheck fires before the tick changes, so NewValue is read, not the current state. It also
    ''' fires during SetItemChecked in InitParameters, writing back the same value.
    ''' </summary>
    Private Sub lstMSParam_ItemCheck(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ItemCheckEventArgs) Handles lstMSParam.ItemCheck
        On Error Resume Next
        If eventArgs.NewValue = System.Windows.Forms.CheckState.Checked Then
            m_baParameterCode(eventArgs.Index) = 1
        Else
            m_baParameterCode(eventArgs.Index) = 0
        End If
    End Sub

	'UPGRADE_WARNING: Event cmdCancel.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		
		' Hiding ends the modal ShowDialog while leaving the controls readable for Display.
		m_iStatus = vbCancel
		Me.Hide()

	End Sub

	'UPGRADE_WARNING: Event cmdOK.Click may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error Resume Next
		
		' Same as Cancel except for the status that Display tests afterwards.
		m_iStatus = vbOK
		Me.Hide()

	End Sub
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		
        InitApplicationVariables()
	End Sub
	Private Sub frmRelayParams2000_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		On Error Resume Next
		
		
		' Centres the form on the primary screen by converting pixels to twips and back; only X
		' and Y are applied, so the size is kept.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub
	
	''' <summary>
	''' Called first in Display so every caption is set before the form is shown; a missing string
	''' is skipped.
	''' </summary>
	Private Sub VBLM_SetProperties()
		On Error Resume Next
		
		Me.Text = GetMultiString(1490)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		lblParameter.Text = GetMultiString(1491)
		lblFunction.Text = GetMultiString(1191)
		
		On Error GoTo 0
		
	End Sub
End Class
