Imports System.IO

''' <summary>
''' Drives the main window through its run and settings buttons and checks the warnings, the list
''' file written and the settings kept, plus the cancel handshake of the progress dialog. ClickRun
''' collects the texts of the dialogs a run raises; for the save dialog that text is the file name
''' it proposes.
''' </summary>
Public Class MainWindowTests
    Private Shared Function ClickRun(ByVal form As FormMain) As List(Of String)
        Return AnswerDialogs(Sub() form.ButtonProc.PerformClick())
    End Function

    <Fact>
    Public Sub ListsFolderIntoFileTheSaveDialogProposes()
        ResetSettings()
        My.Settings.ListItemMD5 = True
        Dim folder As String = NewFolder("a.txt")
        Using form As New FormMain()
            form.Show()
            form.TextBoxTargetFolder.Text = folder
            ' The save dialog proposes the target's name with a fixed suffix, placed beside the
            ' target folder, and after the list is written the folder is remembered as
            ' LastTargetFolder.
            Assert.Equal({"targetのファイル一覧.txt"}, ClickRun(form))
        End Using
        Dim list() As String = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(folder), "targetのファイル一覧.txt"), ShiftJis)
        ' With MD5 switched on, its digest closes the file's line after the update time.
        Assert.EndsWith(" 5 2020/01/02 03:04:05 " & "a5e54d1fd7bb69a228ef0dcd2431367e", list(5))
        Assert.Equal(folder, My.Settings.LastTargetFolder)
    End Sub

    <Fact>
    Public Sub FolderTypedWithTrailingSeparatorNamesItsRootLine()
        ResetSettings()
        Dim folder As String = NewFolder("a.txt")
        Using form As New FormMain()
            form.Show()
            form.TextBoxTargetFolder.Text = folder & Path.DirectorySeparatorChar
            ' A trailing separator is dropped, so the root line is still named target, and the CSV
            ' row ends with the folder path without it.
            Assert.Equal({"targetのファイル一覧.txt"}, ClickRun(form))
            My.Settings.ListOutputCsv = True
            Assert.Equal({"targetのファイル一覧.csv"}, ClickRun(form))
        End Using
        Dim listed = Function(name As String) File.ReadAllLines(Path.Combine(Path.GetDirectoryName(folder), name), ShiftJis)(4)
        Assert.StartsWith("target   ", listed("targetのファイル一覧.txt"))
        Assert.Equal("target,,< Folder >,,," & folder, listed("targetのファイル一覧.csv"))
    End Sub

    ''' <summary>Cancel keeps the progress dialog open until the work has stopped.</summary>
    <Fact>
    Public Sub ProgressDialogCancelWaitsForTheWorkToStop()
        Dim started As Boolean = False
        Dim stopped As Boolean = False
        ' The work stalls until cancellation is asked for, then takes another 300 ms before it
        ' records that it stopped.
        Dim work As ComponentModel.DoWorkEventHandler = Sub(sender, e)
                                                            started = True
                                                            Do Until CType(sender, ComponentModel.BackgroundWorker).CancellationPending
                                                                Threading.Thread.Sleep(10)
                                                            Loop
                                                            Threading.Thread.Sleep(300)
                                                            stopped = True
                                                            e.Cancel = True
                                                        End Sub
        Using files As New TargetFileList(NewFolder(), New FileFilter(Nothing, FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue))
            Assert.Equal(DialogResult.Cancel, ShowModal(New ProgressDialog(work, files), Sub(dialog)
                                                                                            ' Clicking Cancel only after the work has started
                                                                                            ' makes the test depend on the dialog waiting for
                                                                                            ' the worker to end.
                                                                                            Do Until started
                                                                                                Application.DoEvents()
                                                                                            Loop
                                                                                            dialog.ButtonCancel.PerformClick()
                                                                                        End Sub))
        End Using
        ' Stopped being set here shows the dialog returned only after the work ended.
        Assert.True(stopped)
    End Sub

    <Fact>
    Public Sub FolderTextChecksWarnAndListNothing()
        ResetSettings()
        Dim folder As String = NewFolder("a.txt")
        Using form As New FormMain()
            form.Show()
            ' An empty box, a file path and a missing folder each raise exactly one warning and no
            ' save dialog.
            For Each check In {({"", "調査フォルダを指定してください。"}),
                               ({Path.Combine(folder, "a.txt"), "ファイル名は指定できません。" & Environment.NewLine & "フォルダ名を指定してください。"}),
                               ({Path.Combine(folder, "missing"), "指定された調査フォルダが見つかりません。"})}
                form.TextBoxTargetFolder.Text = check(0)
                Assert.Equal({check(1)}, ClickRun(form))
            Next
        End Using
        ' The failed checks leave LastTargetFolder untouched.
        Assert.Equal("", My.Settings.LastTargetFolder)
    End Sub

    <Fact>
    Public Sub FileFilterChecksWarnAndDateRangeFilters()
        ResetSettings()
        My.Settings.EnableFileFilter = True
        Dim folder As String = NewFolder("old.txt", "new.txt")
        File.SetLastWriteTime(Path.Combine(folder, "new.txt"), New DateTime(2024, 6, 1))
        Using form As New FormMain()
            form.Show()
            form.TextBoxTargetFolder.Text = folder
            ' A pattern that climbs to the parent folder is refused.
            form.TextBoxFileFilter.Text = "*.log|.." & Path.DirectorySeparatorChar & "*.txt"
            Assert.Equal({"「ファイルフィルタ」に有効なファイル名パターンを指定してください。"}, ClickRun(form))
            form.TextBoxFileFilter.Text = "*.txt"
            form.ComboBoxFileFilterDateType.SelectedIndex = 2
            form.DateTimePickerStartDate.Value = New DateTime(2024, 12, 31)
            ' A start later than the end is refused.
            form.DateTimePickerEndDate.Value = New DateTime(2024, 1, 1)
            Assert.Equal({"「ファイルフィルタ」に有効な期間を指定してください。"}, ClickRun(form))
            form.DateTimePickerStartDate.Value = New DateTime(2024, 1, 1)
            form.DateTimePickerEndDate.Value = New DateTime(2024, 12, 31)
            Assert.Equal({"targetのファイル一覧.txt"}, ClickRun(form))
        End Using
        ' Only new.txt, written inside the chosen period, is kept, while old.txt falls outside it.
        Dim list As String = File.ReadAllText(Path.Combine(Path.GetDirectoryName(folder), "targetのファイル一覧.txt"), ShiftJis)
        Assert.Contains("new.txt", list)
        Assert.DoesNotContain("old.txt", list)
    End Sub
    <Fact>
    Public Sub SettingsButtonShowsFilterPanelWhenEnabled()
        ResetSettings()
        Using form As New FormMain()
            form.Show()
            Dim height As Integer = form.ClientSize.Height
            Answer(Of FormSetting)(Sub(dialog)
                                       dialog.CheckBoxTab5EnableFileFilter.Checked = True
                                       dialog.ButtonSave.PerformClick()
                                   End Sub, Sub() form.ButtonSetting.PerformClick())
            Assert.True(form.PanelFileFilter.Visible)
            ' Saving with the filter enabled shows the filter panel, and the window grows by
            ' exactly the panel's height.
            Assert.Equal(height + form.PanelFileFilter.Height, form.ClientSize.Height)
        End Using
    End Sub
End Class
