''' <summary>
''' The wireless point ID dialog that clsWirelessPointID opens, written from its caller and the
''' wireless forms beside it (no file held it): the point's two ID options, each a number, with
''' OK and Cancel. A security entry stricter than the "AuthorityLevel" entry hides the options
''' (view level) or locks them (edit level), as in frmWirelessSensorSensitivity.
''' </summary>
Friend Class frmWirelessPointID
    Inherits System.Windows.Forms.Form

    Public WithEvents udOption1 As New NumericUpDown With {.Maximum = Short.MaxValue, .Location = New Point(120, 12), .Width = 80}
    Public WithEvents udOption2 As New NumericUpDown With {.Maximum = Short.MaxValue, .Location = New Point(120, 42), .Width = 80}
    Public lblOption1 As New Label With {.Text = "Option &1:", .Location = New Point(12, 14), .AutoSize = True}
    Public lblOption2 As New Label With {.Text = "Option &2:", .Location = New Point(12, 44), .AutoSize = True}
    Public WithEvents cmdOK As New Button With {.Location = New Point(44, 80)}
    Public WithEvents cmdCancel As New Button With {.Location = New Point(125, 80)}
    Private m_iStatus As Short

    Public Sub New()
        MyBase.New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(212, 115)
        Controls.AddRange(New Control() {lblOption1, udOption1, lblOption2, udOption2, cmdOK, cmdCancel})
        AcceptButton = cmdOK
        CancelButton = cmdCancel
    End Sub

    ''' <summary>
    ''' Returns 0 for OK, 1 for Cancel, or the error number; the options are written back only on OK.
    ''' </summary>
    Public Function Display(ByRef iOption1 As Short, ByRef iOption2 As Short, ByRef vType As Object, ByRef SecurityLevels As Object) As Integer
        On Error GoTo ErrorHandler
        cmdOK.Text = GetMultiString(101)
        cmdCancel.Text = GetMultiString(119)
        Text = CStr(vType)
        udOption1.Value = iOption1
        udOption2.Value = iOption2
        Dim SecurityLevel As ISecurity
        For Each SecurityLevel In SecurityLevels
            If SecurityLevels.Item("AuthorityLevel").ViewLevel < SecurityLevel.ViewLevel Then
                lblOption1.Visible = False : udOption1.Visible = False
                lblOption2.Visible = False : udOption2.Visible = False
            End If
            If SecurityLevels.Item("AuthorityLevel").EditLevel < SecurityLevel.EditLevel Then
                udOption1.Enabled = False
                udOption2.Enabled = False
            End If
        Next
        ShowDialog()
        If m_iStatus = 1 Then
            iOption1 = CShort(udOption1.Value)
            iOption2 = CShort(udOption2.Value)
            Display = 0
        Else
            Display = 1
        End If
DisplayExit:
        On Error Resume Next
        Close()
        Exit Function
ErrorHandler:
        Display = Err.Number
        Resume DisplayExit
    End Function

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        m_iStatus = 1
        Hide()
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        m_iStatus = 2
        Hide()
    End Sub
End Class
