<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: the host's settings, and driving an open dialog.</summary>
Module Dialogs
    Public Const SetupKey As String = "Software\Ixdalin\RPS\Setup"

    ''' <summary>The texts of the message boxes that came up during the last Display, each closed.</summary>
    Public Messages As New List(Of String)

    ''' <summary>Writes the settings the host's installation holds, as examples/Host does.</summary>
    Sub InstallHostSettings()
        Host.Host.WriteInstallationSettings()
    End Sub

    ''' <summary>Creates the class as the host does and calls Display late-bound; once the dialog of
    ''' type TForm is open, drive(form) runs on it. A message box is closed and its text kept in
    ''' Messages; after 20 seconds every open form is closed. The arguments come back changed.</summary>
    Function Display(Of TForm As Form)(ByVal progId As String, ByVal drive As Action(Of TForm), ByVal ParamArray args() As Object) As Integer
        InstallHostSettings()
        Messages.Clear()
        Dim driven = False
        Dim deadline = Now.AddSeconds(20)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                    If open.GetType().Name = "MessageBoxForm" Then
                        Messages.Add(CStr(open.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(open)))
                        open.Close()
                        Exit Sub
                    End If
                Next
                Dim dialog = Application.OpenForms.OfType(Of TForm)().FirstOrDefault(Function(f) f.Visible)
                If dialog IsNot Nothing AndAlso Not driven Then
                    driven = True
                    drive(dialog)
                ElseIf Now > deadline Then
                    For Each open In Application.OpenForms.Cast(Of Form)().ToList()
                        open.Close()
                    Next
                End If
            End Sub
        timer.Start()
        Try
            Return CInt(CompilerServices.NewLateBinding.LateCall(CreateObject(progId), Nothing, "Display", args, Nothing, Nothing,
                                                              Enumerable.Repeat(True, args.Length).ToArray(), False))
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
    End Function
End Module
