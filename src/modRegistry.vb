' Gives the program read access to its settings under a fixed registry path. ReadFromRegistry uses
' the managed Microsoft.Win32 registry API. It does not use the private advapi32 declarations and
' constants, which sit beside it. The public hive constants carry the Windows predefined handle
' values. The two path constants are the roots used under local machine and current user.
Option Strict Off
Option Explicit On

Friend Module modRegistry
	
	''' <summary>
	''' ANSI versions of the Win32 registry functions, with handles passed as 32-bit Integer.
	''' </summary>
	Private Declare Function RegCreateKey Lib "advapi32.dll" Alias "RegCreateKeyA" (ByVal lKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
	Private Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" (ByVal lKey As Integer, ByVal lpSubKey As String) As Integer
	Private Declare Function RegOpenKey Lib "advapi32.dll" Alias "RegOpenKeyA" (ByVal lKey As Integer, ByVal lpSubKey As String, ByRef phkResult As Integer) As Integer
	Private Declare Function RegCloseKey Lib "advapi32.dll" (ByVal lKey As Integer) As Integer
	Private Declare Function RegSetValueEx Lib "advapi32.dll"  Alias "RegSetValueExA" (ByVal lKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As Object, ByVal cbData As Integer) As Integer
	Private Declare Function RegQueryValueEx Lib "advapi32.dll"  Alias "RegQueryValueExA" (ByVal lKey As Integer, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Object, ByRef lpcbData As Integer) As Integer
	Private Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal lKey As Integer, ByVal lpValueName As String) As Integer
	Private Declare Function RegEnumKeyEx Lib "advapi32.dll"  Alias "RegEnumKeyExA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpName As String, ByRef lpcbName As Integer, ByVal lpReserved As Integer, ByVal lpClass As String, ByRef lpcbClass As Integer, ByRef lpftLastWriteTime As Object) As Integer
	Private Declare Function RegEnumValue Lib "advapi32.dll"  Alias "RegEnumValueA" (ByVal hKey As Integer, ByVal dwIndex As Integer, ByVal lpValueName As String, ByRef lpcbValueName As Integer, ByVal lpReserved As Integer, ByRef lpType As Integer, ByRef lpData As Object, ByRef lpcbData As Integer) As Integer

    ''' <summary>
    ''' Predefined hive handles. As 32-bit Integer these have the high bit set and are negative
    ''' numbers.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = &H80000000
    Public Const HKEY_CURRENT_CONFIG As Integer = &H80000005
    Public Const HKEY_CURRENT_USER As Integer = &H80000001

    Public Const HKEY_DYN_DATA As Integer = &H80000006
    Public Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Public Const HKEY_PERFORMANCE_DATA As Integer = &H80000004
    Public Const HKEY_USERS As Integer = &H80000003

    ''' <summary>
    ''' Win32 registry value type codes, as reported through lpType.
    ''' </summary>
    Private Const REG_BINARY As Short = 3
    Private Const REG_DWORD As Short = 4
    Private Const REG_SZ As Short = 1
    Private Const REG_MULTI_SZ As Short = 7

    ''' <summary>
    ''' Win32 code returned when an enumeration index runs past the last item.
    ''' </summary>
    Private Const ERROR_NO_MORE_ITEMS As Short = 259
    Private Const BUFFER_SIZE As Integer = 255

    ''' <summary>
    ''' Both paths end in a backslash, so a subkey name can be appended directly.
    ''' </summary>
    Public Const LOCAL_MACHINE_PATH As String = "Software\Ixdalin\"
    Public Const CURRENT_USER_PATH As String = "Software\Ixdalin\RPS\"

    ''' <summary>
    ''' Reads HKEY_LOCAL_MACHINE\Software\Ixdalin\AppName\Section, value Key, as text; Default
    ''' when the key or the value is missing.
    ''' </summary>
    Public Function ReadFromRegistry(ByVal AppName As String, ByVal Section As String, ByVal Key As String, ByVal [Default] As String) As String
        ' For AppName "App" and Section "Sec", this opens LOCAL_MACHINE_PATH followed by App\Sec,
        ' read-only. Using closes the key on both returns.
        Using regKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(LOCAL_MACHINE_PATH & AppName & "\" & Section)
            ' OpenSubKey gives Nothing when the key does not exist, so Default is returned without
            ' reading anything.
            If regKey Is Nothing Then Return [Default]
            ' GetValue gives Default when the value name is absent. Otherwise CStr turns the
            ' stored value into text, so a DWORD holding 5 is returned as "5".
            Return CStr(regKey.GetValue(Key, [Default]))
        End Using
    End Function

End Module
