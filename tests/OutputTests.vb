Imports System.IO
Imports System.Text

Public Class OutputTests
    <Fact>
    Public Sub CsvListingHasRowsWithRelativeNames()
        ResetSettings()
        My.Settings.ListOutputCsv = True
        ' NewFolder writes each file's own relative name into it as content and sets its time to
        ' 2020/01/02 03:04:05, so "a.txt" holds 5 bytes, "x,y.txt" 7 and "sub/c.txt" 9, which sum
        ' to the 21 bytes in the total line.
        Dim folder As String = NewFolder("a.txt", "x,y.txt", "sub/c.txt")
        Dim lines() As String = MakeList(folder)
        ' The header date and time come from the "2026/12/15 10:20:30" string that MakeList passes
        ' to putFileList, split into two CSV fields.
        Assert.Equal("ファイル一覧作成日時,2026/12/15,10:20:30", lines(0))
        ' Folder rows name folders from the last segment of the listed path ("target"). The
        ' subfolder's rows come before the root's own files. A field holding a comma, whether the
        ' name or the absolute path, is wrapped in double quotes.
        Assert.Equal(New String() {
            "フォルダ名,ファイル名,バイト数,更新日付,更新時刻,絶対パス名",
            New String("─"c, 39),
            "target,,< Folder >,,," & folder,
            "target/sub,,< Folder >,,," & folder & "/sub",
            "target/sub,c.txt,9,2020/01/02,03:04:05," & folder & "/sub/c.txt",
            "target,a.txt,5,2020/01/02,03:04:05," & folder & "/a.txt",
            "target,""x,y.txt"",7,2020/01/02,03:04:05,""" & folder & "/x,y.txt""",
            New String("─"c, 39),
            "2 個のフォルダと 3 個 21 Byte のファイルがあります。"}, lines.Skip(2))
    End Sub

    <Fact>
    Public Sub HtmlListingFillsShippedTemplateWithRelativeLinks()
        ResetSettings()
        My.Settings.ListOutputHtml = True
        Dim lines() As String = MakeList(NewFolder("a&b.txt"))
        Dim template() As String = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "basehtml", "Standard.html"))
        ' Everything outside one template line must come through unchanged: the first eight lines
        ' match directly, and the template lines after index 8 must equal the listing's last three
        ' lines.
        Assert.Equal(template.Take(8), lines.Take(8))
        ' The ampersand is escaped as &amp; both in the relative file: link and in the link text.
        Assert.Contains("<A href=""file:target/a&amp;b.txt"">a&amp;b.txt</A>", lines(13))
        Assert.Equal(template.Skip(9), lines.Skip(lines.Length - 3))
    End Sub

    ''' <summary>A template with the Body marker ends every listing line with &lt;BR&gt;, in the charset it declares.</summary>
    <Fact>
    Public Sub HtmlListingWithBodyMarkerEndsLinesWithBreak()
        ResetSettings()
        Dim template As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "basehtml", "BodyTest.html")
        ' Writing this template into the shipped basehtml folder and naming it in
        ' ListOutputHtmlStyle makes the listing use it instead of Standard.html.
        File.WriteAllLines(template, {"<META charset=UTF-8>", "<!-- WinTree.NET Body -->", "</BODY>"})
        My.Settings.ListOutputHtml = True
        My.Settings.ListOutputHtmlStyle = "BodyTest.html"
        Dim folder As String = NewFolder("a.txt")
        MakeList(folder)
        ' The template is deleted before any assertion runs, so a failed check does not leave it
        ' in basehtml for later tests.
        File.Delete(template)
        ' The output is read as UTF-8, not with MakeList's Shift-JIS, because that is the charset
        ' the template declares.
        Dim lines() As String = File.ReadAllLines(Path.Combine(Path.GetDirectoryName(folder), "list.txt"), Encoding.UTF8)
        Assert.Equal("<META charset=UTF-8>", lines(0))
        Assert.Equal("<BR>", lines(2))
        Assert.Equal("ファイル／フォルダ名                              バイト数   更新日付 更新時刻<BR>", lines(3))
        Assert.Equal("1 個のフォルダと 1 個 5 Byte のファイルがあります。<BR>", lines(lines.Length - 2))
        Assert.Equal("</BODY>", lines.Last())
    End Sub
End Class
