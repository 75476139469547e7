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

    ''' <summary>The SecurityLevels collection as the host builds it from "key=view/edit" entries.</summary>
    Function Levels(ParamArray entries() As String) As Collection
        Return CType(Host.Host.Parse("sec:" & String.Join(",", entries)), Collection)
    End Function

    ''' <summary>Creates the class as the host does (or takes the form given instead of a ProgId) and
    ''' calls Display late-bound; once the dialog of
    ''' type TForm is open, drive(form) runs on it. A message box is closed and its text kept in
    ''' Messages (by a second timer: a timer does not tick again while its own handler waits on a
    ''' modal box); a failure in drive, or 20 seconds, closes every open form. The arguments come
    ''' back changed.</summary>
    Function Display(Of TForm As Form)(ByVal progId As Object, ByVal drive As Action(Of TForm), ByVal ParamArray args() As Object) As Integer
        InstallHostSettings()
        Messages.Clear()
        Dim driven = False
        Dim failure As Exception = Nothing
        Dim deadline = Now.AddSeconds(20)
        Dim driver As New Timer With {.Interval = 50}
        AddHandler driver.Tick,
            Sub()
                Dim dialog = Application.OpenForms.OfType(Of TForm)().FirstOrDefault(Function(f) f.Visible)
                If dialog Is Nothing OrElse driven Then Exit Sub
                driven = True
                Try
                    drive(dialog)
                Catch ex As Exception
                    failure = ex
                    deadline = Now
                End Try
            End Sub
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick,
            Sub()
                Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
                For Each box In open.Where(Function(f) f.GetType().Name = "MessageBoxForm")
                    Messages.Add(CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)))
                    box.Close()
                Next
                If Now > deadline Then open.ForEach(Sub(f) f.Close())
            End Sub
        driver.Start()
        closer.Start()
        Try
            Dim result = CInt(CompilerServices.NewLateBinding.LateCall(If(TypeOf progId Is String, CreateObject(progId), progId), Nothing, "Display", args, Nothing, Nothing,
                                                                    Enumerable.Repeat(True, args.Length).ToArray(), False))
            If failure IsNot Nothing Then Throw New Exception("driving the dialog failed", failure)
            Return result
        Finally
            driver.Dispose()
            closer.Dispose()
        End Try
    End Function
End Module
