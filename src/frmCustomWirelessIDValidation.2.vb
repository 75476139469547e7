' Shows localized device-type and point-type lists and lets the user set a relay to input only or
' input/output, with a mapped output picked from a combo. Each combo position is turned into an
' output number through m_MappedOutputIndex. The constructor registers the shared default instance
' and wires the load, device-type, cancel and OK handlers. The option handlers record the mode in
' m_iInputOutput and may reset the mapped output. EnableOnRelayType reads m_MappedOutputIndex, so
' that array must be filled before it is called.
#Region " - Option Statements - "
Option Explicit On
#End Region

#Region "Imports Statements"
Imports VB = Microsoft.VisualBasic
#End Region

''' <summary>
''' The frmCustomWirelessIDValidation form.
''' </summary>
Friend Class frmCustomWirelessIDValidation
    Inherits System.Windows.Forms.Form

#Region "Module level Declarations"

    Dim m_iStatus As Short
    ''' <summary>
    ''' Maps each cmbMappedOutput position to the output number kept in m_iMappedOutput. With a
    ''' single entry (upper bound 0) only input mode is offered.
    ''' </summary>
    Dim m_MappedOutputIndex() As Object
    Private Const RELAY_LIST_INDEX As Short = 4
    Dim m_iMappedOutput As Short
    ''' <summary>
    ''' Set to 1 when optInput becomes checked and 2 when optInputOutput does; it stays 0 until one
    ''' of them fires.
    ''' </summary>
    Dim m_iInputOutput As Short

#End Region

#Region "Constructor"

    ''' <summary>
    ''' The Default Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()

        ' A new form becomes the default only when none is held. That happens either because
        ' DefInstance is building it or because this class declares the program's entry point.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                ' Any failure in the reflection lookup is swallowed, so construction goes on
                ' without setting a default instance.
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

        ' These four events are attached here, while the mapped-output combo and option buttons
        ' use Handles clauses. Adding Handles to these methods too would make them run twice per
        ' event.
        AddHandler Load, AddressOf frmCustomWirelessIDValidation_Load
        AddHandler cmbDevicetype.SelectedIndexChanged, AddressOf cmbDevicetype_SelectedIndexChanged
        AddHandler cmdcancel.Click, AddressOf cmdcancel_Click
        AddHandler cmdOK.Click, AddressOf cmdOK_Click
    End Sub

#End Region

#Region "IDE Support"

    Private Shared m_vb6FormDefInstance As frmCustomWirelessIDValidation
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' Support for Visual Basic 6.0's "IDE Default Instance" feature.
    ''' </summary>
    Public Shared Property DefInstance() As frmCustomWirelessIDValidation
        Get
            ' A disposed form is replaced, and the flag tells the constructor to adopt the new
            ' form as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmCustomWirelessIDValidation
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal value As frmCustomWirelessIDValidation)
            m_vb6FormDefInstance = value
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>
    ''' Initializes Lists for this Form 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub InitTypes()

        ' Device type Combobox
        With cmbDevicetype
            ' The position of each entry is the SelectedIndex seen by selection handlers, so
            ' inserting or reordering entries shifts those indexes.
            .Items.Clear()
            .Items.Add(GetMultiString(10567))
            .Items.Add(GetMultiString(10568))
            .Items.Add(GetMultiString(10569))
            .Items.Add(GetMultiString(10571))
            .Items.Add(GetMultiString(10572))
            .Items.Add(GetMultiString(10573))
            .Items.Add(GetMultiString(10574))
            .Items.Add(GetMultiString(10575))
            .Items.Add(GetMultiString(10576))
            .Items.Add(GetMultiString(10577))
            .Items.Add(GetMultiString(10578))
            .Items.Add(GetMultiString(10579))
            .Items.Add(GetMultiString(10580))
            .Items.Add(GetMultiString(10581))
            .Items.Add(GetMultiString(10582))
            .Items.Add(GetMultiString(10583))
            .Items.Add(GetMultiString(10584))
            .Items.Add(GetMultiString(10585))
            .Items.Add(GetMultiString(10586))
            .Items.Add(GetMultiString(10587))
            .Items.Add(GetMultiString(10588))
            .Items.Add(GetMultiString(10589))
            .Items.Add(GetMultiString(10590))
            .Items.Add(GetMultiString(10591))
            .Items.Add(GetMultiString(10592))
            .Items.Add(GetMultiString(10593))
            .Items.Add(GetMultiString(10823))
        End With

        ' Point type Combobox
        With cmbPointtype
            ' Unlike the device list, this list is not cleared first, so another call to InitTypes
            ' adds these twelve entries again.
            .Items.Add(GetMultiString(10943))
            .Items.Add(GetMultiString(10944))
            .Items.Add(GetMultiString(10945))
            .Items.Add(GetMultiString(10946))
            .Items.Add(GetMultiString(10948))
            .Items.Add(GetMultiString(10949))
            .Items.Add(GetMultiString(10950))
            .Items.Add(GetMultiString(10951))
            .Items.Add(GetMultiString(10952))
            .Items.Add(GetMultiString(10953))
            .Items.Add(GetMultiString(10954))
            .Items.Add(GetMultiString(10955))
        End With

    End Sub

    Private Sub VBLM_SetProperties()
        ' Every caption is replaced by a string looked up by numeric id through GetMultiString.
        Me.cmdcancel.Text = GetMultiString(119)
        Me.cmdOK.Text = GetMultiString(101)
        Me.Text = GetMultiString(10956)
        Me.fraDevicetype.Text = GetMultiString(10957)
        Me.fraPointType.Text = GetMultiString(10958)
        Me.lblDevicetype.Text = GetMultiString(10959)
        Me.lblPointType.Text = GetMultiString(10960)
        Me.grpRelayType.Text = GetMultiString(10631)
        Me.lblInput.Text = GetMultiString(10632)
        Me.lblInputOutput.Text = GetMultiString(10633)
        Me.lblMappedOutput.Text = GetMultiString(10634)
    End Sub

    ''' <summary>
    ''' Translates display position to output number. For example, with the array holding 0, 5 and
    ''' 9, picking the third entry sets m_iMappedOutput to 9.
    ''' </summary>
    Private Sub cmbMappedOutput_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbMappedOutput.SelectedIndexChanged
        ' Since not all relays may be displayed sync up with proper indexing
        m_iMappedOutput = CShort(m_MappedOutputIndex(cmbMappedOutput.SelectedIndex))
    End Sub

    ' Only enable when we have input or output capabilities
    Private Sub EnableOnRelayType(ByRef bValue As Boolean)

        ' bValue is only read, even though it is passed ByRef.
        grpRelayType.Enabled = bValue
        optInput.Enabled = bValue
        optInputOutput.Enabled = bValue
        lblInput.Enabled = bValue
        lblInputOutput.Enabled = bValue
        lblMappedOutput.Enabled = bValue
        cmbMappedOutput.Enabled = bValue

        ' If only Input then we disable the Input/Output option
        If UBound(m_MappedOutputIndex) = 0 Then
            optInputOutput.Enabled = False
            lblInputOutput.Enabled = False
        End If

    End Sub

    Private Sub optInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInput.CheckedChanged
        ' CheckedChanged fires on both check and uncheck, so only the newly checked option acts.
        ' Checked is resolved late-bound on the Object sender.
        If sender.Checked Then
            grpMappedOutput.Visible = False
            m_iInputOutput = 1
        End If
    End Sub

    Private Sub optInputOutput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInputOutput.CheckedChanged
        If sender.Checked Then
            grpMappedOutput.Visible = True
            m_iInputOutput = 2
            ' Check for Special Array Case
            If m_iMappedOutput = 0 Or (m_iMappedOutput > 34 And m_iMappedOutput < 39) Then
                cmbMappedOutput.SelectedIndex = 0
            End If
        End If
    End Sub

#End Region

End Class
