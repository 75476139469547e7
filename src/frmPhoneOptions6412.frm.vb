Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports NET_RpsTLB
''' <summary>
''' Dialog for three phone line fault options. Checkbox wording depends on the panel type. Each
''' checkbox's Tag is the name matched against the security entries.
''' </summary>
Friend Class frmPhoneOptions6412
    Inherits System.Windows.Forms.Form

    Private Shared m_vb6FormDefInstance As frmPhoneOptions6412
    Private Shared m_InitializingDefInstance As Boolean
    'local variable to hold status of dialog (OK or Cancel)
    Private m_iStatus As Short
    'local variable to hold Panel Type
    Private m_PanelType As ePanelType
    'local variable(s) to hold property value(s)
    Private m_SecurityLevels As Collection

    Public Sub New()
        MyBase.New()
        ' Becomes the shared default instance only when none exists and either DefInstance is
        ' building it or this form type holds the entry point. EntryPoint can be Nothing, so the
        ' empty Catch is needed.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        Form_Initialize_Renamed()
    End Sub

    Public Shared Property DefInstance() As frmPhoneOptions6412
        Get
            ' Builds a new instance after disposal. The flag makes the constructor store itself as
            ' the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmPhoneOptions6412()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmPhoneOptions6412)
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns 0 after OK with the three CheckState values written back, 1 after Cancel, or an
    ''' error number. SecurityLevels must be a Collection holding an entry keyed "AuthorityLevel".
    ''' </summary>
    Public Function Display(ByRef vTrouble As Object, ByRef vOn As Object, ByRef vOff As Object, ByRef SecurityLevels As Object, ByVal PanelType As ePanelType) As Integer
        On Error GoTo Proc_Err
        VBLM_SetProperties()
        Dim scTemp As ISecurity
        Dim lTemp As Short

        'Assign the collection of Security Levels
        m_SecurityLevels = CType(SecurityLevels, Collection)

        'Set the local Panel Type
        m_PanelType = PanelType

        'Change Property values and sizes depending upon the Panel type
        Select Case PanelType
            ' Set Tag together with Text, because the security loop matches Tags, not Text.
            Case ePanelType.pnl7240_aus
                Check2.Text = GetMultiString(1908) '"Burg Alarm and Strobe Functions, Away Mode or Stay Mode"
                Check2.Tag = "&Burg Alarm and Strobe Functions, Away Mode or Stay Mode"
            Case ePanelType.pnl6412, ePanelType.pnl4412, ePanelType.pnl3412
                Check1.Text = GetMultiString(1382) '"Enable Supervision (System Trouble at Cmd Ctr)"
                Check1.Tag = "Enable Supervision (System Trouble at Cmd Ctr)"
            Case ePanelType.pnl7240_teltavio
                Check1.Text = GetMultiString(1383) '"Enable Supervision (System Trouble at Keypad)"
                Check1.Tag = "Enable Supervision (System Trouble at Keypad)"
            ' 600 twips is 40 pixels at 96 DPI (15 twips per pixel). The buttons shift by the same
            ' amount so they stay at the right edge.
            Case Else 'Includes 9412 and all other panel types
                'Resize this dialog
                Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((Me.Width)) + 600)
                cmdCancel.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((cmdCancel.Left)) + 600)
                cmdOK.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((cmdOK.Left)) + 600)
                Check2.Width = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX((Check2.Width)) + 600)
                Check1.Text = GetMultiString(1383) '"Enable Supervision (System Trouble at Keypad)"
                Check1.Tag = "Enable Supervision (System Trouble at Keypad)"
                Check2.Text = GetMultiString(1384) '"Burg Alarm and Strobe Functions, All On or Perimeter Only"
                Check2.Tag = "Burg Alarm and Strobe Functions, All On or Perimeter Only"
        End Select

        'Assign Passed-in Values to Display
        Check1.CheckState = CType(vTrouble, System.Windows.Forms.CheckState)
        Check2.CheckState = CType(vOn, System.Windows.Forms.CheckState)
        Check3.CheckState = CType(vOff, System.Windows.Forms.CheckState)

        'Hide controls based on Access Level
        For lTemp = 1 To m_SecurityLevels.Count
            scTemp = m_SecurityLevels.Item(lTemp)
            If m_SecurityLevels.Item("AuthorityLevel").ViewLevel < scTemp.ViewLevel Then
                Select Case scTemp.PropertyName
                    Case Check1.Tag
                        Check1.Visible = False
                    Case Check2.Tag
                        Check2.Visible = False
                    Case Check3.Tag
                        Check3.Visible = False
                End Select
            End If
            If m_SecurityLevels.Item("AuthorityLevel").EditLevel < scTemp.EditLevel Then
                Select Case scTemp.PropertyName
                    Case Check1.Tag
                        Check1.Enabled = False
                    Case Check2.Tag
                        Check2.Enabled = False
                    Case Check3.Tag
                        Check3.Enabled = False
                End Select
            End If
        Next lTemp

        'Display modally so code will stop until form is unloaded
        Me.ShowDialog()
        ' Only an accepted OK sets 1. Cancel, Escape or any other close leaves 0 or 2 and returns
        ' 1 without touching the arguments.
        If m_iStatus = 1 Then 'OK
            vTrouble = Check1.CheckState
            vOn = Check2.CheckState
            vOff = Check3.CheckState
            Display = 0
        Else
            Display = 1
        End If
' Reached on both success and error. Clears module-level shared objects, so they are Nothing after
' every call.
Proc_Exit:
        On Error Resume Next
        scTemp = Nothing
        m_SecurityLevels = Nothing
        modDbObj.gDbObj = Nothing
        modGeneral.gErrObj = Nothing
        modGeneral.gString = Nothing
        Me.Close()
        Exit Function
Proc_Err:
        ' An error before ShowDialog skips the dialog and leaves the arguments unchanged.
        Display = Err.Number
        Resume Proc_Exit
    End Function

    Private Sub cmdCancel_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdCancel.Click
        On Error Resume Next
        m_iStatus = 2
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Rejects fault responses while supervision is off. 6412, 4412 and 3412 accept Check2 and
    ''' Check3 both on, but not one alone; other panels accept neither. On rejection the status goes
    ''' back to 2 and the dialog stays open.
    ''' </summary>
    Private Sub cmdOK_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdOK.Click
        On Error Resume Next
        m_iStatus = 1
        If (Check1.CheckState = System.Windows.Forms.CheckState.Unchecked And (Check2.CheckState = System.Windows.Forms.CheckState.Checked Or Check3.CheckState = System.Windows.Forms.CheckState.Checked)) Then
            Dim isOldPanelType As Boolean = m_PanelType = ePanelType.pnl6412 Or m_PanelType = ePanelType.pnl4412 Or m_PanelType = ePanelType.pnl3412
            If Check2.CheckState <> Check3.CheckState Or Not isOldPanelType Then
                m_iStatus = 2
                If isOldPanelType Then
                    MsgBox(GetMultiString(1385), vbOKOnly)
                Else
                    MsgBox(GetMultiString(1875), vbOKOnly, GetMultiString(262))
                End If
            End If
        End If
        If m_iStatus = 1 Then
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Called from the constructor after InitializeComponent. Errors are ignored.
    ''' </summary>
    Private Sub Form_Initialize_Renamed()
        On Error Resume Next
        InitApplicationVariables()
    End Sub

    Private Sub frmPhoneOptions6412_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Centers on the primary screen and keeps the size. For example, a 1920-pixel screen and a
        ' 480-pixel form give X = 720.
        Call SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
    End Sub

    Private Sub VBLM_SetProperties()
        On Error Resume Next
        Me.Text = GetMultiString(1379) '"Phone Line Fault Response Options"
        cmdCancel.Text = GetMultiString(119) '"&Cancel"
        cmdOK.Text = GetMultiString(101) '"&OK"
        Check3.Text = GetMultiString(1380) '"Burg &Alarm and Strobe Functions, Off"
        Check2.Text = GetMultiString(1381) '"&Burg Alarm and Strobe Functions, All or Part On"
        Check1.Text = GetMultiString(1382) '"Enable &Supervision (System Trouble at Cmd Ctr)"
        On Error GoTo 0
    End Sub
End Class
