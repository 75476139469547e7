' Holds shared database state: a late-bound database object, connection strings, private user
' credentials and list names. It also holds numeric codes for open types, open and create options,
' and error actions, which other code reads and sets.
Imports Microsoft.Win32
Imports Microsoft.VisualBasic
Imports System.Drawing.SystemColors
Module modDbObj
	
    Private Const mcMODULE_NAME As String = "modDbObj"
	
	'  Database objects
	Public gDbObj As Object
    ''' <summary>
    ''' Filled in at run time, unlike the two constants below.
    ''' </summary>
    Public DB_STRING As String
    Public Const DB_STRING_1 As String = "<db-password-1>"
    ''' <summary>
    ''' Built only from constants, so the whole value is fixed at compile time.
    ''' </summary>
    Public Const DB_STRING_2 As String = "'" & vbCrLf & Chr(&H3) & "<db-password-2>" & Chr(&H2) & "'"

    Private DB_USER_NAME As String
    Private DB_USER_PWD As String
	
	' Database OpenType Constants (Open "Dynamic List" only if Remote version)
	Public Const ssdbOpenTable As Short = 1
	''' <summary>
	''' Open types are 1, 2 and 4, each a single distinct bit.
	''' </summary>
	Public Const ssdbOpenDynaset As Short = 2
	Public Const ssdbOpenSnapshot As Short = 4
	
	'Database openCreate Options Constantsssdb
	Public Const ssdbReadWrite As Short = 0
	''' <summary>
	''' Each option is its own power of two, so options combine with Or, and ssdbReadWrite, at 0,
	''' adds no bit; ssdbReadOnly Or ssdbForwardOnly gives 4 + 256 = 260.
	''' </summary>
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

    ' Error constants
    Public Const NO_ACTION As Short = 0
    Public Const RETRY_CANCEL As Short = 2

    ''' <summary>
    ''' Private, so only this module's code can read or change these.
    ''' </summary>
    Private mDListLocal As String
    Private mDListNet As String

    Private Const SUCCESS As Short = 0

End Module
