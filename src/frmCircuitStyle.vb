' Shows a modal dialog for choosing one of two circuit styles, and converts between the caller's
' style code and the position in the combo box. Display fills the list, preselects an item from
' the code passed in res, shows the form, and writes the chosen code back into res only when OK
' was pressed. The OK and Cancel handlers record the outcome in m_iStatus and hide the form, which
' ends ShowDialog so that Display can then read the selection. The shared default instance is
' recreated whenever the previous one is missing or disposed.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Public Class frmCircuitStyle
#Region "Form Level Variables"
    Private Shared m_vb6FormDefInstance As frmCircuitStyle
    Private Shared m_InitializingDefInstance As Boolean
    Dim m_iStatus As Short
    Dim m_iCircuitStyleStatus As Short
#End Region

    Public Shared Property DefInstance() As frmCircuitStyle
        Set(ByVal Value As frmCircuitStyle)
            m_vb6FormDefInstance = Value
        End Set
        Get
            ' A disposed form cannot be shown again, so a new one replaces it; the flag is True
            ' only while the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCircuitStyle()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
    End Property
    Public Function Display(ByRef vType As Short, ByRef res As Object) As Integer
        On Error GoTo PROC_ERR

        Dim lRet As Integer

        Display = 1

        lRet = InitApplicationVariables()

        If lRet <> 0 Then
            Err.Raise(lRet, , , , )
        End If

        Call InitTypes()
        ' Code 0 selects item 0, and any other code n selects item n-1; for example, code 2
        ' selects item 1.
        If res = 0 Then
            cmbCircuitStyle.SelectedIndex = CShort(res)
        Else
            cmbCircuitStyle.SelectedIndex = CShort(res) - 1
        End If

        ' This is reset so that closing the dialog by any means other than OK or Cancel leaves 0,
        ' and Display then returns 1.
        m_iStatus = 0
        Me.ShowDialog()
        If m_iStatus = 1 Then
            If cmbCircuitStyle.SelectedIndex = 0 Then
                res = cmbCircuitStyle.SelectedIndex
            Else
                ' Item 1 maps back to code 2.
                res = cmbCircuitStyle.SelectedIndex + 1
            End If
            ' set the resulting code, and exit
            Display = 0
        Else
            Display = 1
        End If
PROC_EXIT:
        Exit Function

PROC_ERR:
        ' Any error, including a nonzero result from InitApplicationVariables, becomes the return
        ' value.
        Display = Err.Number
        Resume PROC_EXIT
    End Function
    Public Sub InitTypes()
        ' Clearing first keeps repeated Display calls from adding duplicate entries.
        cmbCircuitStyle.Items.Clear()
        With cmbCircuitStyle
            .Items.Insert(0, GetMultiString(10824))
            .Items.Insert(1, GetMultiString(10826))
        End With
    End Sub
    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        m_iStatus = 1
        Me.Hide()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        m_iStatus = 2
        Me.Hide()
    End Sub

    Private Sub frmCircuitStyle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Errors while loading captions or positioning the form are ignored, so the form still
        ' opens.
        On Error Resume Next
        Call VBLM_SetProperties()
        ' Centers the form on the primary screen; the zero width and height are ignored because
        ' only the location is specified.
        Call Me.SetBounds(CInt(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2)), CInt(VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, BoundsSpecified.Location)
    End Sub
    Private Sub VBLM_SetProperties()
        cmdcancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10849)
        Me.lblCircuitStyle.Text = GetMultiString(10850)
        fraCircuitStyle.Text = GetMultiString(10930)
    End Sub

    Private Sub cmbCircuitStyle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCircuitStyle.SelectedIndexChanged
        m_iCircuitStyleStatus = cmbCircuitStyle.SelectedIndex
    End Sub
End Class
