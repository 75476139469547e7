' Lets the user pick one of sixteen schedule functions and its parameters in a modal dialog, then
' returns the chosen function number and parameters to the caller through the ByRef arguments of
' Display. Display stores the panel type, builds MasterList (a per-function table of labels,
' allowed ranges, option lists and controls), fills List1 from it and selects the incoming
' function before showing the dialog. Choosing a row reconfigures which parameter controls are
' visible, and the change and leave handlers of those controls write the values into the current
' entry's Parameter1 and Parameter2. OK validates and hides the dialog with Status 1, after which
' Display copies that entry back to the caller.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms
Imports DordeVex.modPanelTypes

Friend Class frmSkedFuncsB1
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Dialog outcome read by Display: 0 until a button is pressed, 1 after a successful OK, 2
	''' after Cancel.
	''' </summary>
	Private Status As Integer
	Private mSource As Object
	''' <summary>
	''' Starting parameter values shown to the user when a function is selected; the first is
	''' already shifted to one-based for functions 3 and 4.
	''' </summary>
	Private UserParameter1 As Object
	Private UserParameter2 As Object
	''' <summary>
	''' Result of the most recent text-box validation; cleared when a value falls outside every
	''' allowed range.
	''' </summary>
	Private bHideForm As Boolean
	
	''' <summary>
	''' One row of the function table: what List1 shows, which controls edit the parameters, what
	''' values they allow, and the Parameter1 and Parameter2 values handed back to the caller.
	''' </summary>
	Private Structure PrivateList
		Dim ItemData As Integer
		Dim ListItem As String
		Dim Parameter1 As Integer
		Dim Parameter2 As Integer
		Dim Ranges As clsRanges
		Dim Ranges2 As clsRanges
		Dim List As clsListItems
		Dim List2 As clsListItems
		Dim StepValue As Short
		Dim Description As String
		Dim Parameter1Control_CheckedListBox As ListBox
		Dim Parameter1Control_TextBox As TextBox
		Dim Parameter2Control_CheckedListBox As ListBox
		Dim Parameter2Control_TextBox As TextBox
		Dim Parameter1Visible As Boolean
		Dim Parameter2Visible As Boolean
		Dim ParameterType As Short '(0 = List, 8 = Range, 13 = MultiSelectList)
		Dim Enabled_Renamed As Boolean
		Dim Parameter1Title As String
		Dim Parameter2Title As String
	End Structure
	
	''' <summary>
	''' Indexed by function number; the index must match the row in List1 because CurrentFunction is
	''' taken directly from List1.SelectedIndex.
	''' </summary>
	Private MasterList() As PrivateList
	Private CurrentFunction As Short
	
	Private mIsValid As Boolean
	Private OldValue As String
	Private mPanelType As ePanelType
	
	''' <summary>
	''' Fills the function table, with ranges and some option lists depending on mPanelType, so the
	''' panel type must be set before this runs.
	''' </summary>
	Private Function InitLists() As Integer
		On Error GoTo LeaveFunction
		' Sixteen entries, indices 0 to 15, one per function number.
		ReDim MasterList(15)
		
		Dim vRange As clsRange
		
		'Function 0- Disable Reports
		With MasterList(0)
			.ItemData = 0
			.ListItem = "0  " & GetMultiString(1616)
			.Enabled_Renamed = False
			.Parameter1 = 0
			.Parameter2 = 0
			.ParameterType = 8 'Range
			.Parameter1Visible = False
			.Parameter2Visible = False
			.Parameter1Title = ""
			.Parameter2Title = ""
		End With
		
		'Function 1- Go To Screen
		With MasterList(1)
			.ItemData = 1
			.ListItem = "1  " & GetMultiString(1617)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.List = New clsListItems
			
			' Each option is a single bit, so ticked options combine into one byte mask, for
			' example ticking the first and last gives 128 Or 1 = 129.
			With .List
				.Add("1", GetMultiString(1618), CShort(128))
				.Add("2", GetMultiString(1619), CShort(64))
				.Add("3", GetMultiString(1620), CShort(32))
				.Add("4", GetMultiString(1621), CShort(16))
				.Add("5", GetMultiString(1622), CShort(8))
				.Add("6", GetMultiString(1623), CShort(4))
				.Add("7", GetMultiString(1624), CShort(2))
				.Add("8", GetMultiString(1625), CShort(1))
			End With
			.Parameter1Control_CheckedListBox = lstMSParam1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 13 'MultiSelectList
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1626)
			.Parameter2Title = ""
		End With
		
		'Function 2- Jump To Screen
		With MasterList(2)
			.ItemData = 2
			.ListItem = "2  " & GetMultiString(1627)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.List = New clsListItems
			
			With .List
				.Add("1", GetMultiString(1618), CShort(128))
				.Add("2", GetMultiString(1619), CShort(64))
				.Add("3", GetMultiString(1620), CShort(32))
				.Add("4", GetMultiString(1621), CShort(16))
				.Add("5", GetMultiString(1622), CShort(8))
				.Add("6", GetMultiString(1623), CShort(4))
				.Add("7", GetMultiString(1624), CShort(2))
				.Add("8", GetMultiString(1625), CShort(1))
			End With
			.Parameter1Control_CheckedListBox = lstMSParam1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 13
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1626)
			.Parameter2Title = ""
		End With
		
		'Function 3- Switch To Screen (now)
		With MasterList(3)
			.ItemData = 3
			.ListItem = "3  " & GetMultiString(1715)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.Ranges = New clsRanges
			
			' Panel-dependent screen ranges; for any other panel type Ranges stays empty, so every
			' typed value will fail validation in txtParameter1_Leave.
			Select Case mPanelType
				Case ePanelType.pnl9112B1
					With .Ranges
						vRange = .Add("1", 1, 71)
						vRange = .Add("2", 73, 135)
					End With
				Case ePanelType.pnl7212B1
					With .Ranges
						vRange = .Add("1", 1, 48)
					End With
			End Select
			.Parameter1Control_TextBox = txtParameter1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 8
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1716)
			.Parameter2Title = ""
		End With
		
		'Function 4- Switch To Screen (next scan)
		With MasterList(4)
			.ItemData = 4
			.ListItem = "4  " & GetMultiString(1717)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.Ranges = New clsRanges
			
			Select Case mPanelType
				Case ePanelType.pnl9112B1
					With .Ranges
						vRange = .Add("1", 1, 71)
						vRange = .Add("2", 73, 135)
					End With
				Case ePanelType.pnl7212B1
					With .Ranges
						vRange = .Add("1", 1, 48)
					End With
			End Select
			.Parameter1Control_TextBox = txtParameter1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 8
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1716)
			.Parameter2Title = ""
		End With
		
		'Function 5- Switch To Screen (now = System Default)
		With MasterList(5)
			.ItemData = 5
			.ListItem = "5  " & GetMultiString(1631)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.List = New clsListItems
			
			With .List
				.Add("1", GetMultiString(1618), CShort(128))
				.Add("2", GetMultiString(1619), CShort(64))
				.Add("3", GetMultiString(1620), CShort(32))
				.Add("4", GetMultiString(1621), CShort(16))
				.Add("5", GetMultiString(1622), CShort(8))
				.Add("6", GetMultiString(1623), CShort(4))
				.Add("7", GetMultiString(1624), CShort(2))
				.Add("8", GetMultiString(1625), CShort(1))
			End With
			.Parameter1Control_CheckedListBox = lstMSParam1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 13 'MultiSelectList
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1626)
			.Parameter2Title = ""
		End With
		
		'Function 6- Enable Timed Runs
		With MasterList(6)
			.ItemData = 6
			.ListItem = "6  " & GetMultiString(997)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.Ranges = New clsRanges
			
			Select Case mPanelType
				Case ePanelType.pnl9112B1
					With .Ranges
						vRange = .Add("1", 1, 128)
					End With
				Case ePanelType.pnl7212B1
					With .Ranges
						vRange = .Add("1", 1, 48)
					End With
			End Select
			.Parameter1Control_TextBox = txtParameter1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 8 'Range
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1492)
			.Parameter2Title = ""
		End With
		
		'Function 7- Enable Spot Runs
		With MasterList(7)
			.ItemData = 7
			.ListItem = "7  " & GetMultiString(996)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.Ranges = New clsRanges
			
			Select Case mPanelType
				Case ePanelType.pnl9112B1
					With .Ranges
						vRange = .Add("1", 1, 128)
					End With
				Case ePanelType.pnl7212B1
					With .Ranges
						vRange = .Add("1", 1, 48)
					End With
			End Select
			.Parameter1Control_TextBox = txtParameter1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 8 'Range
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1492)
			.Parameter2Title = ""
		End With
		
		'Function 8- Start Batch
		With MasterList(8)
			.ItemData = 8
			.ListItem = "8  " & GetMultiString(1632)
			.Enabled_Renamed = False
			.Parameter1 = 0
			.Parameter2 = 0
			.ParameterType = 8 'Range
			.Parameter1Visible = False
			.Parameter2Visible = False
			.Parameter1Title = ""
			.Parameter2Title = ""
		End With
		
		'Function 9- Control Relays
		With MasterList(9)
			.ItemData = 9
			.ListItem = "9  " & GetMultiString(1633)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			
			.List = New clsListItems
			' The two choices map to values 1 and 0, and the stored value is whichever one is
			' selected.
			With .List
				.Add("1", GetMultiString(743), 1)
				.Add("2", GetMultiString(744), 0)
			End With
			
			.List2 = New clsListItems
			With .List2
				.Add("1", GetMultiString(743), 1)
				.Add("2", GetMultiString(744), 0)
			End With
			.Parameter1Control_CheckedListBox = lstParameter1
			.Parameter2Control_CheckedListBox = lstParameter2
			.ParameterType = 0 'List
			.Parameter1Visible = True
			.Parameter2Visible = True
			.Parameter1Title = GetMultiString(1634)
			.Parameter2Title = GetMultiString(1635)
		End With
		
		'Function 10- Advance To Next Scan
		With MasterList(10)
			.ItemData = 10
			.ListItem = "10  " & GetMultiString(1718)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			
			.List = New clsListItems
			With .List
				.Add("1", GetMultiString(743), 1)
				.Add("2", GetMultiString(744), 0)
			End With
			.Parameter1Control_CheckedListBox = lstParameter1
			.Parameter2Control_CheckedListBox = lstParameter2
			.ParameterType = 0 'List
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1634)
			.Parameter2Title = ""
		End With
		
		'Function 11- Set Indicators
		With MasterList(11)
			.ItemData = 11
			.ListItem = "11  " & GetMultiString(1637)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			
			.List = New clsListItems
			With .List
				.Add("1", GetMultiString(1668), 1)
				.Add("2", GetMultiString(1669), 2)
				.Add("3", GetMultiString(1670), 3)
				.Add("4", GetMultiString(1671), 4)
				.Add("5", GetMultiString(1672), 5)
				.Add("6", GetMultiString(1673), 6)
				.Add("7", GetMultiString(1674), 7)
				.Add("8", GetMultiString(1675), 8)
			End With
			
			.List2 = New clsListItems
			With .List2
				.Add("1", GetMultiString(1646), 128)
				.Add("2", GetMultiString(1647), 129)
				.Add("3", GetMultiString(1648), 130)
				.Add("4", GetMultiString(1649), 131)
				' The 9112B1 panel offers sixteen outputs (values 128 to 143); other panels offer
				' only the first four.
				If mPanelType = modPanelTypes.ePanelType.pnl9112B1 Then
					.Add("5", GetMultiString(1650), 132)
					.Add("6", GetMultiString(1651), 133)
					.Add("7", GetMultiString(1652), 134)
					.Add("8", GetMultiString(1653), 135)
					.Add("9", GetMultiString(1654), 136)
					.Add("10", GetMultiString(1655), 137)
					.Add("11", GetMultiString(1656), 138)
					.Add("12", GetMultiString(1657), 139)
					.Add("13", GetMultiString(1658), 140)
					.Add("14", GetMultiString(1659), 141)
					.Add("15", GetMultiString(1660), 142)
					.Add("16", GetMultiString(1661), 143)
				End If
			End With
			.Parameter1Control_CheckedListBox = lstParameter1
			.Parameter2Control_CheckedListBox = lstParameter2
			.ParameterType = 0 'List
			.Parameter1Visible = True
			.Parameter2Visible = True
			.Parameter1Title = GetMultiString(1662)
			.Parameter2Title = GetMultiString(1663)
		End With
		
		'Function 12- Disable Wiegand Key Input
		With MasterList(12)
			.ItemData = 12
			.ListItem = "12  " & GetMultiString(1616)
			' Disabled, so List1_SelectedIndexChanged never shows its text box even though
			' Parameter1Visible is set.
			.Enabled_Renamed = False
			.Parameter1 = 0
			.Parameter2 = 0
			.List = New clsListItems
			.ParameterType = 8 'Range
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1664)
			.Parameter2Title = ""
		End With
		
		'Function 13- Enable Wiegand Key Input
		With MasterList(13)
			.ItemData = 13
			.ListItem = "13  " & GetMultiString(1665)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.ParameterType = 8 'Range
			.Parameter1Visible = False
			.Parameter2Visible = False
			.Parameter1Title = ""
			.Parameter2Title = ""
		End With
		
		'Function 14- Clear All Wiegand Keys
		With MasterList(14)
			.ItemData = 14
			.ListItem = "14  " & GetMultiString(1666)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.ParameterType = 8 'Range
			.Parameter1Visible = False
			.Parameter2Visible = False
			.Parameter1Title = ""
			.Parameter2Title = ""
		End With
		
		'Function 15- Reset GDI System
		With MasterList(15)
			.ItemData = 15
			.ListItem = "15  " & GetMultiString(1719)
			.Enabled_Renamed = True
			.Parameter1 = 0
			.Parameter2 = 0
			.List = New clsListItems
			With .List
				.Add("1", GetMultiString(1668), 1)
				.Add("2", GetMultiString(1669), 2)
				.Add("3", GetMultiString(1670), 3)
				.Add("4", GetMultiString(1671), 4)
				.Add("5", GetMultiString(1672), 5)
				.Add("6", GetMultiString(1673), 6)
				.Add("7", GetMultiString(1674), 7)
				.Add("8", GetMultiString(1675), 8)
			End With
			.Parameter1Control_CheckedListBox = lstParameter1
			.Parameter2Control_TextBox = txtParameter2
			.ParameterType = 0 'List
			.Parameter1Visible = True
			.Parameter2Visible = False
			.Parameter1Title = GetMultiString(1662)
			.Parameter2Title = ""
		End With
		
' Runs on normal completion and on any error raised while filling the table.
LeaveFunction: 
		On Error Resume Next
		vRange = Nothing
		Exit Function
ErrorHandler: 
		InitLists = Err.Number
		Resume LeaveFunction
	End Function
	
	''' <summary>
	''' Shows the dialog and returns 0 when OK was accepted, writing the chosen function number into
	''' Byte1 and its parameters into Byte2 and Byte3; it returns 1 on Cancel or when the window is
	''' closed another way, and the error number if something fails.
	''' </summary>
	Public Function Display(ByRef Byte1 As Object, ByRef Byte2 As Object, ByRef Byte3 As Object, ByRef PanelType As modPanelTypes.ePanelType) As Integer
		On Error GoTo ErrorHandler
		Call VBLM_SetProperties()
		Dim i As Short
		Dim j As Integer
		
		mPanelType = PanelType
		UserParameter1 = Byte2 'Parameter 1
		UserParameter2 = Byte3 'Parameter 2
		' Functions 3 and 4 carry a zero-based screen number but show it one-based, so a stored 9
		' appears as 10; cmdOK_Click and txtParameter1_Leave subtract the 1 again.
		If Byte1 = 3 Or Byte1 = 4 Then
			UserParameter1 = Byte2 + 1
		End If
		
		Call InitLists()
		List1.Items.Clear()
		For i = 0 To UBound(MasterList)
			List1.Items.Add((MasterList(i).ListItem))
			VB6.SetItemData(List1, i, MasterList(i).ItemData)
		Next 
		
		' Setting the selection raises List1_SelectedIndexChanged, which lays out the parameter
		' controls before the dialog appears; a function number outside 0 to 15 raises an error
		' and Display returns its number.
		List1.SelectedIndex = Byte1
		' Blocks until a button handler hides the form.
		Me.ShowDialog()
		
		' Only OK sets Status to 1, so closing the window any other way counts as cancelled.
		If Status = 1 Then
			Byte1 = MasterList(CurrentFunction).ItemData
			Byte2 = MasterList(CurrentFunction).Parameter1
			Byte3 = MasterList(CurrentFunction).Parameter2
			
			Display = 0
		Else
			Display = 1
		End If
		
' Always closes the form, which runs the Closed handler that releases the table's references, and
' clears the shared global objects.
LeaveFunction: 
		On Error Resume Next
		mSource = Nothing
		gDbObj = Nothing
		gErrObj = Nothing
		gString = Nothing
		Me.Close()
		Exit Function
		
ErrorHandler: 
		Display = Err.Number
		Resume LeaveFunction
	End Function
	
	''' <summary>
	''' Leaves Status at 2, so Display returns 1 and writes nothing back.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		On Error Resume Next
		Status = 2
		Me.Hide()
	End Sub

	''' <summary>
	''' Accepts the dialog only when the first parameter passes range validation for the
	''' range-checked functions 3, 4, 6 and 7; otherwise the dialog stays open.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		On Error GoTo ErrorHandler
		Dim iParam As Byte
		bHideForm = True
		' Taking focus fires the Leave handler of whichever parameter control had focus, so its
		' value is stored before it is read below.
		cmdOK.Focus()
		
		' Validation is repeated here because the first text box may not have had focus, in which
		' case its Leave handler did not run.
		If CurrentFunction = 3 Or CurrentFunction = 4 Or CurrentFunction = 6 Or CurrentFunction = 7 Then
			txtParameter1_Leave(txtParameter1, New System.EventArgs())
		End If
		' For functions other than 3, 4, 6 and 7 a failed check on the second text box does not
		' block acceptance.
		If bHideForm Or Not (CurrentFunction = 3 Or CurrentFunction = 4 Or CurrentFunction = 6 Or CurrentFunction = 7) Then
			If MasterList(CurrentFunction).ParameterType = 8 Then
				If txtParameter1.Text <> "" Then
					iParam = CByte(txtParameter1.Text)
					' Converts the one-based screen number back to zero-based, for example 100
					' becomes 99; 0 stays 0.
					If (CurrentFunction = 3 Or CurrentFunction = 4) And iParam <> 0 Then iParam = iParam - 1
					MasterList(CurrentFunction).Parameter1 = iParam
				End If
				' The second value is taken only when its box has text and the first box holds a
				' number below 255.
				If txtParameter2.Text <> "" And Val(txtParameter1.Text) < 255 Then
					iParam = CByte(txtParameter2.Text)
					If (CurrentFunction = 3 Or CurrentFunction = 4) And iParam <> 0 Then iParam = iParam - 1
					MasterList(CurrentFunction).Parameter2 = iParam
				End If
			End If
			Status = 1
			Me.Hide()
		Else
			' Validation failed: Status is left unchanged and the dialog stays up for correction.
			Me.Activate()
		End If
LeaveFunction: 
		On Error Resume Next
		Exit Sub
' Any error, such as non-numeric text reaching CByte, exits without hiding the dialog.
ErrorHandler: 
		Resume LeaveFunction
	End Sub
	
	Private Sub Form_Initialize_Renamed()
		On Error Resume Next
		Call InitApplicationVariables()
	End Sub
	
	Private Sub frmSkedFuncsB1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		On Error Resume Next
		' Centres the form on the primary screen, for example a 1920-pixel-wide screen and a
		' 400-pixel form give a left edge of (1920 - 400) / 2 = 760; width and height stay
		' unchanged.
		Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, System.Windows.Forms.BoundsSpecified.X Or System.Windows.Forms.BoundsSpecified.Y)
	End Sub

	''' <summary>
	''' Drops every collection and control reference held in the table once the form has closed.
	''' </summary>
	Private Sub frmSkedFuncsB1_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Closed
		On Error Resume Next
		Dim i As Short
		
		For i = 0 To UBound(MasterList)
			MasterList(i).Ranges = Nothing
			MasterList(i).Ranges2 = Nothing
			MasterList(i).List = Nothing
			MasterList(i).List2 = Nothing
			MasterList(i).Parameter1Control_CheckedListBox = Nothing
			MasterList(i).Parameter1Control_TextBox = Nothing
			MasterList(i).Parameter2Control_CheckedListBox = Nothing
			MasterList(i).Parameter2Control_TextBox = Nothing
		Next 
	End Sub
	
	''' <summary>
	''' Reconfigures the parameter controls for the newly chosen function and loads the starting
	''' values held in UserParameter1 and UserParameter2 into them.
	''' </summary>
	Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
		On Error GoTo ErrorHandler
		Dim i As Short
		Dim iStep As Short
		Dim obj As Object
		Dim vItem As clsListItem
		Dim bHasCurrent As Boolean
		Dim mItem As Byte
		
		CurrentFunction = List1.SelectedIndex
		
		' All six parameter controls are hidden first, so only the controls of the new function
		' remain visible.
		txtParameter1.Visible = False
		txtParameter2.Visible = False
		lstParameter1.Visible = False
		lstParameter2.Visible = False
		lstMSParam1.Visible = False
		lstMSParam2.Visible = False
		
		' The parameter title is added to the label only when the entry has a list control; range
		' functions show just the prefix.
		If Not MasterList(CurrentFunction).Parameter1Control_CheckedListBox Is Nothing Then
			MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Visible = MasterList(CurrentFunction).Parameter1Visible
			Label1(1).Text = GetMultiString(1713) & MasterList(CurrentFunction).Parameter1Title
		Else
			Label1(1).Text = GetMultiString(1713)
		End If
		
		If Not MasterList(CurrentFunction).Parameter2Control_CheckedListBox Is Nothing Then
			MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Visible = MasterList(CurrentFunction).Parameter2Visible
			Label1(2).Text = GetMultiString(1714) & MasterList(CurrentFunction).Parameter2Title
		Else
			Label1(2).Text = GetMultiString(1714)
		End If
		
		Select Case MasterList(CurrentFunction).ParameterType
			Case 8 'range
				' Disabled range functions show no input box at all.
				If MasterList(CurrentFunction).Enabled_Renamed = True Then
					If MasterList(CurrentFunction).Parameter1Visible = True Then
						MasterList(CurrentFunction).Parameter1Control_TextBox.Visible = True
						MasterList(CurrentFunction).Parameter1Control_TextBox.Text = UserParameter1
					End If
					If MasterList(CurrentFunction).Parameter2Visible Then
						MasterList(CurrentFunction).Parameter2Control_TextBox.Visible = True
						MasterList(CurrentFunction).Parameter2Control_TextBox.Text = UserParameter2
					End If
				End If
				
			Case 0 'List
				If MasterList(CurrentFunction).Parameter1Visible = True Then
					MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Clear()
					i = 0
					For	Each vItem In MasterList(CurrentFunction).List
						Call MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Add(vItem.Item)
						VB6.SetItemData(MasterList(CurrentFunction).Parameter1Control_CheckedListBox, i, vItem.Value)
						' Selecting the matching item fires lstParameter1_SelectedIndexChanged,
						' which stores that item's value in Parameter1; if no value matches,
						' nothing is selected and Parameter1 keeps its previous value.
						If vItem.Value = UserParameter1 Then
							MasterList(CurrentFunction).Parameter1Control_CheckedListBox.SelectedIndex = i
						End If
						i = i + 1
					Next vItem
				End If
				
				If MasterList(CurrentFunction).Parameter2Visible = True Then
					MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Clear()
					i = 0
					For	Each vItem In MasterList(CurrentFunction).List2
						Call MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Add(vItem.Item)
						VB6.SetItemData(MasterList(CurrentFunction).Parameter2Control_CheckedListBox, i, vItem.Value)
						If vItem.Value = UserParameter2 Then
							MasterList(CurrentFunction).Parameter2Control_CheckedListBox.SelectedIndex = i
						End If
						i = i + 1
					Next vItem
				End If
				
			Case 13
				If MasterList(CurrentFunction).Parameter1Visible = True Then
					MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Clear()
					i = 0
					For	Each vItem In MasterList(CurrentFunction).List
						Call MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Add(vItem.Item)
						VB6.SetItemData(MasterList(CurrentFunction).Parameter1Control_CheckedListBox, i, vItem.Value)
						' An option is ticked when its bit is set in the starting value, so a
						' starting value of 5 ticks the options worth 4 and 1.
						If (vItem.Value And UserParameter1) = vItem.Value Then
							mItem = CByte(VB6.GetItemData(lstMSParam1, i))
							lstMSParam1.SetItemChecked(i, True)
							' ORs into whatever Parameter1 already holds, so bits set earlier in
							' this dialog session remain.
							MasterList(CurrentFunction).Parameter1 = MasterList(CurrentFunction).Parameter1 Or mItem
						End If
						i = i + 1
					Next vItem
				End If
				
				If MasterList(CurrentFunction).Parameter2Visible = True Then
					MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Clear()
					i = 0
					For	Each vItem In MasterList(CurrentFunction).List2
						Call MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Add(vItem.Item)
						VB6.SetItemData(MasterList(CurrentFunction).Parameter2Control_CheckedListBox, i, vItem.Value)
						If (vItem.Value And UserParameter2) = vItem.Value Then
							mItem = CByte(VB6.GetItemData(lstMSParam2, i))
							lstMSParam2.SetItemChecked(i, True)
							MasterList(CurrentFunction).Parameter2 = MasterList(CurrentFunction).Parameter2 Or mItem
						End If
						i = i + 1
					Next vItem
				End If
				
		End Select
		
LeaveFunction: 
		On Error Resume Next
		vItem = Nothing
		Exit Sub
ErrorHandler: 
		Resume LeaveFunction
	End Sub
	
	''' <summary>
	''' Rebuilds Parameter1 from scratch as the OR of every ticked option, for example ticking the
	''' 64 and 32 options gives 96.
	''' </summary>
	Private Sub lstMSParam1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMSParam1.Leave
		On Error Resume Next
		Dim i As Short
		Dim mValue As Byte
		Dim mItem As Byte
		
		For i = 0 To lstMSParam1.Items.Count - 1
			If lstMSParam1.GetItemChecked(i) = True Then
				mItem = CByte(VB6.GetItemData(lstMSParam1, i))
				mValue = mValue Or mItem
			End If
		Next 
		MasterList(CurrentFunction).Parameter1 = CByte(mValue)
	End Sub
	
	Private Sub lstMSParam2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMSParam2.Leave
		On Error Resume Next
		Dim i As Short
		Dim mValue As Byte
		Dim mItem As Byte
		
		For i = 0 To lstMSParam2.Items.Count - 1
			If lstMSParam2.GetItemChecked(i) = True Then
				mItem = CByte(VB6.GetItemData(lstMSParam2, i))
				mValue = mValue Or mItem
			End If
		Next 
		MasterList(CurrentFunction).Parameter2 = CByte(mValue)
	End Sub
	
	''' <summary>
	''' Stores the value of the chosen item; a cleared list gives no selection, the lookup fails and
	''' the error is ignored.
	''' </summary>
	Private Sub lstParameter1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstParameter1.SelectedIndexChanged
		On Error Resume Next
		MasterList(CurrentFunction).Parameter1 = VB6.GetItemData(lstParameter1, lstParameter1.SelectedIndex)
	End Sub
	
	Private Sub lstParameter2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstParameter2.SelectedIndexChanged
		On Error Resume Next
		MasterList(CurrentFunction).Parameter2 = VB6.GetItemData(lstParameter2, lstParameter2.SelectedIndex)
	End Sub
	
	''' <summary>
	''' Captures the box text as it was before the pressed key changes it.
	''' </summary>
	Private Sub txtParameter1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtParameter1.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
		On Error Resume Next
		
		OldValue = txtParameter1.Text
	End Sub
	
	''' <summary>
	''' Accepts the first value only if it is below 255 and lies inside one of the current
	''' function's ranges; for 9112B1 screen functions 72 is rejected because the ranges are 1 to 71
	''' and 73 to 135.
	''' </summary>
	Private Sub txtParameter1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParameter1.Leave
		On Error GoTo ErrorHandler
		Dim i As Short
		Dim bRangeOk As Boolean
		Dim iParam As Byte
		Dim vRange As clsRange
		bHideForm = True
		
		If txtParameter1.Text <> "" And Val(txtParameter1.Text) < 255 Then
			For	Each vRange In MasterList(CurrentFunction).Ranges
				If vRange.Min <= Val(txtParameter1.Text) And Val(txtParameter1.Text) <= vRange.Max Then
					bRangeOk = True
					Exit For
				End If
			Next vRange
		End If
		
		' A rejected or empty value beeps, empties the box and clears bHideForm, which keeps
		' cmdOK_Click from closing the dialog.
		If bRangeOk = False Then
			bHideForm = False
			Call Beep()
			mIsValid = False
			txtParameter1.Text = ""
		Else
			iParam = CByte(txtParameter1.Text)
			' Same one-based to zero-based shift as in cmdOK_Click, so both paths store the same
			' number.
			If (CurrentFunction = 3 Or CurrentFunction = 4) And iParam <> 0 Then iParam = iParam - 1
			MasterList(CurrentFunction).Parameter1 = iParam
		End If
		
LeaveFunction: 
		On Error Resume Next
		vRange = Nothing
		Exit Sub
' An error, including a function with no Ranges collection, leaves bHideForm at True.
ErrorHandler: 
		Resume LeaveFunction
	End Sub
	
	''' <summary>
	''' Checks the second value against the current function's ranges and stores it as typed, with
	''' no one-based shift.
	''' </summary>
	Private Sub txtParameter2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParameter2.Leave
		On Error GoTo ErrorHandler
		Dim i As Short
		Dim bRangeOk As Boolean
		Dim vRange As clsRange
		bHideForm = True
		
		If txtParameter2.Text <> "" And Val(txtParameter1.Text) < 255 Then
			For	Each vRange In MasterList(CurrentFunction).Ranges
				If vRange.Min <= txtParameter2.Text And txtParameter2.Text <= vRange.Max Then
					bRangeOk = True
					Exit For
				End If
			Next vRange
		End If
		
		If bRangeOk = False Then
			bHideForm = False
			Call Beep()
			mIsValid = False
			txtParameter2.Text = ""
		Else
			MasterList(CurrentFunction).Parameter2 = CInt(txtParameter2.Text)
		End If
		
LeaveFunction: 
		On Error Resume Next
		vRange = Nothing
		Exit Sub
ErrorHandler: 
		Resume LeaveFunction
	End Sub
	
	''' <summary>
	''' Loads the localized caption, button and label texts; labels 1 and 2 are replaced again when
	''' a function is selected.
	''' </summary>
	Private Sub VBLM_SetProperties()
		On Error Resume Next
		Me.Text = GetMultiString(1612)
		cmdCancel.Text = GetMultiString(119)
		cmdOK.Text = GetMultiString(101)
		Label1(2).Text = GetMultiString(1613)
		Label1(1).Text = GetMultiString(1614)
		Label1(0).Text = GetMultiString(1615)
		On Error GoTo 0
	End Sub
End Class
