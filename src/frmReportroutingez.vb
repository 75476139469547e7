Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
''' <summary>
''' Modal routing dialog; the caller sets a default, shows it, then reads back the choice and
''' status.
''' </summary>
Friend Class frmReportroutingez
    Inherits System.Windows.Forms.Form

    'Gets the Q&A Status on exiting
    Private m_iStatus As Short


    ''' <summary>
    ''' Chosen route, equal to the checked optOption index: 0 neither, 1 A only, 2 B only, 3 both.
    ''' </summary>
    Private m_iOutput As Short

    Private m_SecurityLevels As Collection


    ''' <summary>
    ''' Escape also runs this, because cmdCancel is the CancelButton.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        'Set q&a status to cancel
        m_iStatus = 0

        'Hide Dialog
        Me.Hide()

    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        'Hide Dialog
        Me.Hide()

        'Allow control to return to Access
        System.Windows.Forms.Application.DoEvents()

        'Set q&a status to ok
        m_iStatus = 1

    End Sub
    Public Sub SetDialogProperties(ByRef iOutput As Short, ByRef sOutput As String)

        'Assign default values
        m_iOutput = iOutput

        'assign default answer
        m_SecurityLevels = New Collection
        Select Case m_iOutput

            Case 0 'neither route
                optOption(0).Checked = True
            Case 1 'route a only
                optOption(1).Checked = True
            Case 2 'route b only
                optOption(2).Checked = True
            ' Any other value, e.g. 7 or -1, checks "Both routes".
            Case Else  ' both routes
                optOption(3).Checked = True
        End Select


    End Sub


    ''' <summary>
    ''' sOutput is "1" after OK, and "0" after Cancel or if neither was pressed.
    ''' </summary>
    Public Sub GetDialogProperties(ByRef iOutput As Short, ByRef sOutput As String)

        'Return answer
        iOutput = m_iOutput

        'Return q&a status
        sOutput = System.Convert.ToString(m_iStatus)

    End Sub

    Private Sub frmReportroutingez_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        'This code centers the form on the screen.
        If Me.WindowState <> System.Windows.Forms.FormWindowState.Maximized Then
            Me.Left = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / 2 - Me.Width / 2
            Me.Top = System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height / 2 - Me.Height / 2
        End If

        'Set option
        m_iOutput = 0

    End Sub


    Private Sub optOption_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optOption.CheckedChanged
        ' CheckedChanged also fires for the button being cleared, so only the newly checked one is
        ' recorded.
        If eventSender.Checked Then
            Dim Index As Short = optOption.GetIndex(eventSender)
            m_iOutput = Index
        End If
    End Sub
End Class
