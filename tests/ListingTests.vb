Imports System.IO

''' <summary>
''' Checks the whole default text list of a small folder line by line.
''' </summary>
Public Class ListingTests
    <Fact>
    Public Sub TextListingHasTreeColumnsAndFooter()
        ResetSettings()
        Dim folder As String = NewFolder("b.txt", "a.txt", "sub/c.txt")
        Dim lines() As String = MakeList(folder)
        Dim border As String = New String("─"c, 39)
        ' The root line comes first, folders precede files, each size equals its name's length so
        ' the summary totals 5 + 5 + 9 = 19, and the 39 full-width border pieces fill the default
        ' 78 columns.
        Assert.Equal(New String() {
            "                                      ファイル一覧作成日時 2026/12/15 10:20:30",
            "",
            "ファイル／フォルダ名                              バイト数   更新日付 更新時刻",
            border,
            "target                                          < Folder >",
            "├ sub                                          < Folder >",
            "│ └ c.txt                                              9 2020/01/02 03:04:05",
            "├ a.txt                                                 5 2020/01/02 03:04:05",
            "└ b.txt                                                 5 2020/01/02 03:04:05",
            border,
            "2 個のフォルダと 3 個 19 Byte のファイルがあります。"}, lines)
    End Sub
End Class
