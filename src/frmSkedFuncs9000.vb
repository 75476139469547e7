' Presents a modal dialog where the user picks a schedule function code and its one or two
' parameter bytes for the panel type the caller passes in. Display stores the caller's three bytes
' and panel type, builds the per-panel MasterList table through InitLists, fills List1 from it and
' preselects the row whose ItemData equals the incoming code. Selecting a row lays out the
' parameter area from that entry's ParameterType: range-checked text boxes, single-choice lists,
' or checked lists whose values are ORed into a bitmask. The edit handlers write results into the
' selected entry's Parameter1 and Parameter2. OK sets Status to 1 and hides the form, after which
' Display copies ItemData and both parameters back through its ByRef arguments.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
''' <summary>
''' Callers normally reach this form through DefInstance and then call Display. In the code shown,
''' Display is the only place that sets mPanelType and builds MasterList before the dialog appears.
''' </summary>
Friend Class frmSkedFuncs9000
	Inherits System.Windows.Forms.Form
#Region "Upgrade Support "
	''' <summary>
	''' Shared default instance. DefInstance creates it on demand and replaces it once the held form
	''' has been disposed.
	''' </summary>
	Private Shared m_vb6FormDefInstance As frmSkedFuncs9000
	''' <summary>
	''' Set True just around the constructor call in DefInstance and back to False right after it.
	''' </summary>
	Private Shared m_InitializingDefInstance As Boolean
	Public Shared Property DefInstance() As frmSkedFuncs9000
		Get
			' A new form is built when none exists yet or the held one is disposed. Otherwise the
			' same instance is returned, still holding the fields left from its last use.
			If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
				m_InitializingDefInstance = True
				m_vb6FormDefInstance = New frmSkedFuncs9000()
				m_InitializingDefInstance = False
			End If
			' Returns the held instance, whether it was just created or reused.
			DefInstance = m_vb6FormDefInstance
		End Get
		Set(ByVal Value As frmSkedFuncs9000)
			' Replaces the shared instance directly. Assigning Nothing makes the next Get build a
			' new form.
			m_vb6FormDefInstance = Value
		End Set
	End Property
#End Region
	'=========================================================
	'=========================================================
	'GLOBAL VARIABLES
	'=========================================================
	Private Status As Integer
	Private mSource As Object
	''' <summary>
	''' Caller's Byte2 as handed to Display, one higher for functions 3 and 4.
	''' List1_SelectedIndexChanged uses it to fill the text box, preselect a list row or check
	''' bitmask items.
	''' </summary>
	Private UserParameter1 As Object
	''' <summary>
	''' Caller's Byte3, used the same way to seed the second parameter control.
	''' </summary>
	Private UserParameter2 As Object
	''' <summary>
	''' Set True by cmdOK_Click and by the Leave handlers, and cleared when a typed value fails
	''' range validation. cmdOK_Click reads it to decide between hiding the dialog and keeping it
	''' open.
	''' </summary>
	Private bHideForm As Boolean
	'----------------------------------
	'PRIVATE LIST VARIABLE:
	'----------------------------------
	Private MasterList() As PrivateList
	''' <summary>
	''' Index into MasterList, always equal to List1.SelectedIndex, not the function code. Slots 0
	''' to 15 hold codes equal to their index, so the checks against 3, 4, 6 and 7 in the handlers
	''' rely on those slots keeping that order.
	''' </summary>
	Private CurrentFunction As Short
	Private mIsValid As Boolean
	''' <summary>
	''' Text of txtParameter1 as it was before the latest key press.
	''' </summary>
	Private OldValue As String
    ''' <summary>
    ''' Panel type received by Display. InitLists branches on it to decide which functions, bits,
    ''' ranges and list items exist, so it must be set before InitLists runs.
    ''' </summary>
    Private mPanelType As modPanelTypes.ePanelType

    '=========================================================
    'PRIVATE DECLARATIONS
    '=========================================================
    Private Structure PrivateList
        ''' <summary>
        ''' Function code shown as the row prefix and written back to Byte1. It equals the array
        ''' index for slots 0 to 15, and is 28 or 29 in the trailing slots.
        ''' </summary>
        Dim ItemData As Integer
        ''' <summary>
        ''' Text placed in List1: the code, two spaces and a localized caption.
        ''' </summary>
        Dim ListItem As String
        ''' <summary>
        ''' Result byte for the first parameter. Depending on ParameterType it is a typed number
        ''' (one lower for functions 3 and 4), a selected list value, or an OR of checked bit
        ''' values.
        ''' </summary>
        Dim Parameter1 As Integer
        ''' <summary>
        ''' Result byte for the second parameter, filled the same way from the second control.
        ''' </summary>
        Dim Parameter2 As Integer
        ''' <summary>
        ''' Inclusive Min/Max pairs a typed value must fall in. A value is accepted if any single
        ''' range contains it.
        ''' </summary>
        Dim Ranges As clsRanges
        ''' <summary>
        ''' Released in the Closed handler together with Ranges.
        ''' </summary>
        Dim Ranges2 As clsRanges
        ''' <summary>
        ''' Choices for the first parameter. Each item carries a caption and a value: either a whole
        ''' code picked as one choice (ParameterType 0) or a single bit (ParameterType 13).
        ''' </summary>
        Dim List As clsListItems
        ''' <summary>
        ''' Choices for the second parameter, used only when Parameter2Visible is True.
        ''' </summary>
        Dim List2 As clsListItems
        Dim StepValue As Short
        Dim Description As String
        ''' <summary>
        ''' List control for the first parameter. When set, List1_SelectedIndexChanged shows it
        ''' according to Parameter1Visible and adds Parameter1Title to the label.
        ''' </summary>
        Dim Parameter1Control_CheckedListBox As System.Windows.Forms.ListBox
        ''' <summary>
        ''' Text box for the first parameter. It is shown only for ParameterType 8 entries that are
        ''' enabled and have Parameter1Visible set.
        ''' </summary>
        Dim Parameter1Control_TextBox As System.Windows.Forms.TextBox
        ''' <summary>
        ''' List control for the second parameter, handled like the first but with Parameter2Visible
        ''' and Parameter2Title.
        ''' </summary>
        Dim Parameter2Control_CheckedListBox As System.Windows.Forms.ListBox
        ''' <summary>
        ''' Text box for the second parameter, shown under the same ParameterType 8 rules with
        ''' Parameter2Visible.
        ''' </summary>
        Dim Parameter2Control_TextBox As System.Windows.Forms.TextBox
        ''' <summary>
        ''' Whether the first parameter editor is shown. For ParameterType 0 and 13 it also decides
        ''' whether the list is filled at all.
        ''' </summary>
        Dim Parameter1Visible As Boolean
        Dim Parameter2Visible As Boolean
        ''' <summary>
        ''' Picks the editor in List1_SelectedIndexChanged: 8 uses text boxes with range checks, 0 a
        ''' single-choice list, and 13 checked lists ORed into a bitmask. Any other value shows no
        ''' parameter control.
        ''' </summary>
        Dim ParameterType As Short
        ''' <summary>
        ''' Read only for ParameterType 8. When False, no text box is shown even if
        ''' Parameter1Visible is True.
        ''' </summary>
        Dim Enabled_Renamed As Boolean
        ''' <summary>
        ''' Appended to the localized label when the entry has a list control for that parameter.
        ''' Entries without one show the bare label.
        ''' </summary>
        Dim Parameter1Title As String
        Dim Parameter2Title As String
    End Structure
    ''' <summary>
    ''' Rebuilds MasterList for the current mPanelType, replacing any earlier table and parameter
    ''' values. Slots 0 to 15 hold codes 0 to 15 for every panel, though some lists and ranges vary.
    ''' The tail depends on the panel: pnl7212GV2 gets codes 28 and 29 (18 entries); six panel types
    ''' get codes 16 to 24 then 28 and 29 (27 entries); all other types get 16, 17, 28 and 29 (20
    ''' entries).
    ''' </summary>
    Private Function InitLists() As Integer

        ' Any runtime error jumps straight to ErrExit, which only releases objList. The function
        ' then returns its default 0, and MasterList may be only partly filled.
        On Error GoTo ErrExit

        ' Receives the result of each Ranges.Add call and is released at ErrExit.
        Dim objList As clsRange

        ' Allocates slots 0 to 26 for the largest table. Branches further down trim it with ReDim
        ' Preserve to 18 or 20 entries for smaller panels.
        ReDim MasterList(26)

        ' Entry 0 is disabled and has no visible parameter controls, so selecting it leaves the
        ' parameter area empty.
        With MasterList(0)
            .ItemData = 0
            .ListItem = "0  " & GetMultiString(1616) '"Off or Exit"
            .Enabled_Renamed = False
            .Parameter1 = 0
            .Parameter2 = 0
            .ParameterType = 8
            .Parameter1Visible = False
            .Parameter2Visible = False
            .Parameter1Title = ""
            .Parameter2Title = ""
        End With

        ' Function 1 edits a bitmask through lstMSParam1. A caller byte of 192 checks the first
        ' two items, worth 128 and 64.
        With MasterList(1)
            .ItemData = 1
            .ListItem = "1  " & GetMultiString(1617) '"Leave individual bits/outputs as is"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' pnl7212GV2 gets only the four high bits (128, 64, 32 and 16). Every other panel gets
            ' all eight bits down to 1.
            If mPanelType = modPanelTypes.ePanelType.pnl7212GV2 Then
                .List = New clsListItems
                .List.Add("1", GetMultiString(1618), CShort(128)) '"Yes- Multiple Dialer Cards"
                .List.Add("2", GetMultiString(1619), CShort(64)) '"Yes- Auxillar Reports"
                .List.Add("3", GetMultiString(1620), CShort(32)) '"Yes- Auto Temp Range"
                .List.Add("4", GetMultiString(1621), CShort(16)) '"Yes- Auto Output Proveabling"
            Else
                .List = New clsListItems
                .List.Add("1", GetMultiString(1618), CShort(128)) '"Yes- Multiple Dialer Cards"
                .List.Add("2", GetMultiString(1619), CShort(64)) '"Yes- Auxillar Reports"
                .List.Add("3", GetMultiString(1620), CShort(32)) '"Yes- Auto Temp Range"
                .List.Add("4", GetMultiString(1621), CShort(16)) '"Yes- Auto Output Proveabling"
                .List.Add("5", GetMultiString(1622), CShort(8)) '"Yes- Anti Tech Ten"
                .List.Add("6", GetMultiString(1623), CShort(4)) '"Yes- Temperature Display °C"
                .List.Add("7", GetMultiString(1624), CShort(2)) '"Yes- Trilon Screen Enable"
                .List.Add("8", GetMultiString(1625), CShort(1)) '"Yes- Trilon Event Enable"
            End If
            .Parameter1Control_CheckedListBox = Me.lstMSParam1
            .Parameter1Control_TextBox = Me.txtParameter2
            .ParameterType = 13
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1626) '"Parameter 1:  Sets bits on"
            .Parameter2Title = ""
        End With
        ' Function 2 uses the same bit list as function 1, split by panel type the same way. Only
        ' the row code and caption differ.
        With MasterList(2)
            .ItemData = 2
            .ListItem = "2  " & GetMultiString(1627) '"Selectively clear the bits specified"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            If mPanelType = modPanelTypes.ePanelType.pnl7212GV2 Then
                .List = New clsListItems
                .List.Add("1", GetMultiString(1618), CShort(128)) '"Yes- Multiple Dialer Cards"
                .List.Add("2", GetMultiString(1619), CShort(64)) '"Yes- Auxillar Reports"
                .List.Add("3", GetMultiString(1620), CShort(32)) '"Yes- Auto Temp Range"
                .List.Add("4", GetMultiString(1621), CShort(16)) '"Yes- Auto Output Proveabling"
             Else
                .List = New clsListItems
                .List.Add("1", GetMultiString(1618), CShort(128)) '"Yes- Multiple Dialer Cards"
                .List.Add("2", GetMultiString(1619), CShort(64)) '"Yes- Auxillar Reports"
                .List.Add("3", GetMultiString(1620), CShort(32)) '"Yes- Auto Temp Range"
                .List.Add("4", GetMultiString(1621), CShort(16)) '"Yes- Auto Output Proveabling"
                .List.Add("5", GetMultiString(1622), CShort(8)) '"Yes- Anti Tech Ten"
                .List.Add("6", GetMultiString(1623), CShort(4)) '"Yes- Temperature Display °C"
                .List.Add("7", GetMultiString(1624), CShort(2)) '"Yes- Trilon Screen Enable"
                .List.Add("8", GetMultiString(1625), CShort(1)) '"Yes- Trilon Event Enable"
            End If
            .Parameter1Control_CheckedListBox = Me.lstMSParam1
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 13
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1626) '"Parameter 1:  Indicates which option bits"
            .Parameter2Title = ""
        End With
        With MasterList(3)
            .ItemData = 3
            .ListItem = "3  " & GetMultiString(1628) '"Set something on for __ minutes"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Valid minute ranges per panel, each added with a key plus an inclusive Min and Max.
            ' For pnl9412, 128 falls between the two ranges, so typing 128 is rejected while 127
            ' and 129 pass. A panel type not listed leaves Ranges empty, so every typed value
            ' fails.
            .Ranges = New clsRanges

            Select Case mPanelType
                Case modPanelTypes.ePanelType.pnl9412
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl9412GV2
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl9112
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl7412
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7412GV2
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7212
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7212GV2
                    ' pnl7212GV2 allows 1 to 40 only, the narrowest range in this list.
                    objList = .Ranges.Add("1", 1, 40)
                Case modPanelTypes.ePanelType.pnl5900
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl5800
                    objList = .Ranges.Add("1", 1, 75)
            End Select
            .Parameter1Control_TextBox = Me.txtParameter1
            .Parameter2Control_TextBox = Me.txtParameter2
            ' ParameterType 8 routes this entry to txtParameter1. Because its index is 3, the
            ' typed number is stored one lower: 10 typed becomes 9.
            .ParameterType = 8
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1629) '"Parameter 1:  Minutes"
            .Parameter2Title = ""
        End With
        With MasterList(4)
            .ItemData = 4
            .ListItem = "4  " & GetMultiString(1630) '"Set something off for __ minutes"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Function 4 uses the same panel ranges and the same minus-one storage as function 3.
            .Ranges = New clsRanges

            Select Case mPanelType
                Case modPanelTypes.ePanelType.pnl9412
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl9412GV2
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl9112
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl7412
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7412GV2
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7212
                    objList = .Ranges.Add("1", 1, 75)
                Case modPanelTypes.ePanelType.pnl7212GV2
                    objList = .Ranges.Add("1", 1, 40)
                Case modPanelTypes.ePanelType.pnl5900
                    objList = .Ranges.Add("1", 1, 127)
                    objList = .Ranges.Add("2", 129, 247)
                Case modPanelTypes.ePanelType.pnl5800
                    objList = .Ranges.Add("1", 1, 75)
            End Select
            .Parameter1Control_TextBox = Me.txtParameter1
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 8
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1629) '"Parameter 1:  Minutes"
            .Parameter2Title = ""
        End With
        With MasterList(5)
            .ItemData = 5
            .ListItem = "5  " & GetMultiString(1631) '"Toggle bits"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' The full eight-bit list is built for every panel type.
            .List = New clsListItems
            .List.Add("1", GetMultiString(1618), CShort(128)) '"Yes- Multiple Dialer Cards"
            .List.Add("2", GetMultiString(1619), CShort(64)) '"Yes- Auxillar Reports"
            .List.Add("3", GetMultiString(1620), CShort(32)) '"Yes- Auto Temp Range"
            .List.Add("4", GetMultiString(1621), CShort(16)) '"Yes- Auto Output Proveabling"
            .List.Add("5", GetMultiString(1622), CShort(8)) '"Yes- Anti Tech Ten"
            .List.Add("6", GetMultiString(1623), CShort(4)) '"Yes- Temperature Display °C"
            .List.Add("7", GetMultiString(1624), CShort(2)) '"Yes- Trilon Screen Enable"
            .List.Add("8", GetMultiString(1625), CShort(1)) '"Yes- Trilon Event Enable"
            ' For pnl7212GV2, pnl7412GV2 and pnl9412GV2, the empty Then branch leaves
            ' Parameter1Control_CheckedListBox unset, so no list is attached for function 5 on
            ' those panels.
            If mPanelType = modPanelTypes.ePanelType.pnl7212GV2 Or mPanelType = modPanelTypes.ePanelType.pnl7412GV2 Or mPanelType = modPanelTypes.ePanelType.pnl9412GV2 Then
            Else
                .Parameter1Control_CheckedListBox = Me.lstMSParam1
            End If
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 13
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1626) '"Parameter 1:  Indicates which bits to toggle"
            .Parameter2Title = ""
        End With
        With MasterList(6)
            .ItemData = 6
            .ListItem = "6  " & GetMultiString(997) '"Zone Alarms Only"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Zone numbers form a single range starting at 1: up to 128, 64 or 24 depending on
            ' panel. Unlisted panel types get an empty range set, so no entry passes.
            .Ranges = New clsRanges

            Select Case mPanelType
                Case modPanelTypes.ePanelType.pnl9412
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl9412GV2
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl9112
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl7412
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7412GV2
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7212
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7212GV2
                    objList = .Ranges.Add("1", 1, 24)
                Case modPanelTypes.ePanelType.pnl5900
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl5800
                    objList = .Ranges.Add("1", 1, 64)
            End Select
            .Parameter1Control_TextBox = Me.txtParameter1
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 8
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1492) '"Parameter 1:  Zone"
            .Parameter2Title = ""
        End With
        With MasterList(7)
            .ItemData = 7
            .ListItem = "7  " & GetMultiString(996) '"Zone Alarms and Fire Drills"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Function 7 uses the same zone ranges as function 6 and the same text-box editing
            ' without the minus-one adjustment.
            .Ranges = New clsRanges

            Select Case mPanelType
                Case modPanelTypes.ePanelType.pnl9412
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl9412GV2
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl9112
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl7412
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7412GV2
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7212
                    objList = .Ranges.Add("1", 1, 64)
                Case modPanelTypes.ePanelType.pnl7212GV2
                    objList = .Ranges.Add("1", 1, 24)
                Case modPanelTypes.ePanelType.pnl5900
                    objList = .Ranges.Add("1", 1, 128)
                Case modPanelTypes.ePanelType.pnl5800
                    objList = .Ranges.Add("1", 1, 64)
            End Select
            .Parameter1Control_TextBox = Me.txtParameter1
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 8
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1492) '"Parameter 1:  Zone"
            .Parameter2Title = ""
        End With
        With MasterList(8)
            .ItemData = 8
            .ListItem = "8  " & GetMultiString(1632) '"Not Used"
            ' Function 8 is disabled and shows no parameter controls.
            .Enabled_Renamed = False
            .Parameter1 = 0
            .Parameter2 = 0
            .ParameterType = 8
            .Parameter1Visible = False
            .Parameter2Visible = False
            .Parameter1Title = ""
            .Parameter2Title = ""
        End With
        With MasterList(9)
            .ItemData = 9
            .ListItem = "9  " & GetMultiString(1633) '"Specific Dialer Numbers Only"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Two yes/no lists whose items carry the values 1 and 0. The row whose value equals
            ' the caller's byte is preselected, so a byte of 1 selects the first item and 0 the
            ' second.
            .List = New clsListItems
            .List.Add("1", GetMultiString(743), 1) '"Yes"
            .List.Add("2", GetMultiString(744), 0) '"No"
            .List2 = New clsListItems
            .List2.Add("1", GetMultiString(743), 1) '"Yes"
            .List2.Add("2", GetMultiString(744), 0) '"No"
            .Parameter1Control_CheckedListBox = Me.lstParameter1
            .Parameter2Control_CheckedListBox = Me.lstParameter2
            .ParameterType = 0
            .Parameter1Visible = True
            .Parameter2Visible = True
            .Parameter1Title = GetMultiString(1634) '"Parameter 1: Specifc dialer # A"
            .Parameter2Title = GetMultiString(1635) '"Parameter 2: Specific dialer # B"
        End With
        With MasterList(10)
            .ItemData = 10
            .ListItem = "10  " & GetMultiString(1636) '"Allow daily phone tests"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' A single yes/no list. Parameter2Visible is False, so Parameter2 stays at the 0 set
            ' here unless something else writes it.
            .List = New clsListItems
            .List.Add("1", GetMultiString(743), 1) '"Yes"
            .List.Add("2", GetMultiString(744), 0) '"No"
            .Parameter1Control_CheckedListBox = Me.lstParameter1
            .Parameter2Control_CheckedListBox = Me.lstParameter2
            .ParameterType = 0
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1634) '"Parameter 1:  Specifc dialer # A"
            .Parameter2Title = ""
        End With
        With MasterList(11)
            .ItemData = 11
            .ListItem = "11  " & GetMultiString(1637) '"Set Weekly Test Day"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Day items carry values 1 to 8 and month items start at 128. For example, the fourth
            ' month item stores 131.
            .List = New clsListItems
            .List.Add("1", GetMultiString(1638), 1) '"Sun"
            .List.Add("2", GetMultiString(1639), 2) '"Mon"
            .List.Add("3", GetMultiString(1640), 3) '"Tue"
            .List.Add("4", GetMultiString(1641), 4) '"Wed"
            .List.Add("5", GetMultiString(1642), 5) '"Thu"
            .List.Add("6", GetMultiString(1643), 6) '"Fri"
            .List.Add("7", GetMultiString(1644), 7) '"Sat"
            .List.Add("8", GetMultiString(1645), 8) '"Never"
            .List2 = New clsListItems
            .List2.Add("1", GetMultiString(1646), 128) '"Jan"
            .List2.Add("2", GetMultiString(1647), 129) '"Feb"
            .List2.Add("3", GetMultiString(1648), 130) '"Mar"
            .List2.Add("4", GetMultiString(1649), 131) '"Apr"
            ' Only pnl9412, pnl9412GV2, pnl9112 and pnl5900 get the month items from 132 to 143.
            ' Other panels offer only 128 to 131, so a caller byte of 135 on them matches no row
            ' and nothing is preselected.
            If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl9112) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                .List2.Add("5", GetMultiString(1650), 132) '"May"
                .List2.Add("6", GetMultiString(1651), 133) '"Jun"
                .List2.Add("7", GetMultiString(1652), 134) '"Jul"
                .List2.Add("8", GetMultiString(1653), 135) '"Aug"
                .List2.Add("9", GetMultiString(1654), 136) '"Sep"
                .List2.Add("10", GetMultiString(1655), 137) '"Oct"
                .List2.Add("11", GetMultiString(1656), 138) '"Nov"
                .List2.Add("12", GetMultiString(1657), 139) '"Dec"
                .List2.Add("13", GetMultiString(1658), 140) '"Alternate"
                .List2.Add("14", GetMultiString(1659), 141) '"Even"
                .List2.Add("15", GetMultiString(1660), 142) '"Odd"
                .List2.Add("16", GetMultiString(1661), 143) '"Every 30 Days"
            End If
            .Parameter1Control_CheckedListBox = Me.lstParameter1
            .Parameter2Control_CheckedListBox = Me.lstParameter2
            .ParameterType = 0
            .Parameter1Visible = True
            .Parameter2Visible = True
            .Parameter1Title = GetMultiString(1662) '"Parameter 1:  If not every 30 days then test day of week"
            .Parameter2Title = GetMultiString(1663) '"Parameter 2:  If not every 30 days then month"
        End With
        ' Entry 12 is disabled, so ParameterType 8 shows no text box even though Parameter1Visible
        ' is True.
        With MasterList(12)
            .ItemData = 12
            .ListItem = "12  " & GetMultiString(1616) '"Off or Exit"
            .Enabled_Renamed = False
            .Parameter1 = 0
            .Parameter2 = 0
            .List = New clsListItems
            .ParameterType = 8
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1664) '"Parameter 1:  Not used"
            .Parameter2Title = ""
        End With
        ' Entries 13 and 14 are enabled but hide both parameters, so no parameter control appears
        ' for them.
        With MasterList(13)
            .ItemData = 13
            .ListItem = "13  " & GetMultiString(1665) '"Not Used"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            .ParameterType = 8
            .Parameter1Visible = False
            .Parameter2Visible = False
            .Parameter1Title = ""
            .Parameter2Title = ""
        End With
        With MasterList(14)
            .ItemData = 14
            .ListItem = "14  " & GetMultiString(1666) '"Not Used"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            .ParameterType = 8
            .Parameter1Visible = False
            .Parameter2Visible = False
            .Parameter1Title = ""
            .Parameter2Title = ""
        End With
        With MasterList(15)
            .ItemData = 15
            .ListItem = "15  " & GetMultiString(1667) '"Set oup 1 to 4 form &H80 to &H08"
            .Enabled_Renamed = True
            .Parameter1 = 0
            .Parameter2 = 0
            ' Eight bit items from 128 down to 1, edited as a checked bitmask. For example,
            ' checking the items worth 128 and 4 yields 132.
            .List = New clsListItems
            .List.Add("1", GetMultiString(1668), CShort(128)) '"Beep"
            .List.Add("2", GetMultiString(1669), CShort(64)) '"Remote Release Arm/Disarm"
            .List.Add("3", GetMultiString(1670), CShort(32)) '"Report Open"
            .List.Add("4", GetMultiString(1671), CShort(16)) '"Report False Holdup"
            .List.Add("5", GetMultiString(1672), CShort(8)) '"Report Open with Refresh"
            .List.Add("6", GetMultiString(1673), CShort(4)) '"Report Fire Supervision"
            .List.Add("7", GetMultiString(1674), CShort(2)) '"Report User #16 as Boss O.C."
            .List.Add("8", GetMultiString(1675), CShort(1)) '"Turn off zip report after 1 verification"
            .Parameter1Control_CheckedListBox = Me.lstMSParam1
            .Parameter2Control_TextBox = Me.txtParameter2
            .ParameterType = 13
            .Parameter1Visible = True
            .Parameter2Visible = False
            .Parameter1Title = GetMultiString(1676) '"Parameter 1:  Alarm input <OR>'s into 1 when closed"
            .Parameter2Title = ""
        End With

        ' pnl7212GV2 ends the table with codes 28 and 29 in slots 16 and 17. From slot 16 on, the
        ' array index no longer equals ItemData.
        If mPanelType = modPanelTypes.ePanelType.pnl7212GV2 Then
            With MasterList(16)
                .ItemData = 28
                .ListItem = "28  " & GetMultiString(1710) '"(Auto) Input dialer unless latchkey disarm-7.10 only"
                .Enabled_Renamed = True
                .Parameter1 = 0
                .Parameter2 = 0
                .List = New clsListItems
                .List.Add("1", GetMultiString(743), 1) '"Yes"
                .List.Add("2", GetMultiString(744), 0) '"No"
                .Parameter1Control_CheckedListBox = Me.lstParameter1
                .Parameter2Control_TextBox = Me.txtParameter2
                .ParameterType = 0
                .Parameter1Visible = True
                .Parameter2Visible = False
                .Parameter1Title = GetMultiString(1711) '"Parameter 1:  Specific dialer # A"
                .Parameter2Title = ""
            End With
            With MasterList(17)
                .ItemData = 29
                .ListItem = "29  " & GetMultiString(1712) '"Disable keypad silent alarm message"
                .Enabled_Renamed = True
                .Parameter1 = 0
                .Parameter2 = 0
                .List = New clsListItems
                .List.Add("1", GetMultiString(743), 1) '"Yes"
                .List.Add("2", GetMultiString(744), 0) '"No"
                .Parameter1Control_CheckedListBox = Me.lstParameter1
                .Parameter2Control_TextBox = Me.txtParameter2
                .ParameterType = 0
                .Parameter1Visible = True
                .Parameter2Visible = False
                .Parameter1Title = GetMultiString(1711)   '"Parameter 1:  Specific dialer # A"
                .Parameter2Title = ""
            End With
            ' Trims the table to slots 0 to 17, so List1 shows 18 functions. Preserve keeps the
            ' entries already built.
            ReDim Preserve MasterList(17)

        Else

            ' Codes 16 and 17 use two checked lists: List holds bits 64 down to 1 and List2 holds
            ' bits 128 down to 2. So these lists never set bit 128 in the first parameter or bit 1
            ' in the second.
            With MasterList(16)
                .ItemData = 16
                .ListItem = "16  " & GetMultiString(1677) '"More Output Bits"
                .Enabled_Renamed = True
                .Parameter1 = 0
                .Parameter2 = 0
                .List = New clsListItems
                .List.Add("1", GetMultiString(1678), CShort(64)) '"Remote zone reset"
                .List.Add("2", GetMultiString(1679), CShort(32)) '"Invert remote alarm reset"
                .List.Add("3", GetMultiString(1680), CShort(16)) '"Dialer inhibit"
                .List.Add("4", GetMultiString(1681), CShort(8)) '"Panel lockup when opening detected"
                .List.Add("5", GetMultiString(1682), CShort(4)) '"Disable LCD Power Save"
                .List.Add("6", GetMultiString(1683), CShort(2)) '"Activate outputs lockup when opening detected"
                .List.Add("7", GetMultiString(1684), CShort(1)) '"7212 initialized on battery"
                .List2 = New clsListItems
                .List2.Add("1", GetMultiString(1685), CShort(128)) '"Unused"
                .List2.Add("2", GetMultiString(1686), CShort(64)) '"Unused"
                .List2.Add("3", GetMultiString(1687), CShort(32)) '"Unused"
                .List2.Add("4", GetMultiString(1688), CShort(16)) '"Unused"
                .List2.Add("5", GetMultiString(1689), CShort(8)) '"Unused"
                .List2.Add("6", GetMultiString(1690), CShort(4)) '"Unused"
                .List2.Add("7", GetMultiString(1691), CShort(2)) '"Unused"

                ' These are the only entries whose second parameter is a bitmask, edited in
                ' lstMSParam2.
                .Parameter1Control_CheckedListBox = Me.lstMSParam1
                .Parameter2Control_CheckedListBox = Me.lstMSParam2
                .ParameterType = 13
                .Parameter1Visible = True
                .Parameter2Visible = True
                .Parameter1Title = GetMultiString(1692)   '"Parameter 1: Toggled on (Bits to close relay)"
                .Parameter2Title = GetMultiString(1692)   '"Parameter 2: Toggled off (Bits to open relay)"
            End With

            With MasterList(17)
                .ItemData = 17
                .ListItem = "17  " & GetMultiString(1693)    '"More Output Bits"
                .Enabled_Renamed = True
                .Parameter1 = 0
                .Parameter2 = 0
                .List = New clsListItems
                .List.Add("1", GetMultiString(1678), CShort(64))   '"Remote zone reset"
                .List.Add("2", GetMultiString(1679), CShort(32))   '"Invert remote alarm reset"
                .List.Add("3", GetMultiString(1680), CShort(16))   '"Dialer inhibit"
                .List.Add("4", GetMultiString(1681), CShort(8))   '"Panel lockup when opening detected"
                .List.Add("5", GetMultiString(1682), CShort(4))   '"Disable LCD Power Save"
                .List.Add("6", GetMultiString(1683), CShort(2))   '"Activate outputs lockup when opening detected"
                .List.Add("7", GetMultiString(1684), CShort(1))   '"7212 initialized on battery"
                .List2 = New clsListItems
                .List2.Add("1", GetMultiString(1685), CShort(128))   '"Unused"
                .List2.Add("2", GetMultiString(1686), CShort(64))   '"Unused"
                .List2.Add("3", GetMultiString(1687), CShort(32))   '"Unused"
                .List2.Add("4", GetMultiString(1688), CShort(16))   '"Unused"
                .List2.Add("5", GetMultiString(1689), CShort(8))   '"Unused"
                .List2.Add("6", GetMultiString(1690), CShort(4))   '"Unused"
                .List2.Add("7", GetMultiString(1691), CShort(2))   '"Unused"
                .Parameter1Control_CheckedListBox = Me.lstMSParam1
                .Parameter2Control_CheckedListBox = Me.lstMSParam2
                .ParameterType = 13
                .Parameter1Visible = True
                .Parameter2Visible = True
                .Parameter1Title = GetMultiString(1692)   '"Parameter 1: Toggled on (Bits to close relay)"
                .Parameter2Title = GetMultiString(1692)   '"Parameter 2: Toggled off (Bits to open relay)"

            End With

            ' These six panel types get codes 18 through 24 plus 28 and 29, filling all 27 slots.
            ' pnl7212, pnl9112 and any other type go to the Else branch.
            If mPanelType = modPanelTypes.ePanelType.pnl9412 Or mPanelType = modPanelTypes.ePanelType.pnl9412GV2 Or mPanelType = modPanelTypes.ePanelType.pnl7412 Or mPanelType = modPanelTypes.ePanelType.pnl7412GV2 Or mPanelType = modPanelTypes.ePanelType.pnl5900 Or mPanelType = modPanelTypes.ePanelType.pnl5800 Then

                With MasterList(18)
                    .ItemData = 18
                    .ListItem = "18  " & GetMultiString(1694)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    ' Bits 32 and 16 are added for pnl9412, pnl9412GV2, pnl5900 and pnl5800, and
                    ' bits 8 down to 1 only for the first three. As a result, pnl7412 and
                    ' pnl7412GV2 see just bits 128 and 64, and pnl5800 sees four bits.
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With

                ' Codes 19 through 24 repeat the list and panel conditions of code 18. Only the
                ' row code and caption differ.
                With MasterList(19)
                    .ItemData = 19
                    .ListItem = "19  " & GetMultiString(1704)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""

                End With

                With MasterList(20)
                    .ItemData = 20
                    .ListItem = "20  " & GetMultiString(1705)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With

                With MasterList(21)
                    .ItemData = 21
                    .ListItem = "21  " & GetMultiString(1706)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With

                With MasterList(22)
                    .ItemData = 22
                    .ListItem = "22  " & GetMultiString(1707)    '"More Output Bits
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With

                With MasterList(23)
                    .ItemData = 23
                    .ListItem = "23  " & GetMultiString(1708)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With
                With MasterList(24)
                    .ItemData = 24
                    .ListItem = "24  " & GetMultiString(1709)    '"More Output Bits"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(1695), CShort(128))   '"Global Arming"
                    .List.Add("2", GetMultiString(1696), CShort(64))   '"Global day zone"
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Or (mPanelType = modPanelTypes.ePanelType.pnl5800) Then
                        .List.Add("3", GetMultiString(1697), CShort(32))   '"1 Event=4 alarms"
                        .List.Add("4", GetMultiString(1698), CShort(16))   '"2 Events -4 alarms- trilon"
                    End If
                    If (mPanelType = modPanelTypes.ePanelType.pnl9412) Or (mPanelType = modPanelTypes.ePanelType.pnl9412GV2) Or (mPanelType = modPanelTypes.ePanelType.pnl5900) Then
                        .List.Add("5", GetMultiString(1699), CShort(8))   '"Event#1 starts modem"
                        .List.Add("6", GetMultiString(1700), CShort(4))   '"Same event after 1/2 hour delay starts modem"
                        .List.Add("7", GetMultiString(1701), CShort(2))   '"Any single event starts modem"
                        .List.Add("8", GetMultiString(1702), CShort(1))   '"Any 2 events 1/2 hour apart starts modem"
                    End If
                    .Parameter1Control_CheckedListBox = Me.lstMSParam1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 13
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1703)     '"Parameter 1:  Toggled on"
                    .Parameter2Title = ""
                End With

                ' Slots 25 and 26 carry codes 28 and 29, so in this layout the code is three more
                ' than the slot index.
                With MasterList(25)
                    .ItemData = 28
                    .ListItem = "28  " & GetMultiString(1710)   '"(Auto) Input dialer unless latchkey disarm-8.20"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(743), 1) '"Yes"
                    .List.Add("2", GetMultiString(744), 0) '"No"
                    .Parameter1Control_CheckedListBox = Me.lstParameter1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 0
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1711)     '" Parameter 1:  Specific dialer # A"
                    .Parameter2Title = ""
                End With
                With MasterList(26)
                    .ItemData = 29
                    .ListItem = "29  " & GetMultiString(1712)   '"Disable keypad silent alarm message"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(743), 1) '"Yes"
                    .List.Add("2", GetMultiString(744), 0) '"No"
                    .Parameter1Control_CheckedListBox = Me.lstParameter1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 0
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1711)     '"Parameter 1:  Specific dialer # A"
                    .Parameter2Title = ""
                End With
            Else
                ' The remaining panel types place codes 28 and 29 in slots 18 and 19, after codes
                ' 16 and 17.
                With MasterList(18)
                    .ItemData = 28
                    .ListItem = "28  " & GetMultiString(1710)   '"(Auto) Input dialer unless latchkey disarm-GV2 only"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(743), 1) '"Yes"
                    .List.Add("2", GetMultiString(744), 0) '"No"
                    .Parameter1Control_CheckedListBox = Me.lstParameter1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 0
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1711)         '" Parameter 1:  Specific dialer # A"
                    .Parameter2Title = ""

                End With

                With MasterList(19)
                    .ItemData = 29
                    .ListItem = "29  " & GetMultiString(1712)       '"Disable keypad silent alarm message"
                    .Enabled_Renamed = True
                    .Parameter1 = 0
                    .Parameter2 = 0
                    .List = New clsListItems
                    .List.Add("1", GetMultiString(743), 1) '"Yes"
                    .List.Add("2", GetMultiString(744), 0) '"No"
                    .Parameter1Control_CheckedListBox = Me.lstParameter1
                    .Parameter2Control_TextBox = Me.txtParameter2
                    .ParameterType = 0
                    .Parameter1Visible = True
                    .Parameter2Visible = False
                    .Parameter1Title = GetMultiString(1711)         '"Parameter 1:  Specific dialer # A"
                    .Parameter2Title = ""
                End With
                ' Keeps slots 0 to 19, giving 20 functions.
                ReDim Preserve MasterList(19)
            End If
        End If

' Reached both after a normal build and on any error.
ErrExit:
        On Error Resume Next
        'UPGRADE_NOTE: Object objList may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        objList = Nothing
        Exit Function

ErrHandler: 
        InitLists = Err.Number
        Resume ErrExit

    End Function
    ''' <summary>
    ''' Shows the dialog modally. Returns 0 when OK ended it, after writing the chosen code and
    ''' parameters back through Byte1, Byte2 and Byte3. Returns 1 on Cancel or any other close,
    ''' leaving the arguments unchanged. If a runtime error is raised, it returns the error number
    ''' instead. The panel type decides which functions, lists and ranges are offered.
    ''' </summary>
    Public Function Display(ByRef Byte1 As Object, ByRef Byte2 As Object, ByRef Byte3 As Object, ByRef PanelType As modPanelTypes.ePanelType) As Integer

        Dim ListIndex As Short
        Dim SelectedFunction As Short

        On Error GoTo ErrHandler
        ' Localized captions are set before the list is built. List1_SelectedIndexChanged later
        ' replaces the two parameter labels.
        Call VBLM_SetProperties()

        ' Must come before InitLists, which reads mPanelType to shape the table.
        mPanelType = PanelType

        ' The caller's bytes are kept separately from MasterList. Each time a row is selected its
        ' editor is seeded from these originals, not from earlier edits.
        UserParameter1 = Byte2
        UserParameter2 = Byte3
        ' Functions 3 and 4 are shown one higher than the stored byte, the inverse of the minus
        ' one applied on save. Byte2 = 9 shows 10, and confirming 10 unchanged stores 9 again.
        If Byte1 = 3 Or Byte1 = 4 Then UserParameter1 = Byte2 + 1

        ' Rebuilds MasterList for mPanelType, discarding entries and parameter values from any
        ' earlier call on this instance.
        InitLists()
        List1.Items.Clear()

        ' Each row's ItemData is the function code, not the index. SelectedFunction stays 0 when
        ' no entry matches Byte1, so an unknown code opens on row 0.
        For ListIndex = 0 To UBound(MasterList)
            List1.Items.Add((MasterList(ListIndex).ListItem))
            VB6.SetItemData(List1, ListIndex, MasterList(ListIndex).ItemData)
            'UPGRADE_WARNING: Couldn't resolve default property of object MasterList().ItemData. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            'UPGRADE_WARNING: Couldn't resolve default property of object Byte1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            If MasterList(ListIndex).ItemData = Byte1 Then SelectedFunction = ListIndex
        Next ListIndex
        ' Changing the selection raises List1_SelectedIndexChanged, which lays out and seeds the
        ' parameter controls before the form appears.
        List1.SelectedIndex = SelectedFunction
        ' Blocks until cmdOK_Click or cmdCancel_Click hides the form, or until it is closed.
        ' Status then tells which path ended the dialog.
        Me.ShowDialog()

        ' Only Status 1, set by cmdOK_Click, copies values out.
        If Status = 1 Then
            'UPGRADE_WARNING: Couldn't resolve default property of object Byte1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Byte1 = MasterList(CurrentFunction).ItemData
            Byte2 = MasterList(CurrentFunction).Parameter1
            Byte3 = MasterList(CurrentFunction).Parameter2
            Display = 0
        Else
            Display = 1
        End If

ErrExit:
        On Error Resume Next
        ' Runs on success and on failure: releases references, clears gDbObj, gErrObj and gString,
        ' and closes the form.
        mSource = Nothing
        'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gDbObj = Nothing
        'UPGRADE_NOTE: Object gErrObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        gErrObj = Nothing
        gString = Nothing
        Me.Close()
        Exit Function
        '
ErrHandler: 
        ' Any runtime error makes the return value the error number rather than 0 or 1. Cleanup
        ' still runs and closes the form.
        Display = Err.Number
        Resume ErrExit
        '
    End Function
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        On Error Resume Next

        ' Status 2 makes Display return 1 without copying anything back. Hide ends ShowDialog.
        Status = 2
        Me.Hide()
        '
    End Sub
    '
    '
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' Commits pending edits and closes with Status 1. The form stays open if the range-checked
        ' entry for index 3, 4, 6 or 7 fails validation. It also stays open if CByte cannot
        ' convert the text, because that error jumps to ErrExit before Status is set.
        On Error GoTo ErrHandler

        Dim t As Byte
        ' Assumed valid until a Leave handler clears it.
        bHideForm = True
        ' Moving focus to the OK button raises Leave on the control that had focus, so
        ' checked-list and text edits reach MasterList before they are read below.
        cmdOk.Focus()
        ' Validation is run explicitly for the indices whose entries carry Ranges, in case the
        ' text box never had focus. An empty box fails as well, so these functions cannot be
        ' confirmed without a value.
        If (CurrentFunction = 3) Or (CurrentFunction = 4) Or (CurrentFunction = 6) Or (CurrentFunction = 7) Then
            Call txtParameter1_Leave(txtParameter1, New System.EventArgs())
        End If
        If bHideForm = True Or ((CurrentFunction <> 3) And (CurrentFunction <> 4) And (CurrentFunction <> 6) And (CurrentFunction <> 7)) Then
            ' Only ParameterType 8 entries are parsed here. List-based entries already hold their
            ' values from the list handlers.
            If MasterList(CurrentFunction).ParameterType = 8 Then
                ' Re-parses the text rather than reusing the Leave result, so the minus one is
                ' applied once from the text, never twice. Typing 10 gives 9 either way.
                If txtParameter1.Text <> "" Then
                    t = CByte(txtParameter1.Text)
                    If ((CurrentFunction = 3) Or (CurrentFunction = 4)) And t <> 0 Then t = t - 1
                    MasterList(CurrentFunction).Parameter1 = t
                End If
                ' Parameter2 is taken from txtParameter2 whenever that box holds text, with the
                ' same minus one for indices 3 and 4.
                If txtParameter2.Text <> "" And Val(txtParameter1.Text) < 255 Then
                    t = CByte(txtParameter2.Text)
                    If ((CurrentFunction = 3) Or (CurrentFunction = 4)) And t <> 0 Then t = t - 1
                    MasterList(CurrentFunction).Parameter2 = t
                End If
            End If
            ' Status 1 is the only value that makes Display copy results back.
            Status = 1
            Me.Hide()
        Else
            ' Validation failed, so the dialog stays up for correction.
            Me.Activate()
        End If

ErrExit:
        On Error Resume Next
        Exit Sub

ErrHandler: 
        Resume ErrExit
    End Sub
    Private Sub Form_Initialize_Renamed()
        ' Errors raised by InitApplicationVariables are ignored.
        On Error Resume Next
        InitApplicationVariables()
    End Sub
    Private Sub frmSkedFuncs9000_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        ' Centers the form on the primary screen. X is half the difference between screen and form
        ' widths, converted through twips and back: a 1024-pixel screen and a 400-pixel form give
        ' X = 312. BoundsSpecified limits the change to X and Y, so the zero width and height are
        ' ignored.
        Call Me.SetBounds(VB6.TwipsToPixelsX((VB6.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - VB6.PixelsToTwipsX(Me.Width)) / 2), VB6.TwipsToPixelsY((VB6.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - VB6.PixelsToTwipsY(Me.Height)) / 2), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
    End Sub

    Private Sub frmSkedFuncs9000_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        Dim i As Short

        On Error Resume Next

        ' Drops the collections and control references held in every MasterList entry. Errors are
        ' ignored throughout.
        For i = 0 To UBound(MasterList)
            MasterList(i).Ranges = Nothing
            MasterList(i).Ranges2 = Nothing
            MasterList(i).List = Nothing
            MasterList(i).List2 = Nothing
            MasterList(i).Parameter1Control_CheckedListBox = Nothing
            MasterList(i).Parameter1Control_TextBox = Nothing
            MasterList(i).Parameter2Control_CheckedListBox = Nothing
            MasterList(i).Parameter2Control_TextBox = Nothing
        Next i

    End Sub
    ''' <summary>
    ''' Reconfigures the parameter area for the selected function. All six editors are hidden first,
    ''' then the entry's own controls are shown and seeded from the caller's original bytes.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged

        Dim i As Short
        Dim objListItem As clsListItem
        Dim b As Byte

        On Error GoTo ErrHandler

        ' Every other handler reaches MasterList through this index.
        CurrentFunction = List1.SelectedIndex
        txtParameter1.Visible = False
        txtParameter2.Visible = False
        lstParameter1.Visible = False
        lstParameter2.Visible = False
        lstMSParam1.Visible = False
        lstMSParam2.Visible = False

        ' Only list controls are shown here. Text boxes are shown inside the ParameterType 8 case
        ' below.
        If MasterList(CurrentFunction).Parameter1Control_CheckedListBox Is Nothing = False Then
            MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Visible = MasterList(CurrentFunction).Parameter1Visible
            Label1.Item(1).Text = GetMultiString(1713) & MasterList(CurrentFunction).Parameter1Title
         Else
            Label1.Item(1).Text = GetMultiString(1713)
        End If
        If MasterList(CurrentFunction).Parameter2Control_CheckedListBox Is Nothing = False Then
            MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Visible = MasterList(CurrentFunction).Parameter2Visible
            Label1.Item(2).Text = GetMultiString(1714) & MasterList(CurrentFunction).Parameter2Title
         Else
            Label1.Item(2).Text = GetMultiString(1714)
        End If

        Select Case MasterList(CurrentFunction).ParameterType
            ' Text entry: the box shows UserParameter1 as passed, already one higher for functions
            ' 3 and 4. Nothing is written to Parameter1 until validation on Leave or OK.
            Case 8
                If MasterList(CurrentFunction).Enabled_Renamed Then
                    If MasterList(CurrentFunction).Parameter1Visible Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        MasterList(CurrentFunction).Parameter1Control_TextBox.Visible = True
                        MasterList(CurrentFunction).Parameter1Control_TextBox.Text = UserParameter1
                     End If
                    If MasterList(CurrentFunction).Parameter2Visible Then
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        MasterList(CurrentFunction).Parameter2Control_TextBox.Visible = True
                        MasterList(CurrentFunction).Parameter2Control_TextBox.Text = UserParameter2
                     End If
                End If
            ' Single choice: the list is rebuilt from List, with each row's ItemData set to the
            ' item's value. The row whose value equals UserParameter1 is selected, which raises
            ' lstParameter1_SelectedIndexChanged and stores that value. If no value matches, no
            ' row is selected and Parameter1 keeps its current value.
            Case 0
                If MasterList(CurrentFunction).Parameter1Visible Then
                    MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Clear()
                    i = 0
                    For	Each objListItem In MasterList(CurrentFunction).List
                        MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Add(objListItem.Item)
                        VB6.SetItemData(MasterList(CurrentFunction).Parameter1Control_CheckedListBox, i, objListItem.Value)
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If objListItem.Value = UserParameter1 Then
                            ' For function 11, a caller byte of 3 selects the third day item.
                            MasterList(CurrentFunction).Parameter1Control_CheckedListBox.SelectedIndex = i
                        End If
                        i = i + 1
                    Next objListItem
                End If
                ' Same procedure for the second list, using List2 and UserParameter2.
                If MasterList(CurrentFunction).Parameter2Visible Then
                    MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Clear()
                    i = 0
                    For	Each objListItem In MasterList(CurrentFunction).List2
                        MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Add(objListItem.Item)
                        VB6.SetItemData(MasterList(CurrentFunction).Parameter2Control_CheckedListBox, i, objListItem.Value)
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If objListItem.Value = UserParameter2 Then
                            MasterList(CurrentFunction).Parameter2Control_CheckedListBox.SelectedIndex = i
                        End If
                        i = i + 1
                    Next objListItem
                End If
            ' Bitmask: an item is checked when all its bits are set in UserParameter1, and its
            ' value is ORed into Parameter1. UserParameter1 = 160 checks the items worth 128 and
            ' 32, giving 160. Caller bits with no matching item are not carried into Parameter1.
            Case 13
                If MasterList(CurrentFunction).Parameter1Visible Then
                    MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Clear()
                    i = 0
                    For	Each objListItem In MasterList(CurrentFunction).List
                        MasterList(CurrentFunction).Parameter1Control_CheckedListBox.Items.Add(objListItem.Item)
                        VB6.SetItemData(MasterList(CurrentFunction).Parameter1Control_CheckedListBox, i, objListItem.Value)
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter1. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If (objListItem.Value And UserParameter1) = objListItem.Value Then
                            ' The bit is read back from lstMSParam1 rather than from the entry's
                            ' control. Every ParameterType 13 entry that has a list control uses
                            ' lstMSParam1 for its first parameter.
                            b = VB6.GetItemData(lstMSParam1, i)
                            lstMSParam1.SetItemChecked(i, True)
                            MasterList(CurrentFunction).Parameter1 = MasterList(CurrentFunction).Parameter1 Or b
                        End If
                        i = i + 1
                    Next objListItem
                End If
                ' Second bitmask, shown only for codes 16 and 17, built from List2 and
                ' UserParameter2 into lstMSParam2.
                If MasterList(CurrentFunction).Parameter2Visible Then
                    MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Clear()
                    i = 0
                    For	Each objListItem In MasterList(CurrentFunction).List2
                        MasterList(CurrentFunction).Parameter2Control_CheckedListBox.Items.Add(objListItem.Item)
                        VB6.SetItemData(MasterList(CurrentFunction).Parameter2Control_CheckedListBox, i, objListItem.Value)
                        'UPGRADE_WARNING: Couldn't resolve default property of object UserParameter2. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                        If (objListItem.Value And UserParameter2) = objListItem.Value Then
                            ' Read from lstMSParam2, which is the second-parameter control of both
                            ' entries that reach this branch.
                            b = VB6.GetItemData(lstMSParam2, i)
                            lstMSParam2.SetItemChecked(i, True)
                            MasterList(CurrentFunction).Parameter2 = MasterList(CurrentFunction).Parameter2 Or b
                        End If
                        i = i + 1
                    Next objListItem
                End If
        End Select


ErrExit:
        On Error Resume Next
        'UPGRADE_NOTE: Object objListItem may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        objListItem = Nothing
        Exit Sub

ErrHandler: 
        Resume ErrExit
    End Sub
    Private Sub lstMSParam1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMSParam1.Leave
        Dim i As Short
        Dim t, b As Byte

        On Error Resume Next

        ' Recomputes the mask from scratch as the OR of every checked item's value, so unchecking
        ' an item removes its bit. Checked items worth 64 and 8 give 72; nothing checked gives 0.
        For i = 0 To lstMSParam1.Items.Count - 1
            If lstMSParam1.GetItemChecked(i) Then
                b = VB6.GetItemData(lstMSParam1, i)
                t = t Or b
            End If
        Next i

        ' Replaces rather than merges the earlier Parameter1, including bits seeded in
        ' List1_SelectedIndexChanged.
        MasterList(CurrentFunction).Parameter1 = t

    End Sub

    Private Sub lstMSParam2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMSParam2.Leave
        Dim i As Short
        Dim t, b As Byte

        On Error Resume Next

        ' Same computation for the second bitmask list.
        For i = 0 To lstMSParam2.Items.Count - 1
            If lstMSParam2.GetItemChecked(i) Then
                b = VB6.GetItemData(lstMSParam2, i)
                t = t Or b
            End If
        Next i

        ' Overwrites Parameter2 for codes 16 and 17 with the freshly ORed value.
        MasterList(CurrentFunction).Parameter2 = t

    End Sub
    Private Sub lstParameter1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstParameter1.SelectedIndexChanged

        On Error Resume Next

        ' Stores the selected row's ItemData, which is the item's value. For example, the second
        ' yes/no row stores 0.
        MasterList(CurrentFunction).Parameter1 = VB6.GetItemData(lstParameter1, lstParameter1.SelectedIndex)
    End Sub
    Private Sub lstParameter2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstParameter2.SelectedIndexChanged

        On Error Resume Next

        ' Same for the second list. For function 11, a month row stores 128 or more.
        MasterList(CurrentFunction).Parameter2 = VB6.GetItemData(lstParameter2, lstParameter2.SelectedIndex)
    End Sub
    Private Sub txtParameter1_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtParameter1.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000

        On Error Resume Next
        ' Captures the text before the pressed key changes it.
        OldValue = txtParameter1.Text

    End Sub
    ''' <summary>
    ''' Validates the typed number against the current entry's Ranges. If it falls inside any range,
    ''' it is stored in Parameter1, one lower for functions 3 and 4. Empty text, values of 255 or
    ''' more, or values outside every range beep, clear the box and set bHideForm False, so
    ''' cmdOK_Click keeps the dialog open.
    ''' </summary>
    Private Sub txtParameter1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParameter1.Leave
        Dim objRange As clsRange
        Dim t As Byte

        On Error GoTo ErrHandler

        bHideForm = True
        Dim bValid As Boolean = False
        ' The 255 limit is checked before CByte below, so values too large for a byte are rejected
        ' as invalid.
        If txtParameter1.Text <> "" And Val(txtParameter1.Text) < 255 Then 'if you clear the box it won't split a hair
            ' One matching range is enough. With ranges 1 to 127 and 129 to 247, 200 passes on the
            ' second range while 128 fails both.
            For	Each objRange In MasterList(CurrentFunction).Ranges
                'UPGRADE_WARNING: Couldn't resolve default property of object objRange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If objRange.Min <= Val(txtParameter1.Text) And Val(txtParameter1.Text) <= objRange.Max Then
                    bValid = True
                    Exit For
                End If
            Next objRange
        End If
        If Not bValid Then
            ' Signals cmdOK_Click to keep the dialog open.
            bHideForm = False
            Beep()
            mIsValid = False
            txtParameter1.Text = ""
        Else
            t = CByte(txtParameter1.Text)

            ' Stored one lower for functions 3 and 4: typing 1 stores 0. This matches the plus one
            ' Display added when seeding the box.
            If ((CurrentFunction = 3) Or (CurrentFunction = 4)) And t <> 0 Then t = t - 1
            MasterList(CurrentFunction).Parameter1 = t
        End If

ErrExit:
        On Error Resume Next
        'UPGRADE_NOTE: Object objRange may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        objRange = Nothing
        Exit Sub

ErrHandler: 
        Resume ErrExit
    End Sub
    ''' <summary>
    ''' Checks txtParameter2 against the same Ranges collection as the first parameter. Accepted
    ''' text is stored in Parameter2 without the minus-one adjustment. A failure beeps, clears the
    ''' box and sets bHideForm False.
    ''' </summary>
    Private Sub txtParameter2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParameter2.Leave
        Dim objRange As clsRange

        On Error GoTo ErrHandler

        bHideForm = True
        Dim bValid As Boolean = False
        ' The guard tests txtParameter1's value, not txtParameter2's, before the range loop runs.
        If txtParameter2.Text <> "" And Val(txtParameter1.Text) < 255 Then
            For	Each objRange In MasterList(CurrentFunction).Ranges
                'UPGRADE_WARNING: Couldn't resolve default property of object objRange. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                If objRange.Min <= txtParameter2.Text And txtParameter2.Text <= objRange.Max Then
                    bValid = True
                    Exit For
                End If
            Next objRange
        End If
        If Not bValid Then
            bHideForm = False
            Beep()
            mIsValid = False
            txtParameter2.Text = ""
         Else
            ' The accepted text is converted to Parameter2's integer type on assignment.
            MasterList(CurrentFunction).Parameter2 = txtParameter2.Text
        End If

ErrExit:
        On Error Resume Next
        'UPGRADE_NOTE: Object objRange may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
        objRange = Nothing
        Exit Sub

ErrHandler: 
        Resume ErrExit
    End Sub
    Private Sub VBLM_SetProperties()

        'This sub is called from Display, it sets all the fields filled
        'from the vbl string table with their values based on the language
        'selected in DataSmart.

        On Error Resume Next

        Me.Text = GetMultiString(1612)   '"Sked Functions

        cmdCancel.Text = GetMultiString(119)    'Cancel
        cmdOk.Text = GetMultiString(101)    'Ok

        ' These label texts only last until a row is selected, because List1_SelectedIndexChanged
        ' then replaces labels 1 and 2.
        Label1.Item(2).Text = GetMultiString(1613)   'Parameter 2
        Label1.Item(1).Text = GetMultiString(1614)   'Parameter 1
        Label1.Item(0).Text = GetMultiString(1615)   'Function

        ' Restores normal error trapping at the end of the sub.
        On Error GoTo 0

    End Sub

End Class
