' Runs a modal dialog that edits three list choices for a named item (a type, an output response
' and a trouble-on setting) and hands the chosen indexes back to the caller. Display fills the
' type list, selects the caller's values, then hides or disables each field whose security entry
' has a higher view or edit level than the "AuthorityLevel" entry. Selecting the first type is
' what fills the other two lists, so it must come before they are set. OK and Cancel record a
' status and hide the form, which ends ShowDialog so Display can copy results back and clear
' shared state.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmZoneFuncs7400
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Shared default instance handed out by DefInstance; a new one is built whenever this is empty
    ''' or disposed.
    ''' </summary>
    Private Shared m_vb6FormDefInstance As frmZoneFuncs7400
    ''' <summary>
    ''' True only while DefInstance runs the constructor, telling New to register the new form as
    ''' the default instance.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean
    ''' <summary>
    ''' Set to 1 by OK and 2 by Cancel; Display treats any other value, including 0 when the window
    ''' is closed another way, as cancelled.
    ''' </summary>
    Private m_iStatus As Short
    ''' <summary>
    ''' -1 means no type has been selected since Display began, which makes the next type selection
    ''' rebuild the other two lists.
    ''' </summary>
    Private m_iType As Short
    ''' <summary>
    ''' Security entries passed to Display, read both by key ("AuthorityLevel", "Trouble On") and by
    ''' 1-based position; each entry has ViewLevel, EditLevel and PropertyName. Cleared when Display
    ''' ends.
    ''' </summary>
    Private m_SecurityLevels As Collection

    Public Sub New()
        MyBase.New()
        ' A form built directly becomes the default instance only when none exists and either
        ' DefInstance is building it or this form's class holds the program's entry point; any
        ' failure reading the entry point is ignored.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        InitializeComponent()
        Form_Initialize_Renamed()
    End Sub

    Public Shared Property DefInstance() As frmZoneFuncs7400
        Get
            ' The disposed check means a closed default form is replaced rather than handed back.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmZoneFuncs7400()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmZoneFuncs7400)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Each entry's position is the value stored as the type, so the insert order must stay fixed
    ''' for saved values to keep their meaning.
    ''' </summary>
    Private Sub initTypes()
        On Error Resume Next

        With cmbType
            .Items.Clear()
            .Items.Insert(0, GetMultiString(1723))
            .Items.Insert(1, GetMultiString(1724))
            .Items.Insert(2, GetMultiString(1725))
            .Items.Insert(3, GetMultiString(1726))
            .Items.Insert(4, GetMultiString(1727))
            .Items.Insert(5, GetMultiString(1728))
            .Items.Insert(6, GetMultiString(1729))
            .Items.Insert(7, GetMultiString(1730))
            .Items.Insert(8, GetMultiString(1731))
            .Items.Insert(9, GetMultiString(1732))
            .Items.Insert(10, GetMultiString(1733))
            .Items.Insert(11, GetMultiString(1734))
            .Items.Insert(12, GetMultiString(1735))
            .Items.Insert(13, GetMultiString(1234))
            .Items.Insert(14, GetMultiString(1736))
            .Items.Insert(15, GetMultiString(1737))
        End With

    End Sub

    Private Sub InitOptions()
        On Error Resume Next

        With cmbOption
            Dim iIndex As Short
            iIndex = .SelectedIndex
            .Items.Clear()
            lblOption.Text = GetMultiString(1722) 'Output Res&ponse:
            .Items.Insert(0, GetMultiString(1743))
            .Items.Insert(1, GetMultiString(1744))
            .Items.Insert(2, GetMultiString(1745))
            .Items.Insert(3, GetMultiString(1746))
            ' Keeps the previous choice where it still exists, otherwise picks the last entry: an
            ' old index of 5 with four items selects 3, and an old index of -1 stays unselected.
            If .Items.Count > iIndex Then
                .SelectedIndex = iIndex
            Else
                .SelectedIndex = .Items.Count - 1
            End If
        End With

    End Sub

    Private Sub InitTroubleOn()
        On Error Resume Next

        With cmbTroubleOn
            Dim iIndex As Short
            iIndex = .SelectedIndex
            .Items.Clear()
            .Items.Insert(0, GetMultiString(395))
            .Items.Insert(1, GetMultiString(10560))
            .Items.Insert(2, GetMultiString(1747))
            ' Only ever shows the field, never hides it; a missing key raises an error that is
            ' skipped, leaving visibility unchanged.
            If m_SecurityLevels.Item("AuthorityLevel").EditLevel >= m_SecurityLevels.Item("Trouble On").EditLevel Then
                .Visible = True
                lblTroubleOn.Visible = True
            End If
            If .Items.Count > iIndex Then
                .SelectedIndex = iIndex
            Else
                .SelectedIndex = .Items.Count - 1
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns 0 when OK was pressed, 1 when the dialog ended any other way, or the error number on
    ''' failure; the ByRef arguments are written back only on OK.
    ''' </summary>
    Public Function Display(ByRef vName As Object, ByRef vType As Object, ByRef vOption As Object, ByRef vTroubleOn As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo L6
        VBLM_SetProperties()
        ' Set before the type is selected below, so that selection fills the dependent lists.
        m_iType = -1
        Dim retval As NET_RpsTLB.ISecurity
        Dim Index As Short

        m_SecurityLevels = SecurityLevels

        initTypes()
        ' With m_iType at -1 this selection raises SelectedIndexChanged, which fills the option
        ' and trouble lists; setting their indexes first would select in empty lists and jump to
        ' L6.
        cmbType.SelectedIndex = CShort(vType)
        cmbOption.SelectedIndex = CShort(vOption)
        cmbTroubleOn.SelectedIndex = CShort(vTroubleOn)

        ' Runs after the selections so hiding here overrides the Visible set in InitTroubleOn. The
        ' "AuthorityLevel" entry is compared with itself too, and being equal it never hides or
        ' disables anything.
        For Index = 1 To m_SecurityLevels.Count
            retval = m_SecurityLevels.Item(CInt(Index))
            If (m_SecurityLevels.Item("AuthorityLevel").ViewLevel < retval.ViewLevel) Then
                Select Case retval.PropertyName
                    Case "Type"
                        lblType.Visible = False
                        cmbType.Visible = False
                    Case "Output Response"
                        lblOption.Visible = False
                        cmbOption.Visible = False
                    Case "Trouble On"
                        lblTroubleOn.Visible = False
                        cmbTroubleOn.Visible = False
                End Select
            End If
            ' Checked apart from the view level, so a field can stay visible but disabled.
            If (m_SecurityLevels.Item("AuthorityLevel").EditLevel < retval.EditLevel) Then
                Select Case retval.PropertyName
                    Case "Type"
                        lblType.Enabled = False
                        cmbType.Enabled = False
                    Case "Output Response"
                        lblOption.Enabled = False
                        cmbOption.Enabled = False
                    Case "Trouble On"
                        lblTroubleOn.Enabled = False
                        cmbTroubleOn.Enabled = False
                End Select
            End If
        Next

        ' Replaces the title set by VBLM_SetProperties with one naming the item through the ITEM
        ' placeholder.
        Dim str As String = GetMultiString(1192)
        str = ReplaceVariable(str, "ITEM", CStr(vName))
        Text = str
        ' Blocks until OK or Cancel hides the form or the window is closed.
        Me.ShowDialog()

        If m_iStatus = 1 Then
            vType = cmbType.SelectedIndex
            vOption = cmbOption.SelectedIndex
            vTroubleOn = cmbTroubleOn.SelectedIndex
            Display = 0
        Else
            Display = 1
        End If

' Reached both after a normal return and, through L6, after an error, so the shared global objects
' are released either way.
LCleanUp:
        On Error Resume Next
        retval = Nothing
        m_SecurityLevels = Nothing
        gDbObj = Nothing
        gErrObj = Nothing
        gString = Nothing
        Me.Close()
        Exit Function

L6:
        ' The error number becomes the return value; Resume LCleanUp then clears the error state
        ' before cleanup runs.
        Display = Err.Number
        Resume LCleanUp
        Resume
    End Function

    Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
        On Error Resume Next

        ' The option and trouble lists are rebuilt only on the first selection in Display or when
        ' the type is cleared. Later type changes keep their contents.
        If cmbType.SelectedIndex = -1 Or m_iType = -1 Then
            InitOptions()
            InitTroubleOn()
        End If
        ' Recording the index ends the first-selection state, so later type changes leave the
        ' other lists alone.
        m_iType = cmbType.SelectedIndex

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next
        ' Any status other than 1 makes Display report cancel and leave the caller's values
        ' unchanged.
        m_iStatus = 2
        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        ' Hiding rather than closing ends ShowDialog while keeping the controls readable for
        ' Display.
        m_iStatus = 1
        Me.Hide()
    End Sub

    Private Sub Form_Initialize_Renamed()
        On Error Resume Next
        InitApplicationVariables()
    End Sub

    Private Sub frmZoneFuncs7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error Resume Next

        'UPGRADE_WARNING: PixelsToTwipsX has a new behavior.
        'UPGRADE_WARNING: PixelsToTwipsY has a new behavior.
        'UPGRADE_WARNING: TwipsToPixelsX has a new behavior.
        'UPGRADE_WARNING: TwipsToPixelsY has a new behavior.
        SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
    End Sub

    Private Sub VBLM_SetProperties()
        On Error Resume Next
        ' Default captions; Display later replaces this title with one naming the item.
        Text = GetMultiString(1720)
        cmdCancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        lblTroubleOn.Text = GetMultiString(1721)
        lblOption.Text = GetMultiString(1722) '"Output Res&ponse:"
        lblType.Text = GetMultiString(234) '"&Type:"
        ' Turns error skipping off again before returning.
        On Error GoTo 0
    End Sub
End Class
