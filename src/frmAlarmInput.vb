' Shows a modal dialog where the user picks an alarm input from a combo box whose choices depend
' on a device type. Display loads the list through InitTypes, forces the incoming selection into
' range, shows the form modally and copies the chosen index back only when OK was pressed. The OK
' and Cancel handlers record the outcome in m_iStatus and hide the form, which ends ShowDialog so
' Display can read the result. A shared default instance is kept so callers can reuse a single
' form object.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Friend Class frmAlarmInput
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Default instance returned by DefInstance, which builds a new form whenever this is empty or
    ''' disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmAlarmInput
    ''' <summary>
    ''' True only while DefInstance constructs a form, so the constructor adopts that object as the
    ''' default.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

	''' <summary>
	''' Dialog outcome: 0 while showing, 1 after OK, 2 after Cancel; closing the window by other
	''' means leaves it at 0.
	''' </summary>
	Dim m_iStatus As Short

    Public Sub New()
        MyBase.New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Outside DefInstance, the first instance becomes the default only if this form
                ' type declares the entry point; any reflection failure is swallowed and leaves no
                ' default.
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Property DefInstance() As frmAlarmInput
        Get
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAlarmInput()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAlarmInput)
            m_vb6FormDefInstance = Value
        End Set
    End Property
	
	'
	'  Description: Display custom dialog
	'
	'  Parameters:
	'     vName = device type corresponding to this dialog
	'     res = the result to display and/or modify
	'
	'  Returned:
	'     0     = success
	'     other = error
	'
    Function Display(ByRef vName As Short, ByRef res As Object) As Integer

        On Error GoTo ErrHandler

        ' Starts as 1 so any exit before the dialog completes reports failure.
        Display = 1

        ' Initialization
        Dim errnum As Integer
        errnum = InitApplicationVariables()
        ' Err.Raise jumps to ErrHandler, which returns that error number.
        If errnum <> DBERR_NOERROR Then Err.Raise(errnum)

        ' Initialize devicetype selection
        InitTypes(vName, res)

        ' InitTypes has already reset an out-of-range res to 0 through the shared ByRef argument,
        ' so the caller's variable may change even if the user cancels.
        cmbAlarmInput.SelectedIndex = CShort(res)


        ' Reset before each showing so a status from an earlier OK is not reused.
        m_iStatus = 0
        ShowDialog()
        If m_iStatus = 1 Then
            ' res is updated only on OK; Cancel or closing the window returns 1 and keeps the
            ' clamped value.
            res = cmbAlarmInput.SelectedIndex
            Display = DBERR_NOERROR
        Else
            Display = 1
        End If

ErrExit:
        On Error Resume Next
        Exit Function
ErrHandler:
        Display = Err.Number
        Resume ErrExit

    End Function

    '
    '  Description: Initialize and fill the alarm input combo box
    '
    '  Parameters:
    '     VDevicetype = the device type
    '     VRes = the selected index, reset to 0 when out of range
    '
    Sub InitTypes(ByVal VDevicetype As Short, ByRef VRes As Object)

        With cmbAlarmInput

            'Clear the listbox
            .Items.Clear()

            ' choose box according to the devicetype

            Select Case VDevicetype

                ' Each device type gets a fixed list; the item count sets the valid index range
                ' checked below.
                Case 1, 2
                    .Items.Insert(0, GetMultiString(10827))
                Case 7
                    .Items.Insert(0, GetMultiString(10828))
                Case 8
                    .Items.Insert(0, GetMultiString(395))
                    .Items.Insert(1, GetMultiString(10829))
                Case 9
                    .Items.Insert(0, GetMultiString(395))
                    .Items.Insert(1, GetMultiString(10829))
                    .Items.Insert(2, GetMultiString(10830))
                    .Items.Insert(3, GetMultiString(10831))
                Case 10
                    .Items.Insert(0, GetMultiString(10830))
                    .Items.Insert(1, GetMultiString(10832))
                    .Items.Insert(2, GetMultiString(10833))
                Case 11
                    .Items.Insert(0, GetMultiString(10834))
                Case 14
                    .Items.Insert(0, GetMultiString(10830))
                Case 19
                    .Items.Insert(0, GetMultiString(10835))
                Case 21
                    .Items.Insert(0, GetMultiString(10836))
                Case 22
                    .Items.Insert(0, GetMultiString(10837))
                    .Items.Insert(1, GetMultiString(10838))
                    .Items.Insert(2, GetMultiString(10839))
                Case 23
                    .Items.Insert(0, GetMultiString(10840))
                Case Else
                    .Items.Insert(0, GetMultiString(395))
                    .Items.Insert(1, GetMultiString(10829))
                    .Items.Insert(2, GetMultiString(10830))
                    .Items.Insert(3, GetMultiString(10841))
                    .Items.Insert(4, GetMultiString(10842))
                    .Items.Insert(5, GetMultiString(10843))
                    .Items.Insert(6, GetMultiString(10844))
                    .Items.Insert(7, GetMultiString(10845))

            End Select

            ' Modify the return value in case of fixed devicetype selection
            Select Case VDevicetype
                ' Each upper bound is one less than the number of items added above, e.g. type 9
                ' adds four items so 0 to 3 is valid, and unlisted types add eight so 0 to 7 is
                ' valid.
                Case 1, 2, 7, 11, 14, 19, 21, 23
                    ' VRes is an Object, so these comparisons are late bound under Option Strict
                    ' Off.
                    If VRes > 0 Or VRes < 0 Then
                        VRes = 0
                    End If
                Case 8
                    If VRes > 1 Or VRes < 0 Then
                        VRes = 0
                    End If
                Case 10, 22
                    If VRes > 2 Or VRes < 0 Then
                        VRes = 0
                    End If
                Case 9
                    If VRes > 3 Or VRes < 0 Then
                        VRes = 0
                    End If
                Case Else
                    If VRes > 7 Or VRes < 0 Then
                        VRes = 0
                    End If
            End Select

        End With

    End Sub

    '
    '  Description: Ok button clicked
    '
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next

        m_iStatus = 1

        ' Hide rather than Close keeps the form and its combo box alive, so Display can read
        ' SelectedIndex after ShowDialog returns.
        Me.Hide()

    End Sub

    '
    '  Description: Cancel button clicked
    '
    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click

        On Error Resume Next

        m_iStatus = 2

        ' Hiding also ends ShowDialog; status 2 makes Display return 1.
        Me.Hide()

    End Sub

    Private Sub frmAlarmInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        ' Translate text according to current language
        VBLM_SetProperties()

        ' Center on screen
        Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.Location)

    End Sub

    ''' <summary>
    ''' Loads captions from the string table by id; the title and the label share id 10848.
    ''' </summary>
    Private Sub VBLM_SetProperties()

        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10848)
        lblAlarmInput.Text = GetMultiString(10848)
        fraAlarmInput.Text = GetMultiString(10929)

    End Sub

End Class
