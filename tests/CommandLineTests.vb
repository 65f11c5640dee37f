Imports System.IO
Imports System.Reflection

''' <summary>
''' Runs the built program as a separate process with command-line options and checks its exit code,
''' the Shift-JIS lists it writes, its error logs and the settings folders it leaves; the last test
''' calls the main form's private name-copy routine directly. Expected byte counts equal the length
''' of each relative name handed to NewFolder, such as 5 for a.txt and 9 for sub/b.log.
''' </summary>
Public Class CommandLineTests
    <Fact>
    Public Sub AutoListingWritesTimestampedListIntoOutputFolder()
        Dim folder As String = NewFolder("a.txt", "sub/b.log")
        Dim work As String = Path.GetDirectoryName(folder)
        Directory.CreateDirectory(Path.Combine(work, "out"))
        ' With /A the list lands in the output folder under a date-and-time name, and its summary
        ' counts target and sub as 2 folders holding 5 + 9 = 14 bytes of files.
        Assert.Equal(0, RunProgram(work, Path.Combine(work, "home"), "/A", "out", "target"))
        Dim written As String = Directory.GetFiles(Path.Combine(work, "out")).Single()
        Assert.Matches("^\d{8}_\d{6}\.txt$", Path.GetFileName(written))
        Dim list() As String = File.ReadAllLines(written, ShiftJis)
        Assert.Contains("│ └ b.log                                              9 2020/01/02 03:04:05", list)
        Assert.Equal("2 個のフォルダと 2 個 14 Byte のファイルがあります。", list.Last())
    End Sub

    <Fact>
    Public Sub FilterAndMaxFilesOptions()
        Dim folder As String = NewFolder("a.txt", "b.log")
        Dim work As String = Path.GetDirectoryName(folder)
        Dim output As String = Path.Combine(work, "out")
        Directory.CreateDirectory(output)
        ' These older lists sort oldest first by name, so /M 2 leaves only the newest of them
        ' beside the new list.
        For Each old As String In {"20000101_000000.txt", "20000102_000000.txt", "20000103_000000.txt"}
            File.WriteAllText(Path.Combine(output, old), "")
        Next
        Assert.Equal(0, RunProgram(work, Path.Combine(work, "home"), "/A", "out", "/F", "*.txt", "/M", "2", "target"))
        Dim kept() As String = Directory.GetFiles(output).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f).ToArray()
        Assert.Equal(2, kept.Length)
        Assert.Equal("20000103_000000.txt", kept(0))
        Dim list As String = File.ReadAllText(Path.Combine(output, kept(1)), ShiftJis)
        Assert.Contains("   ファイルフィルタ：[*.txt]", list)
        Assert.Contains("a.txt", list)
        Assert.DoesNotContain("b.log", list)
    End Sub

    <Fact>
    Public Sub MissingTargetFolderWritesErrorIntoList()
        Dim work As String = Path.GetDirectoryName(NewFolder())
        Directory.CreateDirectory(Path.Combine(work, "out"))
        ' A missing target folder still produces a list, with the error text as its second line,
        ' and the exit code is 1.
        Assert.Equal(1, RunProgram(work, Path.Combine(work, "home"), "/A", "out", "missing"))
        Dim list() As String = File.ReadAllLines(Directory.GetFiles(Path.Combine(work, "out")).Single(), ShiftJis)
        Assert.Equal("調査フォルダが見つかりません。", list(1))
    End Sub

    ''' <summary>A missing output folder is logged in &lt;temp&gt;/&lt;title&gt;/yyyyMMdd.error.log, and only the newest 30 logs stay.</summary>
    <Fact>
    Public Sub MissingOutputFolderIsLoggedAndOldLogsPruned()
        Dim work As String = Path.GetDirectoryName(NewFolder())
        Dim logFolder As String = Path.Combine(work, "WinTree.NET")
        Directory.CreateDirectory(logFolder)
        For day As Integer = 1 To 30
            File.WriteAllText(Path.Combine(logFolder, "200001" & day.ToString("00") & ".error.log"), "")
        Next
        ' The 30 existing logs plus the new one, which sorts last, make 31, so the oldest by name
        ' is deleted and the one for the second day comes first.
        Assert.Equal(1, RunProgram(work, work, "/A", "nowhere", "target"))
        Dim logs() As String = Directory.GetFiles(logFolder).OrderBy(Function(f) f).ToArray()
        Assert.Equal(30, logs.Length)
        Assert.Equal("20000102.error.log", Path.GetFileName(logs(0)))
        Assert.Contains("AUTO: 指定された出力フォルダが見つかりません。", File.ReadAllText(logs.Last(), ShiftJis))
    End Sub
    <Fact>
    Public Sub OptionErrorIsLoggedAndOpensTheWindow()
        ' Both argument sets are invalid, /F without /A and a non-integer /M, so the program logs
        ' the error and keeps its window open instead of exiting; the test sees no exit within
        ' five seconds and kills it.
        For Each args In {({"/F", "*.txt", "target"}), ({"/A", ".", "/M", "1.5", "target"})}
            Dim work As String = Path.GetDirectoryName(NewFolder())
            Using program As Process = StartProgram(work, work, args)
                Assert.False(program.WaitForExit(5000))
                program.Kill()
            End Using
            Dim log As String = File.ReadAllText(Directory.GetFiles(Path.Combine(work, "WinTree.NET")).Single(), ShiftJis)
            Assert.Contains("AUTO: コマンドオプションの指定に誤りがあります。", log)
        Next
    End Sub

    ''' <summary>At the first start, older versions' settings folders under HOME are tidied and newer ones kept.</summary>
    <Fact>
    Public Sub FirstStartTidiesOlderSettingsFolders()
        Dim work As String = Path.GetDirectoryName(NewFolder())
        Dim share As String = Path.Combine(work, "home", ".local", "share")
        Directory.CreateDirectory(Path.Combine(share, "WinTreeNET_old", "0.9.0.0"))
        File.WriteAllText(Path.Combine(share, "WinTreeNET_old", "0.9.0.0", "user.config"), "<configuration />")
        Directory.CreateDirectory(Path.Combine(share, "Newer", "2.0.0.0"))
        Directory.CreateDirectory(Path.Combine(work, "out"))
        Assert.Equal(0, RunProgram(work, Path.Combine(work, "home"), "/A", "out", "target"))
        Assert.False(Directory.Exists(Path.Combine(share, "WinTreeNET_old")))
        Assert.True(Directory.Exists(Path.Combine(share, "Newer", "2.0.0.0")))
        ' Only one user.config is left under share, so the old folder's file is gone, and the one
        ' written at this start stores UpgradeRequired as False.
        Dim saved As String = Directory.GetFiles(share, "user.config", SearchOption.AllDirectories).Single()
        Assert.Matches("name=""UpgradeRequired"" serializeAs=""String"">\s*<value>False</value>", File.ReadAllText(saved))
    End Sub

    ''' <summary>
    ''' Wrapping targets in an outer array hands the whole string array to fileNameCopy as its one
    ''' argument, instead of spreading its items as separate arguments.
    ''' </summary>
    Private Shared Function CopyNames(ByVal ParamArray targets() As String) As String
        Using form As New FormMain()
            Assert.Equal(0, GetType(FormMain).GetMethod("fileNameCopy", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {targets}))
        End Using
        Return Clipboard.GetText()
    End Function

    <Fact>
    Public Sub FileNameCopyPutsSortedNamesOnClipboard()
        ResetSettings()
        Dim folder As String = NewFolder("b.txt", "a.txt", ".hidden", "sub/c.txt")
        Dim other As String = Path.Combine(NewFolder("0.txt"), "0.txt")
        Dim nl As String = Environment.NewLine
        ' Names from all targets are merged into one sorted list, each followed by a line break;
        ' files in sub are left out, and the hidden file is skipped even when it is named
        ' directly.
        Assert.Equal("0.txt" & nl & "a.txt" & nl & "b.txt" & nl, CopyNames(folder, other, Path.Combine(folder, ".hidden")))
        My.Settings.IncludeHidden = True
        Assert.Equal(".hidden" & nl & ".hidden" & nl & "a.txt" & nl & "b.txt" & nl, CopyNames(folder, Path.Combine(folder, ".hidden")))
        Dim empty As String = NewFolder()
        ' An empty folder gives only a warning and leaves no text on the clipboard, so the names
        ' put there earlier do not survive.
        Assert.Equal({"フォルダ内にファイルがありません。"}, AnswerDialogs(Sub() CopyNames(empty)))
        Assert.False(Clipboard.ContainsText())
    End Sub
End Class
