Imports System.IO

''' <summary>
''' Lists folders through a FileFilter built in code and checks which files survive and how the
''' filter is described in the header.
''' </summary>
Public Class FileFilterTests
    <Fact>
    Public Sub PatternsListOnlyMatchingFilesAndShowInHeader()
        ResetSettings()
        Dim folder As String = NewFolder("a.txt", "b.log", "c.csv", "README")
        ' Spaces around each pattern and empty parts between bars are dropped, and the rest is
        ' shown joined by bars; files matching no pattern, including one without an extension, are
        ' left out.
        Dim list As String = String.Join(vbLf, MakeList(folder, New FileFilter(" *.txt | | *.log ", FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)))
        Assert.Contains("   ファイルフィルタ：[*.txt|*.log]", list)
        Assert.Contains("a.txt", list)
        Assert.Contains("b.log", list)
        Assert.DoesNotContain("c.csv", list)
        Assert.DoesNotContain("README", list)
    End Sub

    <Fact>
    Public Sub NoPatternListsEveryFileAndDotStarDropsNamesWithoutDot()
        ResetSettings()
        Dim folder As String = NewFolder("a.txt", "README")
        Dim all As String = String.Join(vbLf, MakeList(folder))
        Assert.Contains("README", all)
        Assert.DoesNotContain("一覧作成条件", all)
        ' Without a pattern every file is listed and no condition header appears, while *.* keeps
        ' only names that contain a dot.
        Dim dotted As String = String.Join(vbLf, MakeList(folder, New FileFilter("*.*", FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)))
        Assert.Contains("a.txt", dotted)
        Assert.DoesNotContain("README", dotted)
    End Sub

    <Fact>
    Public Sub UpdateDateRangeKeepsWholeFirstAndLastDaysOnly()
        ResetSettings()
        Dim folder As String = NewFolder("before.txt", "first.txt", "last.txt", "after.txt")
        File.SetLastWriteTime(Path.Combine(folder, "before.txt"), New DateTime(2024, 1, 31, 23, 59, 0))
        File.SetLastWriteTime(Path.Combine(folder, "first.txt"), New DateTime(2024, 2, 1, 8, 0, 0))
        File.SetLastWriteTime(Path.Combine(folder, "last.txt"), New DateTime(2024, 2, 29, 18, 0, 0))
        File.SetLastWriteTime(Path.Combine(folder, "after.txt"), New DateTime(2024, 3, 1, 0, 0, 0))
        ' Only the date part of each bound counts, so files on the first and last days are kept at
        ' any hour, while the minute before and the midnight after the range are dropped.
        Dim filter As New FileFilter(Nothing, FileFilterDateType.UPDATE, New DateTime(2024, 2, 1, 12, 0, 0), New DateTime(2024, 2, 29, 12, 0, 0))
        Dim list As String = String.Join(vbLf, MakeList(folder, filter))
        Assert.Contains("更新日付が2024/02/01から2024/02/29まで", list)
        Assert.Contains("first.txt", list)
        Assert.Contains("last.txt", list)
        Assert.DoesNotContain("before.txt", list)
        Assert.DoesNotContain("after.txt", list)
    End Sub
End Class
