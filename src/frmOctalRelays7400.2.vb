''' <summary>
''' Form for editing a relay entry: a type choice (Level, Status or On/Off), a font or level choice,
''' a follow-zone text and a disabled check box. It also supports one shared default instance in the
''' VB6 style. Changing the type, the zone text or the check box runs SetProperties, which enables
''' or disables the related controls. Changes from the up-down control or from key presses in
''' txtFunction become a cmbFunction index through SetFK. Changing that selection then leads to
''' UpdateFunction. The cmbFunction, udFunction and txtFunction handlers do nothing while
''' m_bAllowUpdate is False.
''' </summary>
Friend Class frmOctalRelays7400
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the cmbType index, always 0, 1 or 2, as stored by cmbType_SelectedIndexChanged.
    ''' </summary>
    Private m_iStatus As Short
    Private m_iFunction As Short
    Private m_sZone As String

    ''' <summary>
    ''' Only the cmbFunction, udFunction and txtFunction handlers check this flag; the cmbType,
    ''' chkDisabled and txtFollowZone handlers run SetProperties regardless.
    ''' </summary>
    Private m_bAllowUpdate As Boolean
    Private m_SecurityLevels As Collection

    Public Sub New()
        MyBase.New()
        ' The first instance becomes the default in two cases: when DefInstance is building it, or
        ' when this form's type declares the assembly entry point. A failure in the reflection
        ' check is swallowed and leaves the default unset.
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
        ' Runs after InitializeComponent because it fills combo boxes that must already exist.
        Form_Initialize_Renamed()
    End Sub
	Private Shared m_vb6FormDefInstance As frmOctalRelays7400
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmOctalRelays7400
		Get
			' A disposed default instance, such as a closed form, is replaced; the flag tells the
			' constructor to register the new form as the default.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmOctalRelays7400()
				m_InitializingDefInstance = False
			End If
			DefInstance = m_vb6FormDefInstance
		End Get
		Set
			m_vb6FormDefInstance = Value
		End Set
	End Property
    Private Sub Form_Initialize_Renamed()
        ' The order of adding sets the cmbType indexes: Level is 0, Status is 1 and On/Off is 2.
        ' SetProperties, udFunction_Change and txtFunction_KeyDown treat index 0 as Level.
        Const RESERVED As String = "On/Off"
        Const SHOW_AS_E As String = "Level"
        Const SHOW_AS_S As String = "Status"

        Me.cmbType.Items.Add(SHOW_AS_E)
        Me.cmbType.Items.Add(SHOW_AS_S)
        Me.cmbType.Items.Add(RESERVED)

        ' Gray is at index 0 and magenta_blink at index 13, with the new-level string last at 14.
        ' The handlers compare SelectedIndex with CustomFonts values, so a list position matches
        ' an enum name only where the two agree.
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.gray))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.white))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.red))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.green))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.blue))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.cyan))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.yellow))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.magenta))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.red_blink))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.green_blink))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.blue_blink))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.cyan_blink))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.yellow_blink))
        Me.cmbFunction.Items.Add([Enum].GetName(GetType(ModLoad2Main.CustomFonts), ModLoad2Main.CustomFonts.magenta_blink))
        Me.cmbFunction.Items.Add(AppLoad.new_level_string)
    End Sub
	' cmbFunction clicked to change selection
	Private Sub cmbFunction_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbFunction.SelectedIndexChanged
		Dim index As Integer
		
		If (Not m_bAllowUpdate) Then
			Exit Sub
		End If
        index = cmbFunction.SelectedIndex
		
		' An index of -1 means nothing is selected, and nothing happens.
		If (index <> - 1) Then
			Select Case index
				
				Case ModLoad2Main.CustomFonts.red, ModLoad2Main.CustomFonts.green, ModLoad2Main.CustomFonts.blue, ModLoad2Main.CustomFonts.cyan, ModLoad2Main.CustomFonts.yellow, ModLoad2Main.CustomFonts.magenta, ModLoad2Main.CustomFonts.black, ModLoad2Main.CustomFonts.gray, ModLoad2Main.CustomFonts.white, ModLoad2Main.CustomFonts.red_blink, ModLoad2Main.CustomFonts.green_blink, ModLoad2Main.CustomFonts.blue_blink, ModLoad2Main.CustomFonts.cyan_blink, ModLoad2Main.CustomFonts.yellow_blink, ModLoad2Main.CustomFonts.magenta_blink
					UpdateFunction()
					
				' Any index that equals none of the listed enum values shows a message and skips
				' UpdateFunction.
				Case Else
					MsgBox("Setting not supported.")
			End Select
		End If
		
	End Sub
	' cmbType clicked to change selection
	Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbType.SelectedIndexChanged
		Dim iIndex As Integer
		
		iIndex = cmbType.SelectedIndex
		
		If iIndex <> - 1 Then
			Select Case iIndex
				
				Case 0, 1, 2
					m_iStatus = iIndex
					
					SetProperties()
					
				Case Else
					MsgBox("Setting not supported.")
			End Select
		End If
		
	End Sub
	' sets state of the font
	Private Sub SetFK(ByVal funcKey As Integer)
        Dim stFK As String
		
		' Takes the text at position funcKey and selects the first item with that text, so a
		' duplicate text selects the earlier entry. A funcKey outside the list throws. A changed
		' selection raises cmbFunction_SelectedIndexChanged.
		stFK = cmbFunction.Items.Item(funcKey)
        cmbFunction.SelectedIndex = cmbFunction.Items.IndexOf(stFK)
	End Sub
	' update the new font levels
	Private Sub SetProperties()
		Dim bUseLevels As Boolean
		Dim bDisabled As Boolean
		Dim iStatus As Integer
		
		
		iStatus = m_iStatus
		' Both Checked and Indeterminate convert to True.
		bDisabled = chkDisabled.CheckState
		
		bUseLevels = (cmbType.SelectedIndex = 0)
		
		' The function controls are enabled only for Level, and the option controls only for other
		' types; disabling turns off both. Example: Status with the box unchecked enables
		' cmbOption and disables cmbFunction.
		cmbFunction.Enabled = bUseLevels And (Not bDisabled)
		
		txtFollowZone.Enabled = Not bDisabled
		udFunction.Enabled = Not bDisabled
		
		lblFunction.Enabled = bUseLevels And (Not bDisabled)
		
		lblOption.Enabled = Not bUseLevels And (Not bDisabled)
		cmbOption.Enabled = Not bUseLevels And (Not bDisabled)
		
		
	End Sub
	Private Sub udFunction_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles udFunction.Change
		
		If Not m_bAllowUpdate Then
			Exit Sub
		End If
		
		If cmbType.SelectedIndex = 0 Then
			' For Level the value is offset into the level range. For example, a value of 3
			' selects index 3 + new_level_start.
			SetFK(udFunction.Value + ModLoad2Main.CustomFonts.new_level_start)
		Else
			SetFK(udFunction.Value)
		End If
		
	End Sub
	Private Sub txtFollowZone_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFollowZone.TextChanged
		
		SetProperties()
		
	End Sub
	Private Sub udFunction_GotFocus()
		
		' The new_level selection shows ON_anim_8 in the up-down control; any other selection
		' shows its raw index.
		Select Case cmbFunction.SelectedIndex
			Case ModLoad2Main.CustomFonts.new_level
				udFunction.Value = ModLoad2Main.CustomFonts.ON_anim_8
			Case Else
				udFunction.Value = cmbFunction.SelectedIndex
		End Select
		
		
	End Sub
	Private Sub udFunction_LostFocus()
		
		Dim iValue As Integer
		
		iValue = udFunction.Value
		
	End Sub
	
	Private Sub chkDisabled_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDisabled.CheckStateChanged
		
		SetProperties()
		
	End Sub
	Private Sub txtFunction_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtFunction.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Dividing KeyData by &H10000 moves the modifier bits down: Shift gives 1, Control 2 and
		' Alt 4. The mask keeps only those bits, so Ctrl+Shift gives 3.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
        Dim function_key As Integer
		
		' No user input allowed in function key field
		
		KeyCode = 0
		Shift = Shift And &H7S
		
		If Not m_bAllowUpdate Then
			Exit Sub
		End If
		
		function_key = cmbFunction.SelectedIndex
		
		' Maps new_level to ON_anim_8 as udFunction_GotFocus does, then adds the Level offset as
		' udFunction_Change does, before SetFK selects the result.
		Select Case function_key
			
			Case ModLoad2Main.CustomFonts.new_level
				function_key = ModLoad2Main.CustomFonts.ON_anim_8
				
		End Select
		
		If cmbType.SelectedIndex = 0 Then
			function_key = function_key + ModLoad2Main.CustomFonts.new_level_start
			
		End If
		
		SetFK(function_key)
		
	End Sub
	Private Sub frmOctalRelays7400_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
