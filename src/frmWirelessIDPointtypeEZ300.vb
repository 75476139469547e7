' A modal dialog for editing a wireless point's numeric ID and choosing its subtype from a combo
' box. The caller calls Display, which fills the combo through InitTypes, prefills the ID and the
' range table, turns the stored point type into a combo index, and blocks on ShowDialog. The OK
' and Cancel handlers record the outcome in m_iStatus and hide the form, which ends ShowDialog.
' Display then turns the selected index back into a point type, hands the ID back through its
' ByRef argument and closes the form.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmWirelessIDPointtypeEZ300
    Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWirelessIDPointtypeEZ300
	Private Shared m_InitializingDefInstance As Boolean
	''' <summary>
	''' Creates a fresh form when none exists or the last one was disposed, so a closed dialog can
	''' be shown again through DefInstance.
	''' </summary>
	Public Shared Property DefInstance() As frmWirelessIDPointtypeEZ300
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmWirelessIDPointtypeEZ300()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region 

    ''' <summary>
    ''' Min and Max bound the accepted ID in btnOk_Click and also fill the range table; Max has 15
    ''' digits, the same as the text box's MaxLength.
    ''' </summary>
    Private Const Min As Double = 1
    Private Const Max As Double = 2.81474976710655E+14

    ''' <summary>
    ''' Is 0 until a button is pressed, 1 after a valid OK and 2 after Cancel; Display reads it once
    ''' ShowDialog returns.
    ''' </summary>
    Private m_iStatus As Short
    Private m_iType As Object
    Private m_SecurityLevels As Collection
	
	Private Sub btnOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnOk.Click
        
        On Error Resume Next
        
        
        ' IsNumeric also accepts exponents, hex prefixes, decimals, thousands separators and inner
        ' spaces, so only digits are let through, from Min to Max.
        If IsNumeric(txtValue.Text) And Val(txtValue.Text) >= Min And Val(txtValue.Text) <= Max And Not (txtValue.Text Like "*[!0-9]*") Then
            ' The status must be set before Hide, because hiding ends ShowDialog and Display reads
            ' it at once. For example, "123456" passes, while "1e5" is caught by the Like test and
            ' "0" is below Min.
            m_iStatus = 1
            Me.Hide()
        Else
            ' On bad input the dialog stays open and focus goes back to the ID box.
            MsgBox(GetMultiString(1151), MsgBoxStyle.OkOnly, GetMultiString(262))
            txtValue.Focus()
        End If
        
Leave_Control_Over:
        On Error Resume Next
        Exit Sub 'Just do this
ErrorHandler: 
        gErrObj.Add(Err.Number,  ,  ,  , Today, TimeOfDay,  ,  , "cmdOK_Click", , , , , gWarningLevel)
        gErrObj.AddlText=""
        gErrObj.MsgBox_Renamed()
        gErrObj.LogError()
        gErrObj.Clear()
        Resume Leave_Control_Over    'Just do this
        Resume              'For debugging only
        
    End Sub
	
	Private Sub btnCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCancel.Click
        
        On Error Resume Next
        
        ' Display treats any status other than 1 as a cancel, so closing the window leaves 0 and
        ' counts as a cancel too.
        m_iStatus = 2
        Me.Hide()
        
    End Sub
	
	Private Sub frmWirelessIDPointtypeEZ300_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        
        On Error Resume Next
        
        VBLM_SetProperties()
        ' Centres the form on the primary screen; only the location is applied, so the zero width
        ' and height are ignored.
        Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, System.Windows.Forms.BoundsSpecified.Location)
    End Sub
    
	Private Sub VBLM_SetProperties()
		
		On Error Resume Next
		
        btnCancel.Text = GetMultiString(119) 'Cancel
        btnOk.Text = GetMultiString(101)   'Ok
        Me.Text = GetMultiString(10964)  'Wireless Point Device
		
        fraWirelessPointID.Text = GetMultiString(10673) 'Wireless Point Id
        fraPointType.Text = GetMultiString(10958)    'Point Type Settings
        lblPointtype.Text = GetMultiString(10960)   'SubType (EZ300): 
        lblIncrement.Text = GetMultiString(1170)
        lblRange.Text = GetMultiString(1171) 'Ranges
		
Leave_Control_Over: 
        On Error GoTo 0
        Exit Sub 'Just do this
    End Sub
	
	''' <summary>
	''' Returns 0 when an ID is passed back, 1 on cancel, or the error number. vPointtype and vType
	''' change only on OK.
	''' </summary>
	Public Function Display(ByRef vPointtype As Short, ByRef vType As Object) As Object
		
        On Error GoTo ErrorHandler
        Dim s As String

        InitTypes()
		
        txtValue.Text = CStr(vType)
        txtValue.MaxLength = 15
		
		'display the allowed ranges
        s = GetMultiString(1172) & vbTab & vbTab & GetMultiString(1173) & vbCrLf
        s = s & CStr(Min) & vbTab & vbTab & CStr(Max) & vbCrLf
        txtRanges.Text = s
		
        'insert the pointtype into the combobox
        If vPointtype <> 0 Then
            ' Point types 1-4 map to indices 0-3, 6-9 to 4-7 and 11 upward to 8 and on, so types 5
            ' and 10 have no entry; for example, type 7 gives index 5 and type 13 gives index 10.
            Select Case vPointtype
                Case Is < 5
                    cmbPointtype.SelectedIndex = vPointtype - 1
                Case Is < 10
                    cmbPointtype.SelectedIndex = vPointtype - 2
                Case Else
                    cmbPointtype.SelectedIndex = vPointtype - 3
            End Select
        Else
            ' Type 0 selects the first entry.
            cmbPointtype.SelectedIndex = 0
        End If

        s = GetMultiString(10676)    'Id for point
        Me.Text = s
        ShowDialog()
        If m_iStatus = 1 Then
			'OK button pressed
			'retrieve Pointtype from combobox
            If cmbPointtype.SelectedIndex < 4 Then
                vPointtype = cmbPointtype.SelectedIndex + 1
            Else
                If cmbPointtype.SelectedIndex < 8 Then
                    vPointtype = cmbPointtype.SelectedIndex + 2
                Else
                    vPointtype = cmbPointtype.SelectedIndex + 3
                End If
            End If
			
            If IsNumeric(txtValue.Text) Then
                If InStr(txtValue.Text, "e") = 0 Then
                    ' The ID is passed back as the text itself, not as a number.
                    m_iType = txtValue.Text
                    vType = m_iType
                    Display = CShort(0)
                    GoTo Leave_Control_Over
                End If
                
            End If
			
        Else
            'Cancel button pressed
            Display = CShort(1)
            GoTo Leave_Control_Over
        End If
        
Leave_Control_Over: 
        On Error Resume Next
        m_SecurityLevels = Nothing
        gDbObj = Nothing
        gErrObj = Nothing
        gString = Nothing
        ' Closes the form after either outcome, so the next DefInstance access builds a new one.
        Me.Close()
        Exit Function 'Just do this
ErrorHandler: 
        Display = Err.Number
        Resume Leave_Control_Over    'Just do this
        Resume              'For debugging only
	End Function
    ''' <summary>
    ''' The order of these entries is what the index arithmetic in Display relies on, so inserting
    ''' or reordering items changes which point type is saved; Clear stops repeated calls from
    ''' adding duplicates.
    ''' </summary>
    Public Sub InitTypes()
        With cmbPointtype
            .Items.Clear()
            .Items.Add(GetMultiString(10943))  ' DE00    'Door point   
            .Items.Add(GetMultiString(10944))  ' DE10    'Tilt Point
            .Items.Add(GetMultiString(10945))  ' DE01    'Shock Point
            .Items.Add(GetMultiString(10946))  ' DE11    'Vext Point
            .Items.Add(GetMultiString(10948))  ' CO40    'Email transmitter Alarm
            .Items.Add(GetMultiString(10949))  ' CO41    'Email transmitter CO alarm
            .Items.Add(GetMultiString(10950))  ' CO42    'Call-back transmitter Alarm
            .Items.Add(GetMultiString(10951))  ' CO43    'Call-back transmitter CO alarm
            .Items.Add(GetMultiString(10952))  ' MK50    'Monokey Touchpad
            .Items.Add(GetMultiString(10953))  ' CO60    'Blue-tooth Alarm
            .Items.Add(GetMultiString(10954))  ' CO61    'Blue-tooth CO Alarm
            .Items.Add(GetMultiString(10955))  ' CO62    'Blue-tooth call back CO
        End With
    End Sub
End Class
