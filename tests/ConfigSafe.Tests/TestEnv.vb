Imports System.Reflection

''' <summary>
''' Helpers for the tests: a fresh engine data folder, a registry key of the test's own, and calls
''' to the forms' Private members the way their events would make them.
''' </summary>
Module TestEnv

    Public Const TestKey As String = "HKEY_CURRENT_USER\Software\ConfigSafeTest"

    ''' <summary>
    ''' Points the engine stand-in at a new empty data folder and returns it.
    ''' </summary>
    Public Function NewDataFolder() As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "cstest-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Environment.SetEnvironmentVariable("CSCOMOBJECT_DATA", folder)
        Return folder
    End Function

    ''' <summary>
    ''' Empties the test's registry key and gives it one subkey "Sub" with the value Color.
    ''' </summary>
    Public Sub SetTestKey(ByVal color As String)
        My.Computer.Registry.CurrentUser.DeleteSubKeyTree("Software\ConfigSafeTest", False)
        My.Computer.Registry.SetValue(TestKey & "\Sub", "Color", color)
    End Sub

    ''' <summary>
    ''' The engine as the program makes it, with the Custom Policy watching only the test's key.
    ''' </summary>
    Public Function NewEngine() As CSCOMOBJECTLib.SnapshotManager
        Dim engine As CSCOMOBJECTLib.SnapshotManager = CreateObject("CSComObject.SnapshotManager")
        engine.DeletePolicyElements("Custom Policy", 3)
        engine.AddPolicyElement("Custom Policy", 3, TestKey)
        Return engine
    End Function

    ''' <summary>
    ''' Takes a snapshot of the Custom Policy in the profile's store location and returns its name.
    ''' </summary>
    Public Function TakeSnapshot(ByVal engine As CSCOMOBJECTLib.SnapshotManager, ByVal name As String) As String
        engine.CreateSnapshot(name, engine.GetProfileProperty("DefStoreLocation"), "Custom Policy", 0)
        Return name
    End Function

    ''' <summary>
    ''' The boxes AnswerBoxes has answered since the last ReleaseForms.
    ''' </summary>
    Private ShownBoxes As New List(Of Form)

    ''' <summary>
    ''' Disposes the boxes a test opened while the drawing library is still up. Left to the end of
    ''' the run, Mono finalizes them as the test domain unloads, a box's owner then lays itself out
    ''' and throws, and the runner dies before it writes its results.
    ''' </summary>
    Public Sub ReleaseForms()
        ShownBoxes.ForEach(Sub(box) box.Dispose())
        ShownBoxes.Clear()
    End Sub

    Public Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>
    ''' Calls a form's Private event handler as the event would, with the form as sender.
    ''' </summary>
    Public Sub ClickOn(ByVal target As Object, ByVal handler As String)
        CallPrivate(target, handler, target, EventArgs.Empty)
    End Sub

    Public Sub SetPrivate(ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(target, value)
    End Sub

    ''' <summary>
    ''' The main form behind the licence gate: made, never loaded, with what its Load would set.
    ''' </summary>
    Public Function NewMainForm(ByVal folder As String) As FrmIntrusionIdentikit
        Dim form As New FrmIntrusionIdentikit()
        form.LastSelectedViewSnapshot = ""
        FrmIntrusionIdentikit.ObjPath = folder & Path.DirectorySeparatorChar
        FrmIntrusionIdentikit.CurrentPath = folder
        FrmIntrusionIdentikit.RestorePath = Path.Combine(folder, "Restore")
        SetPrivate(form, "ElementStoreLocation", folder & "\csworkingdir\Element")
        SetPrivate(form, "DifferenceStoreLocation", folder & "\csworkingdir\Difference")
        Return form
    End Function

    ''' <summary>
    ''' Answers the next modal box (MsgBox or dialog) with the given result and returns its title and
    ''' the texts it holds (Mono's message box keeps its message in a field).
    ''' </summary>
    Public Function AnswerNextBox(ByVal answer As DialogResult, ByVal action As Action) As String
        Return AnswerBoxes(action, Sub(box) box.DialogResult = answer)
    End Function

    ''' <summary>
    ''' Runs the action and hands each modal box it opens, in turn, to the next answer, as a user
    ''' would work it. Returns what every box showed, in order.
    ''' </summary>
    Public Function AnswerBoxes(ByVal action As Action, ByVal ParamArray answers() As Action(Of Form)) As String
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   If seen.Count >= answers.Length Then
                                       timer.Stop()
                                       Return
                                   End If
                                   Dim box As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                                   ShownBoxes.Add(box)
                                   seen.Add(box.Text & " " & String.Join(" ", box.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(box))))
                                   ' Posted, so that this tick ends and the boxes the answer opens are answered too.
                                   box.BeginInvoke(answers(seen.Count - 1), box)
                               End Sub
        timer.Start()
        action()
        timer.Stop()
        Return String.Join(" | ", seen)
    End Function

    ''' <summary>
    ''' Puts a fake xdg-open first on PATH that writes the file it is handed to the returned file.
    ''' </summary>
    Public Function FakeOpener(ByVal folder As String) As String
        Dim bin As String = Path.Combine(folder, "bin")
        Directory.CreateDirectory(bin)
        Dim record As String = Path.Combine(folder, "opened.txt")
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & record & """" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Environment.SetEnvironmentVariable("PATH", bin & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return record
    End Function

    ''' <summary>
    ''' Waits up to five seconds for a file the opener writes.
    ''' </summary>
    Public Function WaitForText(ByVal file As String) As String
        For i As Integer = 1 To 50
            If IO.File.Exists(file) AndAlso IO.File.ReadAllText(file) <> "" Then Return IO.File.ReadAllText(file)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

End Module
