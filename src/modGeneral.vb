Option Strict Off
Option Explicit On
Option Compare Binary

Module modGeneral
	
	Const mcMODULE_NAME As String = "modGeneral"
	Public Const SUCCESS As Short = 0
	Public Const FAILURE As Short = 1
	Public Const APP_NAME As String = "RPS"
	Public Const TBL_PANELNOTES As String = "PanelNotes"
	Public gString As Object
	Public gErrObj As Object
	Public gWarningLevel As Short
	
	''' <summary>
	''' Returns 0 on success, otherwise the error number. The error object is set up before the
	''' database step so that step's failures can be logged. On a first call gErrObj does not exist
	''' yet, so a failed registry read is only returned, not logged or shown.
	''' </summary>
	Public Function InitApplicationVariables() As Integer
		On Error GoTo ErrHandler
		
        gWarningLevel = CShort(ReadFromRegistry(APP_NAME, "Setup", "WarningLevel", "0"))
        gErrObj = New ErrorObject.clsErrorObject
        'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.AppName. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gErrObj.AppName = APP_NAME
        'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.AppVersion. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        gErrObj.AppVersion = System.Diagnostics.FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileMajorPart & "." & System.Diagnostics.FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileMinorPart & "." & System.Diagnostics.FileVersionInfo.GetVersionInfo(Reflection.Assembly.GetExecutingAssembly.Location).FileBuildPart
        'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.WarningLevel. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.WarningLevel = gWarningLevel
        'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.AppErrorFile. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.AppErrorFile = "RPS.err"
		
		' A nonzero result from InitDbObj is raised so the handler logs and shows it. The same
		' number is still returned, because Err.Number then equals it.
		InitApplicationVariables = InitDbObj
		If InitApplicationVariables Then
			Err.Raise(InitApplicationVariables)
		End If
		
        ' This is reached only after the database step succeeds. GetMultiString creates gString
        ' itself if it is still Nothing.
        gString = New NET_MultiString.clsMultiString
		
ExitHandler: 
		Exit Function
		
ErrHandler: 
		InitApplicationVariables = Err.Number
		If Not gErrObj Is Nothing Then
			gErrObj.Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "InitApplicationVariables()", , , , , gWarningLevel)
			'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gErrObj.AddlText = Err.Description
			'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.MsgBox_Renamed(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gErrObj.MsgBox_Renamed()
			'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.LogError(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gErrObj.LogError()
		End If
		Resume ExitHandler
	End Function
	
	''' <summary>
	''' Creates the string object on first use, so it works even if InitApplicationVariables never
	''' ran or stopped early. If the lookup fails, the error is logged but not shown, and the result
	''' is Nothing.
	''' </summary>
	Public Function GetMultiString(ByVal Index As Short) As String
		On Error GoTo ErrHandler
		
		If gString Is Nothing Then
            gString = New NET_MultiString.clsMultiString
		End If
		
		If Not gString Is Nothing Then
			'UPGRADE_WARNING: Couldn't resolve default property of object gString.GetMultiStringBASE(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            GetMultiString = gString.GetMultiStringBASE(Index)
		End If
		
ExitHandler: 
		Exit Function
		
ErrHandler: 
		'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		If Not gErrObj Is Nothing Then
			gErrObj.Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "GetMultiString()", , , , , gWarningLevel)
			'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gErrObj.AddlText = ""
			'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.LogError(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
			gErrObj.LogError()
		End If
		Resume ExitHandler
	End Function
	
	''' <summary>
	''' Replaces every occurrence of %VariableName% in Text. If any error occurs, the original Text
	''' is returned unchanged.
	''' </summary>
	Public Function ReplaceVariable(ByVal Text As String, ByVal VariableName As String, ByVal VariableValue As String) As String
		On Error GoTo ErrHandler
		
		Dim J As Short
		Dim sReturn, sReturn2 As String
		
		sReturn = Text

        Do
            ' Matching is case-sensitive because of Option Compare Binary. Each pass searches
            ' again from the start of the text.
            J = InStr(sReturn, "%" & VariableName & "%")
            If J > 0 Then
                ' The +2 skips both percent signs. Example: Text "Zone %N% of %N%", name "N",
                ' value "3". First J = 6, so "Zone " & "3" & Mid(.., 6+1+2) gives "Zone 3 of %N%".
                ' The next pass gives "Zone 3 of 3".
                sReturn2 = Mid(sReturn, 1, J - 1) & VariableValue & Mid(sReturn, J + Len(VariableName) + 2)
                sReturn = sReturn2
            End If
        Loop While J > 0
		ReplaceVariable = sReturn
		
ExitHandler: 
		Exit Function
		
ErrHandler: 
		ReplaceVariable = Text
		'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "ReplaceVariable()", , , , , gWarningLevel)
		'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.AddlText = ""
		'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.LogError(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.LogError()
		'UPGRADE_WARNING: Couldn't resolve default property of object gErrObj.Clear. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
		gErrObj.Clear()
		Resume ExitHandler
	End Function
End Module
