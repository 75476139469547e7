Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
''' <summary>
''' Modal routing dialog; the caller sets a default, shows it, then reads back the choice and
''' status.
''' </summary>
Partial Friend Class frmReportroutingez
    Inherits System.Windows.Forms.Form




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
    ''' sOutput is "1" after OK, "2" after Cancel, and "0" if neither was pressed.
    ''' </summary>
    Public Sub GetDialogProperties(ByRef iOutput As Short, ByRef sOutput As String)

        'Return answer
        iOutput = m_iOutput

        'Return q&a status
        sOutput = System.Convert.ToString(m_iStatus)

    End Sub



End Class
