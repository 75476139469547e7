Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class frmCustDisplayStringList
	Inherits System.Windows.Forms.Form
	'*  DialogStatus
    Private m_iStatus As Short
	
    ''' <summary>
    ''' Kept as the dialog result: 0 until a button is pressed, 1 after OK, 2 after Cancel.
    ''' </summary>
    Private Const mcMODULE_NAME As String = "frmCustDisplayStringList"
	
    Private m_vValue As Object

#Region "Upgrade Support "
    Private Shared m_vb6FormDefInstance As frmCustDisplayStringList
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmCustDisplayStringList
        Get
            ' A disposed default instance is replaced, so a dialog closed earlier is never reused.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                ' Tells the constructor this instance is the default one being built here.
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCustDisplayStringList
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmCustDisplayStringList)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    Public Sub New()
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Assembly.EntryPoint is Nothing when there is no entry method, so any failure
                ' just leaves no default instance.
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
        AddHandler List1.SelectedIndexChanged, AddressOf List1_SelectedIndexChanged
    End Sub
	
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hide rather than Close keeps the form undisposed, so the caller can still read the
        ' status afterwards.
        m_iStatus = 2
        Me.Hide()
	End Sub
	
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        m_iStatus = 1
        Me.Hide()
	End Sub
	
    Private Sub frmCustDisplayStringList_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        VBLM_SetProperties()
        ' Centres the form on the primary screen; only X and Y are applied, so the zero sizes are
        ' ignored. Example: 1920 wide, form 600 gives X 660.
        Me.SetBounds(CInt(Support.TwipsToPixelsX((Support.PixelsToTwipsX(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width) - Support.PixelsToTwipsX(Me.Width)) / 2)), CInt(Support.TwipsToPixelsY((Support.PixelsToTwipsY(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Height) - Support.PixelsToTwipsY(Me.Height)) / 2)), 0, 0, Windows.Forms.BoundsSpecified.X Or Windows.Forms.BoundsSpecified.Y)
	End Sub

    ''' <summary>
    ''' Shows string list Index with res, the position of its value in List1 (0 DISABLED, 1 to 47
    ''' the half hours from 00:30, 48 MIDNIGHT), selected. Returns 0 on OK with res set to the
    ''' chosen position, 1 on Cancel with res as it was, or the error number.
    ''' </summary>
    Public Function Display(ByRef Index As Short, ByRef res As Object) As Integer
        On Error GoTo ErrHandler
        Display = 1
        Me.Text = Me.Text & " " & Index
        List1.SelectedIndex = CShort(res)
        Me.ShowDialog()
        If m_iStatus = 1 Then
            res = List1.SelectedIndex
            Display = 0
        End If
ExitHandler:
        On Error Resume Next
        Me.Close()
        Exit Function
ErrHandler:
        Display = Err.Number
        Resume ExitHandler
    End Function

    ''' <summary>
    ''' The chosen value is shown in txtValue.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        txtValue.Text = List1.Text
    End Sub

    Private Sub VBLM_SetProperties()
        On Error Resume Next
        cmdCancel.Text = GetMultiString(119)
        cmdOK.Text = GetMultiString(101)
    End Sub
	
End Class
