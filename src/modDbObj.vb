' Wraps a late-bound database helper object that is kept in the shared gDbObj and opens tables
' through it for DAO access. InitDbObj must run first: it creates the object and sets its paths,
' timeouts, user ID and default password. OpenSecureDB then asks that object to resolve a table
' and branches on the reported database type, setting credentials before each open. Both public
' functions return 0 on success or the raised error number, logging the error through gErrObj when
' it exists.
Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Module modDbObj
	' **********************************************************
	'   Module declarations
	' **********************************************************
	
	Private Const mcMODULE_NAME As String = "modDbObj"
	
	Public Const DB_STRING_1 As String = "DB_PASSWORD_PLACEHOLDER_1"
	Public Const DB_STRING_2 As String = "DB_PASSWORD_PLACEHOLDER_2"
   
   
   'Password for DList 2.1 (DL20) in Rps2000 and on
	Private DB_USER_NAME As String
	Private DB_USER_PWD As String
	
   Private mDListLocal As String
   Private mDListNet As String
	
	'UPGRADE_NOTE: Object gDbObj may not be destroyed until it is garbage collected. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6E35BFF6-CD74-4B09-9689-3E1A43DF8969"'
	Public gDbObj As Object
	Public DB_STRING As String
	Public DAODBEngine_definst As New DAO.DBEngine
	
	Private Const SUCCESS As Short = 0
	
   'Considerations for OpenDatabase
   Public Const ssdbOpenTable As Short = 1
   Public Const ssdbOpenDynaset As Short = 2
   Public Const ssdbOpenSnapshot As Short = 4
   
   Public Const ssdbReadWrite As Short = 0
   Public Const ssdbAppendOnly As Short = 8
   Public Const ssdbConsistent As Short = 32
   Public Const ssdbDenyRead As Short = 2
   Public Const ssdbDenyWrite As Short = 1
   Public Const ssdbExecDirect As Short = 2048
   Public Const ssdbFailOnError As Short = 128
   Public Const ssdbForwardOnly As Short = 256
   Public Const ssdbInconsistent As Short = 16
   Public Const ssdbReadOnly As Short = 4
   Public Const ssdbRunAsync As Short = 1024
   Public Const ssdbSeeChanges As Short = 512
   Public Const ssdbSQLPassThrough As Short = 64
   
   Public Const NO_ACTION As Short = 0
   Public Const RETRY_CANCEL As Short = 2

   'Module Function:
   'Purpose:    Initialize the database access object
   '******************************************************************************************
   Public Function InitDbObj() As Integer
      On Error GoTo Routine_Error

      ' Drops any earlier instance so that calling InitDbObj again starts from a fresh object.
      If Not gDbObj Is Nothing Then gDbObj = Nothing

      DB_STRING = DB_STRING_2

'//******************** added/modified code for DL 2.2 - Begin
      mDListLocal = modRegistry.ReadFromRegistry("RPS", "Setup", "DListLocal", "")
      mDListNet = modRegistry.ReadFromRegistry("RPS", "Setup", "DListNetwork", "")
      gDbObj = CreateObject("dbObj.clsDList")

      gDbObj.NetWorkDListPath = mDListNet
      gDbObj.LocalDListPath = mDListLocal
'//******************** added/modified code for DL 2.2 - End

      gDbObj.TimeOutInterval = 6

      gDbObj.MaxTimeOut = 30

      gDbObj.BackupMode = 0

      gDbObj.UserID = VB6.GetEXEName()

      gDbObj.WorkstationName = ""

      gDbObj.WarningLevel = gWarningLevel

      ' Default password for Access opens; the ODBC branch of OpenSecureDB overwrites this
      ' property.
      gDbObj.Password = DB_STRING

      InitDbObj = SUCCESS
WrapUp: 
      On Error Resume Next
      Exit Function

Routine_Error: 

      InitDbObj = Err.Number

      If Not gErrObj Is Nothing Then
         With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "InitDbObj()", , , , , gWarningLevel)
            .AddlText = Err.Description
            .LogError()
         End With
      End If
      Resume WrapUp

   End Function

   'Module Function:
   'Purpose:    Establish the location and connect to the database
   ' In:        szTableName
   ' InOut:     dbTemp          The location of a dbTemp object so an external
   '                              dbTemp object can be used.
   '******************************************************************************************
   Public Function OpenSecureDB(ByVal szTableName As String, ByRef dbTemp As DAO.Database, Optional ByRef BlankPwdCheck As Boolean = False) As Integer
      On Error GoTo Routine_Error

      Dim DBpATH As String
      Dim Msg As String

      Dim mvarDbs As DAO.Database

      Dim lngReturnCode As Integer

      ' Resolves the table first; the DBTYPE, DBDRV, DBDIR and DBNAME properties are read only
      ' after this call succeeds.
      lngReturnCode = gDbObj.DgetDLIST(szTableName, 0)

      If lngReturnCode Then   ' If an error is found
         Err.Raise(lngReturnCode)
      End If

      ' UCase makes the type match case-insensitive, so "access" takes the same branch as
      ' "ACCESS".
      Select Case UCase(gDbObj.DBTYPE)    ' Path to db (or url for snapshot)
         Case "ACCESS"
            ' No separator is inserted, so DBDIR must end with one: "C", "\data\" and "x.mdb" give
            ' "C:\data\x.mdb".
            DBpATH = gDbObj.DBDRV & ":" & gDbObj.DBDIR & gDbObj.DBNAME

            ' Opens the file non-exclusively, read-only and with no password. If that succeeds,
            ' the database has no password, so it is closed and the open is refused.
            If BlankPwdCheck Then
               On Error Resume Next
               mvarDbs = DAODBEngine_definst.OpenDatabase(DBpATH, False, True)
               On Error GoTo Routine_Error

               If Not mvarDbs Is Nothing Then
                  Msg = GetMultiString(1082)
                  Msg = ReplaceVariable(Msg, "DB_PATH", DBpATH)
                  mvarDbs.Close()
                  Err.Raise(3049)
               End If
            End If


            'Set password
            gDbObj.Password = DB_STRING

            lngReturnCode = gDbObj.DOPEN(szTableName, 0, dbTemp)

            If lngReturnCode Then   ' If an error is found

               ' A missing file only changes the logged message; the open error is still raised.
               If Dir(DBpATH) = "" Then ' If DB does not exist, build it from scratch
                  Msg = GetMultiString(1084)
                  Msg = ReplaceVariable(Msg, "DB_PATH", DBpATH)
               End If

               Err.Raise(lngReturnCode)
            End If

      Case "ODBC" ' For use snapshots
         Dim vCrypt As Object

         vCrypt = CreateObject("RAMV.Encryption.CCrypt")

         ' The stored password is decrypted only when it is non-empty, so a missing value reaches
         ' the helper object as an empty string.
         DB_USER_PWD = modRegistry.ReadFromRegistry("RPS", "Setup", "Password", "")
         If DB_USER_PWD <> "" Then
            DB_USER_PWD = vCrypt.DecryptString(DB_USER_PWD)
         End If

         DB_USER_NAME = modRegistry.ReadFromRegistry("RPS", "Setup", "UserName", "")

         gDbObj.UserName = DB_USER_NAME
         gDbObj.Password = DB_USER_PWD

         lngReturnCode = gDbObj.DOPEN(szTableName, 0, dbTemp)

         If lngReturnCode Then   ' If an error is found
            Err.Raise(lngReturnCode)
         End If

      Case Else
         ' Any type other than ACCESS or ODBC is rejected, and the logged message has an empty
         ' path.
         Msg = GetMultiString(1082)
         Msg = ReplaceVariable(Msg, "DB_PATH", "")
         Err.Raise(3049)
   End Select

      OpenSecureDB = SUCCESS
WrapUp: 
      On Error Resume Next
      Exit Function

Routine_Error: 

      OpenSecureDB = Err.Number

      If Not gErrObj Is Nothing Then
         With gErrObj
            .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "OpenSecureDB()", , , , , gWarningLevel)
            ' Logs the message built before the raise; Msg is empty for errors raised by the
            ' helper object itself.
            .AddlText = Msg
            .LogError()
         End With
      End If

      Resume WrapUp

   End Function

   'Local Function:
   'Purpose:    Modify/Personalize a string
   ' In:        Text            Text to modify
   '            VariableName    Name of the variable to replace in Text
   '            VariableValue   Value to replace with
   '******************************************************************************************
   Private Function ReplaceVariable(ByVal Text As String, ByVal VariableName As String, ByVal VariableValue As String) As String
      On Error GoTo Routine_Error

      Dim TempText As String
      Dim FinishText As String
      Dim position As Short

      TempText = Text

      ' Replaces every occurrence of the token. For "Open %DB_PATH% now", the token starts at
      ' position 6, so the text becomes "Open " & value & Mid(text, 6+7+2=15), which is " now".
      Do
         position = InStr(TempText, "%" & VariableName & "%")
         If position > 0 Then
            FinishText = Mid(TempText, 1, position - 1) & VariableValue & Mid(TempText, position + Len(VariableName) + 2)
            TempText = FinishText
         End If
      Loop While position > 0

      ReplaceVariable = TempText

WrapUp: 
      On Error Resume Next
      Exit Function

Routine_Error: 

      ' On any error, the caller gets the original unmodified text.
      ReplaceVariable = Text
      With gErrObj
         .Add(Err.Number, , , , Today, TimeOfDay, , mcMODULE_NAME, "ReplaceVariable()", , , , , gWarningLevel)
         .AddlText = ""
         .LogError()
         .Clear()
      End With
      Resume WrapUp

   End Function
End Module
