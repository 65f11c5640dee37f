Imports System.Drawing.Imaging
Imports System.IO

Public Class StandInTests
    <Fact>
    Public Sub ImageSizeColumnShowsSizeOfImagesOnly()
        ResetSettings()
        My.Settings.ListItemDimension = True
        Dim folder As String = NewFolder("a.txt")
        Using picture As New Bitmap(40, 30)
            picture.Save(Path.Combine(folder, "b.png"), ImageFormat.Png)
        End Using
        ' This gives the picture the same time stamp that NewFolder gives the text file, so the
        ' date and time columns match.
        File.SetLastWriteTime(Path.Combine(folder, "b.png"), New DateTime(2020, 1, 2, 3, 4, 5))
        Dim lines() As String = MakeList(folder)
        ' A file that is not an image leaves the size column blank, so its row ends at the time.
        Assert.Equal("├ a.txt                                     5 2020/01/02 03:04:05", lines(5))
        ' EndsWith is used because the byte count of the encoded PNG is not fixed by the test. The
        ' width and height are padded in the text listing.
        Assert.EndsWith(" 2020/01/02 03:04:05   40 x   30", lines(6))
        ' In CSV, the size column becomes an unpadded "40 x 30" field, and a.txt gets an empty
        ' field before its path.
        My.Settings.ListOutputCsv = True
        lines = MakeList(folder)
        Assert.Equal("target,a.txt,5,2020/01/02,03:04:05,," & folder & "/a.txt", lines(5))
        Assert.EndsWith(",2020/01/02,03:04:05,40 x 30," & folder & "/b.png", lines(6))
    End Sub

    <Fact>
    Public Sub SendToBoxesCreateAndDeleteShortcutFiles()
        ResetSettings()
        Dim previous As String = Environment.CurrentDirectory
        ' Mono has no Send To folder, so the shortcut paths are relative to the working folder.
        Environment.CurrentDirectory = NewFolder()
        ' Try/Finally puts the old working folder back even when an assertion fails, so later
        ' tests that use relative paths are unaffected.
        Try
            Assert.Equal(DialogResult.OK, ShowModal(New FormSetting(), Sub(dialog)
                                                                           dialog.CheckBoxTab5EnableFileNameCopy.Checked = True
                                                                           dialog.CheckBoxTab5EnableSendTo.Checked = True
                                                                           dialog.ButtonSave.PerformClick()
                                                                       End Sub))
            ' The shortcuts are plain text of Key=Value lines. The name-copy shortcut passes /C,
            ' and the file-list shortcut passes empty arguments.
            Dim nameCopy() As String = File.ReadAllLines("ファイル名コピー (WinTree.NET).lnk")
            Assert.Contains("TargetPath=" & Application.ExecutablePath, nameCopy)
            Assert.Contains("Arguments=/C", nameCopy)
            Dim fileList() As String = File.ReadAllLines("ファイル一覧 (WinTree.NET).lnk")
            Assert.Contains("TargetPath=" & Application.ExecutablePath, fileList)
            Assert.Contains("Arguments=", fileList)
            Dim shownTicked As Boolean
            ' Reopening the dialog must show both boxes ticked. Unticking them and saving deletes
            ' both shortcuts, so the scratch folder, created empty, is empty again.
            Assert.Equal(DialogResult.OK, ShowModal(New FormSetting(), Sub(dialog)
                                                                           shownTicked = dialog.CheckBoxTab5EnableFileNameCopy.Checked AndAlso dialog.CheckBoxTab5EnableSendTo.Checked
                                                                           dialog.CheckBoxTab5EnableFileNameCopy.Checked = False
                                                                           dialog.CheckBoxTab5EnableSendTo.Checked = False
                                                                           dialog.ButtonSave.PerformClick()
                                                                       End Sub))
            Assert.True(shownTicked)
            Assert.Empty(Directory.GetFiles(Environment.CurrentDirectory))
        Finally
            Environment.CurrentDirectory = previous
        End Try
    End Sub
End Class
