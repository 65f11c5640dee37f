Imports System.IO

Public Class FileFilterTests
    <Fact>
    Public Sub PatternsListOnlyMatchingFilesAndShowInHeader()
        ResetSettings()
        Dim folder As String = NewFolder("a.txt", "b.log", "c.csv", "README")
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
        Dim dotted As String = String.Join(vbLf, MakeList(folder, New FileFilter("*.*", FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)))
        Assert.Contains("a.txt", dotted)
        Assert.DoesNotContain("README", dotted)
    End Sub

    <Fact>
    Public Sub UpdateDateRangeKeepsOnlyFilesInside()
        ResetSettings()
        Dim folder As String = NewFolder("old.txt", "new.txt")
        File.SetLastWriteTime(Path.Combine(folder, "new.txt"), New DateTime(2024, 6, 1))
        Dim filter As New FileFilter(Nothing, FileFilterDateType.UPDATE, New DateTime(2024, 1, 1), New DateTime(2024, 12, 31))
        Dim list As String = String.Join(vbLf, MakeList(folder, filter))
        Assert.Contains("更新日付が2024/01/01から2024/12/31まで", list)
        Assert.Contains("new.txt", list)
        Assert.DoesNotContain("old.txt", list)
    End Sub
End Class
