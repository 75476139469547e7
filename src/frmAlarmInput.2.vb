' Presents a dialog for choosing an alarm input from a list whose entries depend on a device type
' code. A caller gets the shared form through DefInstance, calls InitTypes to fill the combo box
' and bring its by-reference selection value into range, then shows the form. OK and Cancel only
' record 1 or 2 in m_iStatus and hide the form. The same undisposed instance therefore keeps that
' result for the caller to read afterwards. Captions come from localized strings when the form
' loads.
Option Strict Off
Option Explicit On

Imports NET_RpsTLB

Partial Friend Class frmAlarmInput
	Inherits System.Windows.Forms.Form

    Public Shared Property DefInstance() As frmAlarmInput
        Get
            ' A fresh form is built when none exists or the previous one was disposed, so a closed
            ' dialog is replaced on the next access. The initializing flag is raised only while
            ' the constructor runs.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmAlarmInput()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmAlarmInput)
            ' Lets a caller replace the shared instance, or set it to Nothing so the next Get
            ' builds a new form.
            m_vb6FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' VRes is treated as an index into the list built here and is changed in place when it falls
    ''' outside that list.
    ''' </summary>
    Public Sub InitTypes(ByVal VDevicetype As Short, ByRef VRes As Object)
        With cmbAlarmInput
            ' Clearing first means repeated calls for different device types never leave stale
            ' entries behind.
            .Items.Clear()
            Select Case VDevicetype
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
            ' Each upper bound equals the item count of the matching list above minus one. For
            ' example, type 9 adds four entries, so VRes may be 0 to 3. Device type 8 with a VRes
            ' of 5 exceeds its bound of 1 and is reset to 0, and a negative value is reset the
            ' same way.
            Select Case VDevicetype
                Case 1, 2, 7, 11, 14, 19, 21, 23
                If (VRes > 0) Or (VRes < 0) Then
                    VRes = 0
                End If
            Case 8
                If (VRes > 1) Or (VRes < 0) Then
                    VRes = 0
                End If
            Case 10, 22
                If (VRes > 2) Or (VRes < 0) Then
                    VRes = 0
                End If
            Case 9
                If (VRes > 3) Or (VRes < 0) Then
                    VRes = 0
                End If
            Case Else
                If (VRes > 7) Or (VRes < 0) Then
                    VRes = 0
                End If
            End Select
        End With
	End Sub
	
	Private Sub cmdcancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdcancel.Click

        ' Hiding instead of closing keeps the form undisposed, so DefInstance keeps returning this
        ' instance with the status intact.
        m_iStatus = 2
        Me.Hide()
    End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click

        ' Status 1 marks acceptance, distinguishing it from the 2 written on cancel.
        m_iStatus = 1
        Me.Hide()
    End Sub
	
	Private Sub frmAlarmInput_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' Captions are set at load time rather than in InitTypes, so they are read from the
		' localized strings once per form instance.
		Call VBLM_SetProperties ()
	End Sub
	Private Sub VBLM_SetProperties()
		cmdcancel.Text = GetMultiString (119)
		cmdOK.Text = GetMultiString (101)
		Me.Text = GetMultiString (10848)
		lblAlarmInput.Text = GetMultiString (10848)
		fraAlarmInput.Text = GetMultiString (10929)
	End Sub
End Class
