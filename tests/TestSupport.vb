Imports System.IO
Imports System.Text
Imports System.ComponentModel
Imports System.Configuration
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Shared steps of the tests: scratch folders, default settings and a listing made the way FormMain makes it.</summary>
Friend Module TestSupport
    Friend ReadOnly ShiftJis As Encoding = Encoding.GetEncoding("Shift-JIS")

    Friend Function NewFolder(ByVal ParamArray files() As String) As String
        Dim folder As String = Path.Combine(Path.GetTempPath(), "wt" & Guid.NewGuid().ToString("N").Substring(0, 8), "target")
        Directory.CreateDirectory(folder)
        For Each name As String In files
            Dim filePath As String = Path.Combine(folder, name)
            Directory.CreateDirectory(Path.GetDirectoryName(filePath))
            File.WriteAllText(filePath, name)
            File.SetLastWriteTime(filePath, New DateTime(2020, 1, 2, 3, 4, 5))
        Next
        Return folder
    End Function

    ''' <summary>Starts the built program in workFolder with HOME and the temp folder at scratch.</summary>
    Friend Function StartProgram(ByVal workFolder As String, ByVal scratch As String, ByVal ParamArray args() As String) As Process
        Dim start As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WinTreeNET.exe") & """ " & String.Join(" ", args))
        start.WorkingDirectory = workFolder
        start.UseShellExecute = False
        start.EnvironmentVariables("HOME") = scratch
        start.EnvironmentVariables("TMPDIR") = scratch
        Return Process.Start(start)
    End Function

    Friend Function RunProgram(ByVal workFolder As String, ByVal scratch As String, ByVal ParamArray args() As String) As Integer
        Using program As Process = StartProgram(workFolder, scratch, args)
            program.WaitForExit()
            Return program.ExitCode
        End Using
    End Function

    ''' <summary>Puts every setting back to its default in memory, whatever other tests saved.</summary>
    Friend Sub ResetSettings()
        For Each setting As SettingsProperty In My.Settings.Properties
            My.Settings(setting.Name) = TypeDescriptor.GetConverter(setting.PropertyType).ConvertFromInvariantString(CStr(setting.DefaultValue))
        Next
    End Sub

    Friend Function MakeList(ByVal folder As String, Optional ByVal filter As FileFilter = Nothing) As String()
        If filter Is Nothing Then filter = New FileFilter(Nothing, FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)
        Dim output As String = Path.Combine(Path.GetDirectoryName(folder), "list.txt")
        Using files As New TargetFileList(folder, filter)
            files.getFileListInfo(Nothing)
            files.getHash(Nothing)
            files.putFileList("2026/12/15 10:20:30", output)
        End Using
        Return File.ReadAllLines(output, ShiftJis)
    End Function

    ''' <summary>
    ''' Runs act while a timer answers the modal dialogs it opens: a message box is closed with its
    ''' last button and its text recorded; the save dialog records the name it proposes and saves.
    ''' </summary>
    Friend Function AnswerDialogs(ByVal act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                       Dim message = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                       If message IsNot Nothing Then
                                           seen.Add(CStr(message.GetValue(dialog)))
                                           dialog.Controls.OfType(Of Button)().Last().PerformClick()
                                       ElseIf dialog.Text = "Save As" Then
                                           seen.Add(dialog.Controls.OfType(Of ComboBox)().Where(Function(box) box.GetType() Is GetType(ComboBox)).Last().Text)
                                           dialog.Controls.OfType(Of Button)().First(Function(button) button.Text = "Save").PerformClick()
                                       End If
                                   Next
                               End Sub
        timer.Start()
        act()
        timer.Stop()
        Return seen
    End Function

    ''' <summary>Runs act; once a form of type T is open, a timer runs answer on it (answer must close it).</summary>
    Friend Sub Answer(Of T As Form)(ByVal answer As Action(Of T), ByVal act As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim open As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If open IsNot Nothing Then
                                       timer.Stop()
                                       answer(open)
                                   End If
                               End Sub
        timer.Start()
        act()
    End Sub

    ''' <summary>Shows form as a modal dialog and runs action on it from inside its message loop; the action must close it.</summary>
    Friend Function ShowModal(Of T As Form)(ByVal form As T, ByVal action As Action(Of T)) As DialogResult
        Dim result As DialogResult
        Using form
            Answer(action, Sub() result = form.ShowDialog())
        End Using
        Return result
    End Function
End Module
