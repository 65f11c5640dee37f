Imports System.IO

''' <summary>
''' Lists small folders under different column, size, sort, style, margin and depth settings and
''' checks the exact text. ResetSettings starts each test from defaults, the tests change
''' My.Settings directly, and MakeList returns the list as lines; with default settings the first
''' five are the header and the root folder line.
''' </summary>
Public Class ContentTests
    ''' <summary>
    ''' A DateTime left as Nothing equals DateTime.MinValue, so an omitted date, or MinValue itself,
    ''' gives the fixed write time the listings expect.
    ''' </summary>
    Private Shared Function Write(ByVal folder As String, ByVal name As String, ByVal content As String, Optional ByVal updated As DateTime = Nothing) As String
        Dim filePath As String = Path.Combine(folder, name)
        File.WriteAllText(filePath, content)
        File.SetLastWriteTime(filePath, If(updated = Nothing, New DateTime(2020, 1, 2, 3, 4, 5), updated))
        Return filePath
    End Function

    Private Shared Function Names(ByVal lines() As String) As String()
        ' Skips the five header lines and the last two, the closing border and the summary, then
        ' cuts off the two-character tree piece and keeps the text up to the first space; this
        ' fits only entries directly under the root whose names hold no space.
        Return lines.Skip(5).Take(lines.Length - 7).Select(Function(line) line.Substring(2).Split(" "c)(0)).ToArray()
    End Function

    <Fact>
    Public Sub ColumnsShowAttributeDatesVersionAndDigests()
        ResetSettings()
        For Each column As String In {"ListItemAttribute", "ListItemCreateDate", "ListItemCreateTime", "ListItemFileVersion", "ListItemMD5", "ListItemSHA1", "ListItemSHA256"}
            My.Settings(column) = True
        Next
        My.Settings.ListFormatMaxColumn = 300
        Dim folder As String = NewFolder()
        Dim created As DateTime = File.GetCreationTime(Write(folder, "abc.dat", "abc"))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WinTreeNET.exe"), Path.Combine(folder, "program.exe"))
        Dim lines() As String = MakeList(folder)
        ' All seven extra columns are on and the width is 300 so none is cut; the data file shows
        ' size 3, four dashes for its attributes, both dates, a blank 17-space version column and
        ' then the three digests of its content.
        Assert.EndsWith("           3 ---- " & created.ToString("yyyy/MM/dd HH:mm:ss") & " 2020/01/02 03:04:05" & New String(" "c, 17) &
                        " 900150983cd24fb0d6963f7d28e17f72 a9993e364706816aba3e25717850c26c9cd0d89d ba7816bf8f01cfea414140de5dae2223b00361a396177a9cb410ff61f20015ad", lines(5))
        ' Unlike the data file, the copied program carries a file version.
        Assert.Contains(" 1.0.0.0          ", lines(6))
    End Sub

    <Fact>
    Public Sub SizesInBytesCompactOrDashesWhenTooManyDigits()
        ResetSettings()
        Dim folder As String = NewFolder()
        Write(folder, "big.dat", New String("x"c, 2048))
        Write(folder, "small.dat", "12345")
        Dim lines() As String = MakeList(folder)
        Assert.Contains("       2,048 2020/01/02", lines(5))
        My.Settings.ListFormatDisplayNormalSize = False
        My.Settings.ListFormatDisplayCompactSize = True
        lines = MakeList(folder)
        ' Compact sizes show 2048 bytes as 2 K, while 5 bytes keep a blank where the unit letter
        ' would go.
        Assert.Contains("  2 K 2020/01/02", lines(5))
        Assert.Contains("  5   2020/01/02", lines(6))
        My.Settings.ListFormatDisplayNormalSize = True
        ' Limited to three characters, the five-character 2,048 cannot fit and is replaced by
        ' three dashes.
        My.Settings.ListFormatSizeColumns = 3
        Assert.Contains(" --- 2020/01/02", MakeList(folder)(5))
    End Sub

    <Fact>
    Public Sub SortKeysOrdersCaseFoldingAndNameTieBreak()
        ResetSettings()
        Dim folder As String = NewFolder()
        Write(folder, "b.txt", "xx", New DateTime(2021, 1, 1))
        Write(folder, "a.txt", "yy", New DateTime(2023, 1, 1))
        Write(folder, "c.txt", "zzzz", New DateTime(2022, 1, 1))
        My.Settings.ListOrderFileName = False
        My.Settings.ListOrderSize = True
        My.Settings.ListOrderAscending = False
        My.Settings.ListOrderDescending = True
        ' By size descending, c.txt with 4 bytes leads, and a.txt and b.txt, both 2 bytes, fall
        ' back to name order with a.txt first even though the main order is descending.
        Assert.Equal({"c.txt", "a.txt", "b.txt"}, Names(MakeList(folder)))
        My.Settings.ListOrderSize = False
        My.Settings.ListOrderUpdateDate = True
        Assert.Equal({"a.txt", "c.txt", "b.txt"}, Names(MakeList(folder)))
        My.Settings.ListOrderUpdateDate = False
        My.Settings.ListOrderFileName = True
        Directory.CreateDirectory(Path.Combine(folder, "x"))
        Directory.CreateDirectory(Path.Combine(folder, "y"))
        ' Even in descending name order, folders come before files.
        Assert.Equal({"y", "x", "c.txt", "b.txt", "a.txt"}, Names(MakeList(folder)))

        Dim cased As String = NewFolder()
        Write(cased, "p.B", "")
        Write(cased, "q.b", "")
        My.Settings.ListOrderFileName = False
        My.Settings.ListOrderExtension = True
        My.Settings.ListOrderAscending = True
        My.Settings.ListOrderDescending = False
        Assert.Equal({"p.B", "q.b"}, Names(MakeList(cased)))
        My.Settings.ListOrderCaseInsensitive = False
        ' Case-insensitive, both extensions are equal and the names decide; case-sensitive, the
        ' lower-case b ranks ahead of the upper-case B, which is not the order their character
        ' codes give.
        Assert.Equal({"q.b", "p.B"}, Names(MakeList(cased)))

        ' Times that differ in the hour's digit count, and across a year end.
        Dim timed As String = NewFolder()
        Write(timed, "d.txt", "", New DateTime(2021, 1, 1, 10, 0, 0))
        Write(timed, "e.txt", "", New DateTime(2020, 12, 31, 10, 0, 0))
        Write(timed, "f.txt", "", New DateTime(2021, 1, 1, 9, 0, 0))
        My.Settings.ListOrderExtension = False
        My.Settings.ListOrderUpdateDate = True
        ' The previous year's file leads and 9 o'clock precedes 10 o'clock, an order that
        ' comparing unpadded hour text would reverse.
        Assert.Equal({"e.txt", "f.txt", "d.txt"}, Names(MakeList(timed)))
    End Sub

    <Fact>
    Public Sub StylesSummariseFilesOrListFoldersOnly()
        ResetSettings()
        Dim longName As String = New String("c"c, 38) & ".txt"
        Dim folder As String = NewFolder("a.txt", "bb.txt", longName, "sub/c.txt")
        My.Settings.ListFormatStyle1 = False
        My.Settings.ListFormatStyle2 = True
        My.Settings.ListFormatMaxColumn = 58
        Dim lines() As String = MakeList(folder)
        ' Style 2 replaces each folder's files by a count and byte total, 9 for c.txt and 5 + 6 +
        ' 42 = 53 for the root, then packs the names into lines of at most 58 columns; the
        ' 3-column indent plus "a.txt, bb.txt, " leaves no room for the 42-character name, so it
        ' gets its own line.
        Assert.Equal("│ └ ( 1 個のファイル )             9", lines(6))
        Assert.Equal("│    c.txt", lines(7))
        Assert.Equal("└ ( 3 個のファイル )               53", lines(8))
        Assert.Equal("   a.txt, bb.txt,", lines(9))
        Assert.Equal("   " & longName, lines(10))
        My.Settings.ListFormatStyle2 = False
        My.Settings.ListFormatStyle3 = True
        lines = MakeList(folder)
        Assert.Equal("└ ( 3 個のファイル )               53", lines(7))
        ' Style 3 keeps only the summaries, and the border of 29 full-width pieces fills the 58
        ' columns, each piece taking two.
        Assert.Equal(New String("─"c, 29), lines(8))
        My.Settings.ListFormatStyle3 = False
        My.Settings.ListFormatStyle4 = True
        lines = MakeList(folder)
        Assert.StartsWith("└ sub ", lines(5))
        ' Style 4 lists folders only, and the summary counts just them.
        Assert.Equal("2 個のフォルダがあります。", lines(7))
    End Sub

    <Fact>
    Public Sub MarginLinesHalfWidthPiecesAndLongNames()
        ResetSettings()
        My.Settings.ListFormatMergin = 1
        My.Settings.ListFormatBorderHalf = True
        My.Settings.ListFormatBorderFull = False
        My.Settings.ListFormatMaxColumn = 60
        Dim folder As String = NewFolder("a_long_name_that_does_not_fit.txt", "sub/c.txt")
        Dim lines() As String = MakeList(folder)
        ' Half-width pieces give a border of 60 hyphens, one per column; margin 1 adds a line
        ' holding only the vertical pieces before each folder's entries and after a subtree, left
        ' empty once no vertical piece continues, and a name too long for its column wraps onto an
        ' indented line.
        Assert.Equal(New String("-"c, 60), lines(3))
        Assert.Equal(New String() {
            "|",
            "|- sub                        < Folder >",
            "|  |",
            "|  +- c.txt                            9 2020/01/02 03:04:05",
            "|",
            "+- a_long_name_that_does_not          33 2020/01/02 03:04:05",
            "   _fit.txt",
            ""}, lines.Skip(5).Take(8))

        My.Settings.ListFormatBorderHalfBorder = ""
        lines = MakeList(folder)
        ' An empty border piece leaves the border line empty, and the creation-time line is then
        ' expected without right-aligning padding; the total 42 is 33 + 9.
        Assert.Equal({"ファイル一覧作成日時 2026/12/15 10:20:30", ""}, {lines(0), lines(3)})
        Assert.Equal("2 個のフォルダと 2 個 42 Byte のファイルがあります。", lines.Last())
    End Sub

    <Fact>
    Public Sub HiddenFilesSubfoldersAndDepthLimit()
        ResetSettings()
        Dim folder As String = NewFolder(".hidden", "sub/deep/d.txt")
        Dim all As String = String.Join(vbLf, MakeList(folder))
        Assert.DoesNotContain(".hidden", all)
        Assert.Contains("d.txt", all)
        My.Settings.IncludeHidden = True
        My.Settings.HierarchyLimit = 2
        Dim limited As String = String.Join(vbLf, MakeList(folder))
        ' With hidden files included and the depth limited to 2, the folder deep is still listed
        ' but the file inside it is not, and the header states the limit.
        Assert.Contains("└ .hidden", limited)
        Assert.Contains("   階層制限：最大 2 階層", limited)
        Assert.Contains("│ └ deep", limited)
        Assert.DoesNotContain("d.txt", limited)
        My.Settings.CheckAllSubFolder = False
        Dim top() As String = MakeList(folder)
        ' Without all subfolders only one level is read, so sub has no entries under it and
        ' appears ahead of the hidden file.
        Assert.Equal("   階層制限：最大 1 階層", top(3))
        Assert.StartsWith("├ sub ", top(8))
        Assert.StartsWith("└ .hidden ", top(9))
    End Sub
End Class
