Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmWSNDeviceTypeOutput
	Inherits System.Windows.Forms.Form
    '********************************************************************************************
    '• Description:
    '   frmWSNDeviceTypeOutput is a type of frmWSNDeviceType which is identical only
    '   difference being that the interface in this form allows the user to select
    '   a point with devicetype as Output thus this form doesnt contain the devicetype
    '   Input Count option allows the users to set the device type and mapped point
    '   information for a Wireless Zone/DI expansion module.  This allows mapping
    '   a relay or single tamper to any other point.
    '********************************************************************************************

	'API declarations, constants and local variables

    'Property variables
    Private m_iStatus As Short
    Private m_iDeviceType As Short
    Private m_iMappedPoint As Short
    Private m_iInputOutput As Short
    Private m_SecurityLevels As Collection
	
	'Windows designer requires that the following variable be module level.
	Private iOutput As Short
	
	'Use m_MappedInputIndex to track an array of terminal points associated with a
	'generic input point
	Private m_MappedInputIndex() As Object
	Private Const RELAY_LIST_INDEX As Short = 2
	
#Region "Upgrade Support "
	Private Shared m_vb6FormDefInstance As frmWSNDeviceTypeOutput
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmWSNDeviceTypeOutput
		Get
			' A closed form is disposed, so a new instance replaces it. The flag makes the
			' constructor store itself as the default instance.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmWSNDeviceTypeOutput()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	
	Private Sub optInput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInput.CheckedChanged
        ' CheckedChanged also fires for the button losing its check, so only the checked one acts.
        If eventSender.Checked Then
			
			'There is no mapped point here (only two choices - input or input/output)
			grpMappedPoint.Visible = False
			' 1 marks the choice labelled Output; optInputOutput stores 2.
			m_iInputOutput = 1
		End If
	End Sub
	
	Private Sub optInputOutput_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optInputOutput.CheckedChanged
        If eventSender.Checked Then
			'There is a mapped point if the type is input/output here
			'no mapped point if Input only
			grpMappedPoint.Visible = True
			m_iInputOutput = 2
			
			' With no stored point (0) or one from 35 to 38, the list resets to its first entry.
			If m_iMappedPoint = 0 Or (m_iMappedPoint > 34 And m_iMappedPoint < 39) Then
				'If the selection index is not 0 then set the selected index to 0.
				cmbMappedPoint.SelectedIndex = 0
			End If
		End If
	End Sub
	
	''' <summary>
	''' m_MappedInputIndex must be dimensioned before this call. Passing True still leaves
	''' input/output off when its last element is 0.
	''' </summary>
	Private Sub EnableOnRelayType(ByRef bValue As Boolean)
		grpRelayType.Enabled = bValue
		optInput.Enabled = bValue
		optInputOutput.Enabled = bValue
		lblInput.Enabled = bValue
		lblInputOutput.Enabled = bValue
		lblMappedPoint.Enabled = bValue
		cmbMappedPoint.Enabled = bValue
		
		'Disable output only if there is only one device type and that type is Input
		If m_MappedInputIndex(UBound(m_MappedInputIndex)) = 0 Then
			optInputOutput.Enabled = False
			lblInputOutput.Enabled = False
		End If
	End Sub
End Class
