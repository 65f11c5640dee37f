' Writes a folder listing to a file as aligned plain text, as HTML built on a template file, or as
' CSV. The choice of format, columns and border characters comes from My.Settings. The constructor
' reads the settings once: it picks the output encoding, builds the column title row and the
' border line, and works out how many bytes the name column can use. The caller then makes the
' calls in this order: putHeader, the row writers (putListInfo, putStyle2ListInfo, putCsvListInfo
' and the margin helpers), putFooter, and finally Dispose. All text widths are counted in
' Shift-JIS bytes, so a full-width character takes two columns.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Holds the open output writer and the layout worked out in the constructor. The get*Field
''' functions build the fixed-width cells that callers join into the listItemInfo text passed to the
''' row writers.
''' </summary>
Public Class ListFormat
    Implements IDisposable


    ''' <summary>
    ''' Column titles. In text output, each title is padded to its column width measured in bytes,
    ''' not characters.
    ''' </summary>
    Public Const TARGETNAME_TITLE As String = "ファイル／フォルダ名"
    Private Const TARGETFOLDERNAME_TITLE As String = "フォルダ名"
    Private Const TARGETFILENAME_TITLE As String = "ファイル名"
    Private Const NORMAL_SIZE_TITLE As String = "バイト数"
    Private Const COMPACT_SIZE_TITLE As String = "サイズ"
    Private Const ATTRIBUTE_TITLE As String = "属性"
    Private Const CREATE_DATE_TITLE As String = "作成日付"
    Private Const CREATE_TIME_TITLE As String = "作成時刻"
    Private Const UPDATE_DATE_TITLE As String = "更新日付"
    Private Const UPDATE_TIME_TITLE As String = "更新時刻"
    Private Const DIMENSION_TITLE As String = "大きさ"
    Private Const MD5_HASH_TITLE As String = "MD5"
    Private Const SHA1_HASH_TITLE As String = "SHA1"
    Private Const SHA256_HASH_TITLE As String = "SHA256"
    Private Const FILE_VERSION_TITLE As String = "バージョン"
    Private Const ABSOLUTE_PATH_TITLE As String = "絶対パス名"
    ''' <summary>
    ''' This marker is 11 bytes, so in compact size mode the size column is 12 bytes wide, including
    ''' one leading space.
    ''' </summary>
    Public Const FOLDER_SIZE_STRING As String = " < Folder >"

    ''' <summary>
    ''' Fixed column widths in bytes, each counting one space that separates the column from the one
    ''' before it. Each hash width is one more than the number of hex digits in that hash.
    ''' </summary>
    Public Const ATTRIBUTE_COLUMNS As Integer = 5
    Public Const DATE_COLUMNS As Integer = 11
    Public Const TIME_COLUMNS As Integer = 9
    Public Const DIMENSION_COLUMNS As Integer = 12
    Public Const MD5_HASH_COLUMNS As Integer = 33
    Public Const SHA1_HASH_COLUMNS As Integer = 41
    Public Const SHA256_HASH_COLUMNS As Integer = 65
    Public Const FILE_VERSION_COLUMNS As Integer = 17


    ''' <summary>
    ''' Codes used in treeElements, one character per nesting level; getTree maps each code to the
    ''' configured border text.
    ''' </summary>
    Public Const TREE_VERTICAL As String = "V"
    Public Const TREE_SPACE As String = "S"
    Public Const TREE_BRANCH As String = "B"
    Public Const TREE_TIP As String = "T"


    ''' <summary>
    ''' The folder under the application directory that holds the HTML templates; the template file
    ''' name comes from ListOutputHtmlStyle.
    ''' </summary>
    Public Shared ReadOnly HTML_BASEFILES_DIR As String = Path.DirectorySeparatorChar & "basehtml" & Path.DirectorySeparatorChar
    ''' <summary>
    ''' Marker lines in the template. Rows go where a marker sits, and the body marker also turns on
    ''' a "&lt;BR&gt;" ending for every written line.
    ''' </summary>
    Private Const HTML_MYBODY_KEY As String = "<!-- WinTree.NET Body -->"
    Private Const HTML_MYPREBODY_KEY As String = "<!-- WinTree.NET PreBody -->"


    ''' <summary>
    ''' Opened by the constructor and closed only by Dispose; every put method writes through it.
    ''' </summary>
    Private myStream As StreamWriter = Nothing
    ''' <summary>
    ''' Bytes left for the tree plus the name, once every enabled column has been subtracted from
    ''' ListFormatMaxColumn.
    ''' </summary>
    Private nameFieldColumns As Integer
    Private sizeFieldColumns As Integer
    Private title As String
    Private separator As String
    ''' <summary>
    ''' Shift-JIS encoding used only to measure and cut text by byte width. The output file may use
    ''' a different encoding.
    ''' </summary>
    Private enc As Encoding

    Private elementVertical As String
    Private elementSpace As String
    Private elementBranch As String
    Private elementTip As String

    ''' <summary>
    ''' All lines of the HTML template. putHeader writes the part before the marker, and putFooter
    ''' writes the rest.
    ''' </summary>
    Private baseHtmlList() As String = Nothing

    ''' <summary>
    ''' Index of the first template line after the marker. putHeader sets it and putFooter reads it.
    ''' </summary>
    Private baseHtmlFooterLine As Integer = 0

    ''' <summary>
    ''' Empty for text and CSV output. It becomes "&lt;BR&gt;" once putHeader meets the body marker,
    ''' and from then on it is added to each line written.
    ''' </summary>
    Private lineTerminator As String = ""
    Private relativePathStartIndex As Integer = 0
    ''' <summary>
    ''' Number of CSV columns in the title row. putCsvMerginLine writes csvItems - 1 commas so that
    ''' its blank rows have the same number of cells.
    ''' </summary>
    Private csvItems As Integer = 0


    ''' <summary>
    ''' Needs every setting it reads to be filled in before it runs. It throws ApplicationException
    ''' if the HTML template cannot be read.
    ''' </summary>
    Public Sub New(ByVal outputFile As String, ByVal targetFolder As String)
        Dim byteSeparatorLen As Integer
        Dim strSeparator As String
        Dim myEncodeName As String = "Shift-JIS"

        ' Relative paths start at the target folder's own name. For example, "C:\work\src" gives 7
        ' + 1 = 8, so "C:\work\src\a.txt" becomes "src\a.txt". With no separator the index is 0
        ' and the whole path is kept.
        relativePathStartIndex = targetFolder.LastIndexOf(Path.DirectorySeparatorChar) + 1
        ' Width measurement always uses Shift-JIS, whatever encoding the output file gets.
        enc = Encoding.GetEncoding("Shift-JIS")

        ' 出力ファイルの文字コード決定
        If (My.Settings.ListOutputHtml = True) Then
            Dim mtch As Match
            Dim exp As Regex


            Dim setupFileName As String = My.Application.Info.DirectoryPath & HTML_BASEFILES_DIR & My.Settings.ListOutputHtmlStyle

            Dim setupFileReader As StreamReader = Nothing


            ' Takes the text after "charset=" up to a space, ';', '"' or '>'. For example,
            ' content="text/html; charset=UTF-8"> gives "UTF-8". If no line matches, the output
            ' stays Shift-JIS.
            exp = New Regex("charset=[^ ;"">]+", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

            Try
                setupFileReader = New StreamReader(setupFileName, enc)
                Do While setupFileReader.Peek() > -1
                    Dim work As String = setupFileReader.ReadLine()
                    mtch = exp.Match(work)
                    If mtch.Success Then
                        ' Only the first matching line counts, and the scan stops there.
                        myEncodeName = mtch.Value.Substring("charset=".Length)
                        Exit Do
                    End If

                Loop
            Catch e As Exception
                ' Any read failure, including a missing template, is rethrown as
                ' ApplicationException that carries the full text of the original exception.
                Throw New ApplicationException(e.ToString)
            Finally
                If Not (setupFileReader Is Nothing) Then
                    setupFileReader.Close()
                End If
            End Try
        End If


        ' Overwrites any existing file. In HTML mode the encoding is the charset declared in the
        ' template, so the file matches its own meta tag.
        myStream = New StreamWriter(outputFile, False, Encoding.GetEncoding(myEncodeName))

        If (My.Settings.ListOutputHtml = True) Then
            Dim myEncoding As Encoding = Encoding.GetEncoding(myEncodeName)
            Dim setupFileName As String = My.Application.Info.DirectoryPath & HTML_BASEFILES_DIR & My.Settings.ListOutputHtmlStyle

            Try
                ' The template is read a second time, now with the detected encoding, so its lines
                ' are written back unchanged.
                baseHtmlList = File.ReadAllLines(setupFileName, myEncoding)
            Catch e As Exception
                Throw New ApplicationException(e.ToString)
            End Try
        End If

        If (My.Settings.ListFormatDisplayNormalSize = True) Then
            ' The width is the digits, plus one comma per group of three digits, plus one leading
            ' space. For example, 10 columns gives 1 + 10 + Floor(9 / 3) = 14.
            sizeFieldColumns = 1 + My.Settings.ListFormatSizeColumns + Math.Floor(((My.Settings.ListFormatSizeColumns - 1) / 3))
        Else
            ' Compact sizes such as "1,023 K" fit within the folder marker's width, so that marker
            ' sets the column width.
            sizeFieldColumns = 1 + enc.GetByteCount(FOLDER_SIZE_STRING)
        End If


        title = ""
        nameFieldColumns = My.Settings.ListFormatMaxColumn

        ' Style 1 shows only the columns switched on in the settings. Every other style always
        ' shows size, creation date and creation time in text form, and adds no CSV columns.
        If (My.Settings.ListFormatStyle1 = True) Then
            If (My.Settings.ListItemSize = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    If (My.Settings.ListFormatDisplayNormalSize = True) Then
                        title = title & "," & NORMAL_SIZE_TITLE
                    Else
                        title = title & "," & COMPACT_SIZE_TITLE
                    End If
                Else
                    If (My.Settings.ListFormatDisplayNormalSize = True) Then
                        ' padLeng is in bytes but PadLeft counts characters, so the title length
                        ' is added back. For example, "バイト数" is 4 characters and 8 bytes; with a
                        ' width of 14, padLeng is 6 and PadLeft(10) adds 6 spaces.
                        Dim padLeng As Integer = sizeFieldColumns - enc.GetByteCount(NORMAL_SIZE_TITLE)
                        title = title & NORMAL_SIZE_TITLE.PadLeft(NORMAL_SIZE_TITLE.Length + padLeng)
                    Else
                        Dim padLeng As Integer = sizeFieldColumns - enc.GetByteCount(COMPACT_SIZE_TITLE)
                        title = title & COMPACT_SIZE_TITLE.PadLeft(COMPACT_SIZE_TITLE.Length + padLeng)
                    End If

                End If
                ' The name column loses the size column's width whether the output is CSV or text.
                nameFieldColumns = nameFieldColumns - sizeFieldColumns
                csvItems = csvItems + 1
            End If


            If (My.Settings.ListItemAttribute = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & ATTRIBUTE_TITLE
                Else
                    Dim padLeng As Integer = ATTRIBUTE_COLUMNS - enc.GetByteCount(ATTRIBUTE_TITLE)
                    title = title & ATTRIBUTE_TITLE.PadLeft(ATTRIBUTE_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - ATTRIBUTE_COLUMNS
                csvItems = csvItems + 1
            End If


            If (My.Settings.ListItemCreateDate = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & CREATE_DATE_TITLE
                Else
                    Dim padLeng As Integer = DATE_COLUMNS - enc.GetByteCount(CREATE_DATE_TITLE)
                    title = title & CREATE_DATE_TITLE.PadLeft(CREATE_DATE_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - DATE_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemCreateTime = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & CREATE_TIME_TITLE
                Else
                    Dim padLeng As Integer = TIME_COLUMNS - enc.GetByteCount(CREATE_TIME_TITLE)
                    title = title & CREATE_TIME_TITLE.PadLeft(CREATE_TIME_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - TIME_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemUpdateDate = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & UPDATE_DATE_TITLE
                Else
                    Dim padLeng As Integer = DATE_COLUMNS - enc.GetByteCount(UPDATE_DATE_TITLE)
                    title = title & UPDATE_DATE_TITLE.PadLeft(UPDATE_DATE_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - DATE_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemUpdateTime = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & UPDATE_TIME_TITLE
                Else
                    Dim padLeng As Integer = TIME_COLUMNS - enc.GetByteCount(UPDATE_TIME_TITLE)
                    title = title & UPDATE_TIME_TITLE.PadLeft(UPDATE_TIME_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - TIME_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemDimension = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & DIMENSION_TITLE
                Else
                    ' Unlike the right-aligned columns above, these columns are left-aligned after
                    ' one space. The "- 1" accounts for that space.
                    Dim padLeng As Integer = DIMENSION_COLUMNS - enc.GetByteCount(DIMENSION_TITLE) - 1
                    title = title & " " & DIMENSION_TITLE.PadRight(DIMENSION_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - DIMENSION_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemFileVersion = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & FILE_VERSION_TITLE
                Else
                    Dim padLeng As Integer = FILE_VERSION_COLUMNS - enc.GetByteCount(FILE_VERSION_TITLE) - 1
                    title = title & " " & FILE_VERSION_TITLE.PadRight(FILE_VERSION_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - FILE_VERSION_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemMD5 = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & MD5_HASH_TITLE
                Else
                    Dim padLeng As Integer = MD5_HASH_COLUMNS - enc.GetByteCount(MD5_HASH_TITLE) - 1
                    title = title & " " & MD5_HASH_TITLE.PadRight(MD5_HASH_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - MD5_HASH_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemSHA1 = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & SHA1_HASH_TITLE
                Else
                    Dim padLeng As Integer = SHA1_HASH_COLUMNS - enc.GetByteCount(SHA1_HASH_TITLE) - 1
                    title = title & " " & SHA1_HASH_TITLE.PadRight(SHA1_HASH_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - SHA1_HASH_COLUMNS
                csvItems = csvItems + 1
            End If

            If (My.Settings.ListItemSHA256 = True) Then
                If (My.Settings.ListOutputCsv = True) Then
                    title = title & "," & SHA256_HASH_TITLE
                Else
                    Dim padLeng As Integer = SHA256_HASH_COLUMNS - enc.GetByteCount(SHA256_HASH_TITLE) - 1
                    title = title & " " & SHA256_HASH_TITLE.PadRight(SHA256_HASH_TITLE.Length + padLeng)
                End If
                nameFieldColumns = nameFieldColumns - SHA256_HASH_COLUMNS
                csvItems = csvItems + 1
            End If

            ' CSV rows end with the absolute path, which has no text-mode column.
            If (My.Settings.ListOutputCsv = True) Then
                title = title & "," & ABSOLUTE_PATH_TITLE
                csvItems = csvItems + 1
            End If

        Else
            ' The fixed column set for the other styles. nameFieldColumns shrinks in the same way
            ' as in Style 1.
            If (My.Settings.ListFormatDisplayNormalSize = True) Then
                Dim padLeng As Integer = sizeFieldColumns - enc.GetByteCount(NORMAL_SIZE_TITLE)
                title = title & NORMAL_SIZE_TITLE.PadLeft(NORMAL_SIZE_TITLE.Length + padLeng)
            Else
                Dim padLeng As Integer = sizeFieldColumns - enc.GetByteCount(COMPACT_SIZE_TITLE)
                title = title & COMPACT_SIZE_TITLE.PadLeft(COMPACT_SIZE_TITLE.Length + padLeng)
            End If
            nameFieldColumns = nameFieldColumns - sizeFieldColumns

            Dim paddLeng1 As Integer = DATE_COLUMNS - enc.GetByteCount(CREATE_DATE_TITLE)
            title = title & CREATE_DATE_TITLE.PadLeft(CREATE_DATE_TITLE.Length + paddLeng1)
            nameFieldColumns = nameFieldColumns - DATE_COLUMNS

            Dim paddLeng2 As Integer = TIME_COLUMNS - enc.GetByteCount(CREATE_TIME_TITLE)
            title = title & CREATE_TIME_TITLE.PadLeft(CREATE_TIME_TITLE.Length + paddLeng2)
            nameFieldColumns = nameFieldColumns - TIME_COLUMNS
        End If

        ' In CSV the name becomes two leading cells, folder and file. In text the name title is
        ' padded to the name column's width, and trailing spaces from the left-aligned titles are
        ' trimmed.
        If (My.Settings.ListOutputCsv = True) Then
            title = TARGETFOLDERNAME_TITLE & "," & TARGETFILENAME_TITLE & title
            csvItems = csvItems + 2
        Else
            Dim padLeng As Integer = nameFieldColumns - enc.GetByteCount(TARGETNAME_TITLE)
            ' If the columns use more than ListFormatMaxColumn, padLeng goes negative and PadRight
            ' leaves the title unpadded.
            title = TARGETNAME_TITLE.PadRight(TARGETNAME_TITLE.Length + padLeng) & title.TrimEnd()
        End If


        separator = ""
        If (My.Settings.ListFormatBorderHalf = True) Then
            strSeparator = My.Settings.ListFormatBorderHalfBorder
        Else
            strSeparator = My.Settings.ListFormatBorderFullBorder
        End If

        If (String.IsNullOrEmpty(strSeparator) = False) Then

            byteSeparatorLen = enc.GetByteCount(strSeparator)
            ' Repeats the border until its byte width reaches ListFormatMaxColumn, rounding up.
            ' For example, 80 columns gives 80 copies of a 1-byte border or 40 copies of a 2-byte
            ' border.
            For cyc As Integer = 0 To My.Settings.ListFormatMaxColumn - 1 Step byteSeparatorLen
                separator = separator & strSeparator
            Next
        End If


        If (My.Settings.ListFormatBorderHalf = True) Then
            ' Spaces in the tree element settings are stored as "&nbsp;". They become real spaces
            ' here, before any width is measured.
            elementVertical = My.Settings.ListFormatBorderHalfVertical.Replace("&nbsp;", " ")
            elementSpace = My.Settings.ListFormatBorderHalfSpace.Replace("&nbsp;", " ")
            elementBranch = My.Settings.ListFormatBorderHalfBranch.Replace("&nbsp;", " ")
            elementTip = My.Settings.ListFormatBorderHalfTip.Replace("&nbsp;", " ")
        Else
            elementVertical = My.Settings.ListFormatBorderFullVertical.Replace("&nbsp;", " ")
            elementSpace = My.Settings.ListFormatBorderFullSpace.Replace("&nbsp;", " ")
            elementBranch = My.Settings.ListFormatBorderFullBranch.Replace("&nbsp;", " ")
            elementTip = My.Settings.ListFormatBorderFullTip.Replace("&nbsp;", " ")
        End If

    End Sub

    ''' <summary>
    ''' Must be the first write after construction, because it emits the template head and sets
    ''' lineTerminator and baseHtmlFooterLine. currentDate is split on its first space in CSV mode,
    ''' so it needs a date and a time separated by a space.
    ''' </summary>
    Public Sub putHeader(ByVal currentDate As String, ByVal fileFilter As FileFilter)
        Dim byteSeparatorLen As Integer = enc.GetByteCount(separator)
        Dim work1 As String = "ファイル一覧作成日時"

        If (My.Settings.ListOutputHtml = True) Then
            Dim idx As Integer
            ' Copies template lines until a marker line, which is itself skipped. Only the body
            ' marker adds "<BR>" to later lines.
            For idx = 0 To baseHtmlList.Length - 1
                If baseHtmlList(idx).Trim = HTML_MYBODY_KEY Then
                    lineTerminator = "<BR>"
                    Exit For
                End If
                If baseHtmlList(idx).Trim = HTML_MYPREBODY_KEY Then
                    Exit For
                End If
                myStream.WriteLine(baseHtmlList(idx))
            Next
            ' If neither marker is found, the loop leaves idx at the array length. putFooter then
            ' writes no template lines, since the whole template was already written here.
            baseHtmlFooterLine = idx + 1
        End If

        If (My.Settings.ListOutputCsv = True) Then
            ' The date and the time become two separate CSV cells after the caption.
            Dim info() As String = currentDate.Split(" "c)
            work1 = work1 & "," & info(0) & "," & info(1)
        Else
            work1 = work1 & " " & currentDate
            ' Right-aligns the line to the border's byte width. For example, a border of 80 bytes
            ' and a text of 30 characters taking 40 bytes gives PadLeft(70), which adds 40 spaces.
            work1 = work1.PadLeft(Math.Max(0, byteSeparatorLen - enc.GetByteCount(work1) + work1.Length))
        End If


        myStream.WriteLine((work1 & lineTerminator))

        myStream.WriteLine(lineTerminator)

        ' The conditions block appears only when a file filter is on, or the depth is limited by
        ' the one-level option or a positive HierarchyLimit.
        If (fileFilter.isEnable = True OrElse My.Settings.CheckAllSubFolder = False OrElse My.Settings.HierarchyLimit > 0) Then
            myStream.WriteLine("● 一覧作成条件")

            If (fileFilter.isEnable = True) Then

                Dim workStr As String = "   ファイルフィルタ："

                If (fileFilter.isSpecificFileNamePattern = True) Then
                    workStr = workStr & "[" & fileFilter.getFileNamePatternList() & "]"
                    If (My.Settings.ListOutputHtml = True) Then
                        workStr = System.Net.WebUtility.HtmlEncode(workStr)
                    End If
                    myStream.WriteLine((workStr & lineTerminator))
                    ' After the pattern line, the date condition is indented to line up under it.
                    workStr = "                     "
                End If

                If (fileFilter.isSpecificDate() = True) Then
                    workStr = workStr & fileFilter.getEnableDate()
                    If (My.Settings.ListOutputHtml = True) Then
                        workStr = System.Net.WebUtility.HtmlEncode(workStr)
                    End If
                    myStream.WriteLine((workStr & lineTerminator))
                End If

            End If

            If (My.Settings.CheckAllSubFolder = False OrElse My.Settings.HierarchyLimit > 0) Then
                Dim workStr As String = "   階層制限：最大 "
                ' When CheckAllSubFolder is off, the limit reads as one level, even if
                ' HierarchyLimit is set.
                If (My.Settings.CheckAllSubFolder = False) Then
                    workStr = workStr & "1 階層"
                Else
                    workStr = workStr & CStr(My.Settings.HierarchyLimit) & " 階層"
                End If

                If (My.Settings.ListOutputHtml = True) Then
                    workStr = System.Net.WebUtility.HtmlEncode(workStr)
                End If
                myStream.WriteLine((workStr & lineTerminator))

            End If

            myStream.WriteLine(lineTerminator)

        End If

        ' The title row and the border line follow the optional conditions block. The border is
        ' HTML-encoded so that border characters such as '<' display as written.
        myStream.WriteLine((title & lineTerminator))

        If (My.Settings.ListOutputHtml = False) Then
            myStream.WriteLine((separator & lineTerminator))
        Else
            myStream.WriteLine((WebUtility.HtmlEncode(separator) & lineTerminator))
        End If
    End Sub

    ''' <summary>
    ''' Writes one tree row: tree prefix, name padded to the name column, then listItemInfo. A name
    ''' too wide for the column continues on further lines under a continuation prefix. isHtmlLink
    ''' wraps the name in a file: link in HTML output.
    ''' </summary>
    Public Sub putListInfo(ByVal treeElements As String, ByVal isHtmlLink As Boolean, ByVal listItemFullName As String, ByVal listItemInfo As String)
        Dim elements As String
        Dim nameIndex As Integer

        Dim childName As String
        Dim childNameOutPath As String
        Dim foldername As String
        Dim myListString As String
        Dim maxColumn As Integer
        Dim htmlListString As String
        Dim padColumns As Integer
        Dim workItemInfo As String


        ' ツリー文字列の作成
        myListString = getTree(treeElements)

        ' The bytes left for the name after the tree prefix.
        maxColumn = nameFieldColumns - enc.GetByteCount(myListString)

        ' フォルダー名の表示用文字列の作成（ツリー＋名前）

        If (maxColumn <= 1) Then
            ' When the tree alone fills the column, the tree text is cut and padded to
            ' nameFieldColumns, and the name is not shown at all.
            foldername = substringB(myListString, 0, nameFieldColumns)
            padColumns = foldername.Length + (nameFieldColumns - enc.GetByteCount(foldername))

            If (My.Settings.ListOutputHtml = True) Then
                htmlListString = System.Net.WebUtility.HtmlEncode(foldername)
                ' HTML encoding lengthens the string without changing its visible width. The pad
                ' target grows by the same amount; for example, "&" becomes "&amp;", adding 4.
                padColumns = padColumns + (htmlListString.Length - foldername.Length)
            Else
                htmlListString = foldername
            End If


            ' Text output gets the pad too, so listItemInfo starts at the same byte column on
            ' every row.
            htmlListString = htmlListString.PadRight(padColumns, " "c)

            myStream.WriteLine((htmlListString & listItemInfo & lineTerminator))
            Return
        End If

        If (My.Settings.ListOutputHtml = True) Then
            myListString = System.Net.WebUtility.HtmlEncode(myListString)
        End If

        If (treeElements.Length = 0) Then
            elements = ""
        Else

            ' The continuation prefix under a wrapped name replaces this row's last code. A branch
            ' becomes a vertical line, so the line still reaches the next sibling; any other code
            ' becomes blank space.
            If (treeElements.Substring(treeElements.Length - 1) = TREE_BRANCH) Then
                ' 次行で枝表示を抑止する場合は、縦線／空白行をキャンセルする
                elements = getTree(treeElements.Substring(0, treeElements.Length - 1) & TREE_VERTICAL)
            Else
                elements = getTree(treeElements.Substring(0, treeElements.Length - 1) & TREE_SPACE)
            End If

            If (My.Settings.ListOutputHtml = True) Then
                elements = System.Net.WebUtility.HtmlEncode(elements)
            End If
        End If

        ' A drive root such as "C:\" is shown as "C" plus the drive suffix, and links to the root
        ' itself.
        If (listItemFullName.EndsWith(":\")) Then

            ' ドライブの場合

            ' フォルダ名の表示用文字列の作成（名前のみ）
            childName = listItemFullName.Substring(0, listItemFullName.Length - 2) & "ドライブ"
            childNameOutPath = listItemFullName


        Else
            ' 通常ファイルの場合
            ' フォルダ名の表示用文字列の作成（名前のみ）
            childName = Path.GetFileName(listItemFullName)
            ' A line that is no link, such as the style summary, has no path to cut.
            If (My.Settings.ListOutputHtmlLinkAbsoluteURL = True OrElse isHtmlLink = False) Then
                childNameOutPath = listItemFullName
            Else
                ' The relative link starts at the target folder's own name; see
                ' relativePathStartIndex.
                childNameOutPath = listItemFullName.Substring(relativePathStartIndex)
            End If
        End If

        If (My.Settings.ListOutputHtml = True) Then
            childNameOutPath = System.Net.WebUtility.HtmlEncode(childNameOutPath)
        End If


        ' Cuts the name to maxColumn bytes. padColumns converts the byte shortfall into a
        ' character count for PadRight.
        foldername = substringB(childName, 0, maxColumn)
        padColumns = (maxColumn - enc.GetByteCount(foldername)) + foldername.Length

        If (My.Settings.ListOutputHtml = True) Then
            htmlListString = System.Net.WebUtility.HtmlEncode(foldername)
            If (isHtmlLink = True) Then
                htmlListString = htmlListString.Insert(htmlListString.Length, "</A>")
                ' The link markup is added after encoding, so only the visible name is encoded.
                ' The markup's length is then added to padColumns so it takes no visible width.
                htmlListString = htmlListString.Insert(0, "<A href=""file:" & childNameOutPath & """>")
            End If
            padColumns = (htmlListString.Length - foldername.Length) + padColumns
        Else
            htmlListString = foldername
        End If

        ' With no columns after the name, trailing spaces are left off.
        If (listItemInfo.Length > 0) Then
            htmlListString = htmlListString.PadRight(padColumns, " "c)
        End If

        workItemInfo = myListString & htmlListString & listItemInfo
        myStream.WriteLine(workItemInfo & lineTerminator)

        ' Writes the rest of the name in byte-width pieces. The For loop adds 1 on each pass, so
        ' adding Length - 1 moves nameIndex exactly past the piece just written. For example,
        ' pieces of 10 characters start at 10, 20, 30, and so on.
        If (foldername.Length < childName.Length) Then
            nameIndex = foldername.Length
            For nameIndex = nameIndex To childName.Length - 1
                foldername = substringB(childName, nameIndex, maxColumn)


                If (My.Settings.ListOutputHtml = True) Then
                    htmlListString = System.Net.WebUtility.HtmlEncode(foldername)
                    If (isHtmlLink = True) Then
                        htmlListString = htmlListString.Insert(htmlListString.Length, "</A>")
                        htmlListString = htmlListString.Insert(0, "<A href=""file:" & childNameOutPath & """>")
                    End If
                Else
                    htmlListString = foldername
                End If

                myStream.WriteLine(elements & htmlListString & lineTerminator)

                nameIndex = nameIndex + foldername.Length - 1
            Next nameIndex

        End If

    End Sub

    ''' <summary>
    ''' Writes one CSV row: relative folder, file name (empty for a folder row), listItemInfo, then
    ''' the full path. listItemInfo is written as given, so it must start with its own comma.
    ''' </summary>
    Public Sub putCsvListInfo(ByVal isFolder As Boolean, ByVal listItemFullName As String, ByVal listItemInfo As String)
        Dim parentName As String
        Dim childName As String

        If (isFolder = True) Then
            If (listItemFullName.EndsWith(":\")) Then
                parentName = listItemFullName.Substring(0, listItemFullName.Length - 2) & "ドライブ"
            Else
                ' A folder row puts its relative path in the folder cell. A file row puts the
                ' relative path of its parent folder there.
                parentName = listItemFullName.Substring(relativePathStartIndex)
            End If
            childName = ""
        Else
            parentName = System.IO.Path.GetDirectoryName(listItemFullName).Substring(relativePathStartIndex)
            childName = Path.GetFileName(listItemFullName)
        End If

        myStream.WriteLine(getCsvField(parentName) & "," & getCsvField(childName) & listItemInfo & "," & getCsvField(listItemFullName))
    End Sub

    ''' <summary>
    ''' A cell holding a comma or a double quote is put in double quotes, with its quotes doubled.
    ''' </summary>
    Private Function getCsvField(ByVal value As String) As String
        If (value.IndexOfAny(New Char() {","c, """"c}) >= 0) Then
            Return """" & value.Replace("""", """""") & """"
        End If
        Return value
    End Function

    ''' <summary>
    ''' Lists file names separated by ", ", several per line, wrapping within ListFormatMaxColumn
    ''' minus 1 minus the tree width. Link markup is not counted; lineBytes holds only the byte
    ''' width of names plus 2 per separator.
    ''' </summary>
    Public Sub putStyle2ListInfo(ByVal treeElements As String, ByVal fileNameList() As String)
        Dim fileIndex As Integer
        Dim byteColumns As Integer
        Dim nameIndex As Integer
        Dim lineBytes As Integer

        Dim filename As String
        Dim filenameOutPath As String
        Dim myListString As String
        Dim maxColumn As Integer
        Dim currentlistString As String
        Dim htmlListString As String

        myListString = getTree(treeElements)
        ' The "- 1" keeps one byte spare on each line. Only visible name widths count against this
        ' limit, not link markup or tree text.
        maxColumn = My.Settings.ListFormatMaxColumn - 1 - enc.GetByteCount(myListString)
        currentlistString = ""
        lineBytes = 0


        If (My.Settings.ListOutputHtml = True) Then
            myListString = System.Net.WebUtility.HtmlEncode(myListString)
        End If

        For fileIndex = 0 To fileNameList.Length - 1

            filename = Path.GetFileName(fileNameList(fileIndex))
            If (My.Settings.ListOutputHtmlLinkAbsoluteURL = True) Then
                filenameOutPath = fileNameList(fileIndex)
            Else
                filenameOutPath = fileNameList(fileIndex).Substring(relativePathStartIndex)
            End If

            If (My.Settings.ListOutputHtml = True) Then
                filenameOutPath = System.Net.WebUtility.HtmlEncode(filenameOutPath)
            End If

            byteColumns = enc.GetByteCount(filename)
            ' Reaching the limit exactly also wraps. The pending line is written first, with only
            ' its trailing space trimmed, so a comma remains at its end.
            If (lineBytes + byteColumns >= maxColumn) Then
                If (currentlistString.Length > 0) Then
                    myStream.WriteLine((myListString & currentlistString.TrimEnd() & lineTerminator))
                End If
                ' A name as wide as the limit or wider goes on lines of its own, cut by bytes.
                ' Each piece gets the tree prefix and, in HTML, its own link to the whole file.
                If (byteColumns >= maxColumn) Then

                    currentlistString = substringB(filename, 0, maxColumn)

                    If (My.Settings.ListOutputHtml = True) Then
                        If (My.Settings.ListOutputHtmlLinkFile = True) Then
                            htmlListString = "<A href=""file:" & filenameOutPath & """>" & System.Net.WebUtility.HtmlEncode(currentlistString) & "</A>"
                        Else
                            htmlListString = System.Net.WebUtility.HtmlEncode(currentlistString)
                        End If
                    Else
                        htmlListString = currentlistString
                    End If

                    myStream.Write((myListString & htmlListString))

                    If (currentlistString.Length < filename.Length) Then
                        For nameIndex = currentlistString.Length To filename.Length - 1
                            myStream.WriteLine((lineTerminator))
                            currentlistString = substringB(filename, nameIndex, maxColumn)

                            If (My.Settings.ListOutputHtml = True) Then
                                If (My.Settings.ListOutputHtmlLinkFile = True) Then
                                    htmlListString = "<A href=""file:" & filenameOutPath & """>" & System.Net.WebUtility.HtmlEncode(currentlistString) & "</A>"
                                Else
                                    htmlListString = System.Net.WebUtility.HtmlEncode(currentlistString)
                                End If
                            Else
                                htmlListString = currentlistString
                            End If

                            myStream.Write((myListString & htmlListString))
                            ' Same stepping as in putListInfo: after Next adds 1, nameIndex points
                            ' just past the piece written.
                            nameIndex = nameIndex + currentlistString.Length - 1
                        Next nameIndex

                    End If

                    ' A comma follows the long name unless it is the last file in the list.
                    If (fileIndex < (fileNameList.Length - 1)) Then
                        myStream.WriteLine("," & lineTerminator)
                    Else
                        myStream.WriteLine(lineTerminator)
                    End If
                    currentlistString = ""
                    lineBytes = 0
                Else
                    If (My.Settings.ListOutputHtml = True) Then
                        If (My.Settings.ListOutputHtmlLinkFile = True) Then
                            currentlistString = "<A href=""file:" & filenameOutPath & """>" & System.Net.WebUtility.HtmlEncode(filename) & "</A>"
                        Else
                            currentlistString = System.Net.WebUtility.HtmlEncode(filename)
                        End If
                    Else
                        currentlistString = filename
                    End If
                    currentlistString = currentlistString & ", "
                    ' Starts a new line with this name; the 2 counts the ", " that follows it.
                    lineBytes = byteColumns + 2
                End If

            Else

                If (My.Settings.ListOutputHtml = True) Then
                    If (My.Settings.ListOutputHtmlLinkFile = True) Then
                        currentlistString = currentlistString & "<A href=""file:" & filenameOutPath & """>" & System.Net.WebUtility.HtmlEncode(filename) & "</A>"
                    Else
                        currentlistString = currentlistString & System.Net.WebUtility.HtmlEncode(filename)
                    End If
                Else
                    currentlistString = currentlistString & filename
                End If
                currentlistString = currentlistString & ", "
                lineBytes = lineBytes + (byteColumns + 2)
            End If
        Next fileIndex

        If (currentlistString.Length > 0) Then
            ' Removes the final ", " from the last pending line.
            myStream.WriteLine((myListString & currentlistString.Remove(currentlistString.Length - 2) & lineTerminator))
        End If


    End Sub

    ''' <summary>
    ''' Writes ListFormatMergin blank spacer lines. Each one keeps the tree prefix, with trailing
    ''' spaces trimmed, so vertical lines stay unbroken.
    ''' </summary>
    Public Sub putMerginLine(ByVal treeElements As String)
        Dim myListString As String

        myListString = getTree(treeElements).TrimEnd()
        If (My.Settings.ListOutputHtml = True) Then
            myListString = System.Net.WebUtility.HtmlEncode(myListString)
        End If
        For cyc As Integer = 0 To My.Settings.ListFormatMergin - 1
            myStream.WriteLine((myListString & lineTerminator))
        Next cyc

    End Sub

    Public Sub putCsvMerginLine()
        For cyc As Integer = 0 To My.Settings.ListFormatMergin - 1
            ' Each blank CSV row has csvItems empty cells, to match the title row.
            myStream.WriteLine(New String(","c, csvItems - 1))
        Next
    End Sub

    ''' <summary>
    ''' Text shown in place of a file list when the files are left out; it is a count only.
    ''' </summary>
    Public Function getOmitStyleNameField(ByVal files As Integer) As String
        Return "( " & files & " 個のファイル )"
    End Function

    ''' <summary>
    ''' Size cell for a folder: the folder marker right-aligned, or all spaces for a drive root. In
    ''' the drive case stringLength stays 0, so PadLeft returns the spaces as they are.
    ''' </summary>
    Public Function getSizeField(ByVal folderFullName As String) As String
        Dim stringLength As Integer
        Dim sizeField As String
        If (folderFullName.EndsWith(":\")) Then
            sizeField = New String(" "c, sizeFieldColumns)
        Else
            If (My.Settings.ListOutputHtml = True) Then
                sizeField = WebUtility.HtmlEncode(FOLDER_SIZE_STRING)
                ' "<" and ">" encode to "&lt;" and "&gt;", 6 characters more, so the pad target
                ' grows by 6 and the visible width does not change.
                stringLength = sizeFieldColumns + (sizeField.Length - FOLDER_SIZE_STRING.Length)
            Else
                sizeField = FOLDER_SIZE_STRING
                stringLength = sizeFieldColumns
            End If

        End If
        Return sizeField.PadLeft(stringLength)
    End Function

    ''' <summary>
    ''' Size cell for a file: the exact byte count with thousands separators, or in compact mode a
    ''' value scaled by 1024 with a unit letter.
    ''' </summary>
    Public Function getSizeField(ByVal size As Long) As String
        Dim sizeString As String
        Dim sizeInfoElement As Long
        Dim sizeField As String
        Dim sizeUnit As String

        sizeInfoElement = size
        If (My.Settings.ListFormatDisplayNormalSize = True) Then
            sizeUnit = ""
        ElseIf (sizeInfoElement / 1024 >= 1) Then
            ' Storing the Double quotient in a Long rounds it instead of cutting it, so 1536 bytes
            ' gives 2 K.
            sizeInfoElement = sizeInfoElement / 1024
            sizeUnit = " K"
            If (sizeInfoElement / 1024 >= 1) Then
                sizeInfoElement = sizeInfoElement / 1024
                sizeUnit = " M"
                If (sizeInfoElement / 1024 >= 1) Then
                    sizeInfoElement = sizeInfoElement / 1024
                    sizeUnit = " G"
                    If (sizeInfoElement / 1024 >= 1) Then
                        sizeInfoElement = sizeInfoElement / 1024
                        sizeUnit = " T"
                    End If
                End If
            End If
        Else
            ' Two spaces stand in for " K" and the other units, so bare byte counts line up with
            ' the scaled values.
            sizeUnit = "  "
        End If

        ' The digit count, without commas, is compared with ListFormatSizeColumns. A longer value
        ' becomes "---", except in CSV, which always shows the number.
        If (sizeInfoElement.ToString.Length <= My.Settings.ListFormatSizeColumns OrElse My.Settings.ListOutputCsv = True) Then
            sizeString = sizeInfoElement.ToString("#,0") & sizeUnit
        Else
            sizeString = "---" & sizeUnit
        End If

        ' The cell is never cut, so a string longer than sizeFieldColumns pushes the later columns
        ' to the right.
        sizeField = sizeString.PadLeft(sizeFieldColumns)

        Return sizeField
    End Function

    ''' <summary>
    ''' Right-aligns the attribute text in its 5-byte column. The date and time helpers below do the
    ''' same in their own widths, and none of them cuts longer text.
    ''' </summary>
    Public Function getAttributeField(ByVal attributeInfo As String) As String
        Return attributeInfo.PadLeft(ATTRIBUTE_COLUMNS)
    End Function

    Public Function getDateField(ByVal dateInfo As String) As String
        Return dateInfo.PadLeft(DATE_COLUMNS)
    End Function

    Public Function getTimeField(ByVal timeInfo As String) As String
        Return timeInfo.PadLeft(TIME_COLUMNS)
    End Function

    ''' <summary>
    ''' Builds a 12-byte cell of a space, a 4-character width, " x ", and a 4-character height. A
    ''' value over 4 characters becomes "----", and a missing width or height gives a blank cell.
    ''' </summary>
    Public Function getDimensionField(ByVal width As String, ByVal height As String) As String
        Dim columnData As String
        Dim rowData As String

        If (String.IsNullOrEmpty(width) OrElse String.IsNullOrEmpty(height)) Then
            Return New String(" "c, DIMENSION_COLUMNS)
        End If
        If (width.Length > 4) Then
            columnData = "----"
        Else
            columnData = width.PadLeft(4)
        End If

        If (height.Length > 4) Then
            rowData = "----"

        Else
            rowData = height.PadLeft(4)
        End If

        Return (" " & columnData & " x " & rowData)
    End Function

    ''' <summary>
    ''' The version and hash helpers put a leading space before the value and left-align it,
    ''' matching the left-aligned titles.
    ''' </summary>
    Public Function getFileVersionField(ByVal fileVersion As String) As String
        Dim work As String = " " & fileVersion
        Return work.PadRight(FILE_VERSION_COLUMNS)
    End Function

    Public Function getMD5HashField(ByVal md5Hash As String) As String
        Dim work As String = " " & md5Hash
        Return work.PadRight(MD5_HASH_COLUMNS)
    End Function

    Public Function getSHA1HashField(ByVal sha1Hash As String) As String
        Dim work As String = " " & sha1Hash
        Return work.PadRight(SHA1_HASH_COLUMNS)
    End Function

    Public Function getSHA256HashField(ByVal sha256Hash As String) As String
        Dim work As String = " " & sha256Hash
        Return work.PadRight(SHA256_HASH_COLUMNS)
    End Function

    ''' <summary>
    ''' Writes the closing border, the folder, file and byte totals, and then the remaining template
    ''' lines. Needs putHeader to have run first in HTML mode.
    ''' </summary>
    Public Sub putFooter(ByVal folders As Integer, ByVal files As Integer, ByVal totalFileSize As Long)

        Dim byteSeparatorLen As Integer = enc.GetByteCount(separator)
        Dim workString As String
        Dim workString2 As String
        Dim arrayLength As Integer
        Dim substringLength As Integer

        If (My.Settings.ListOutputHtml = False) Then
            myStream.WriteLine((separator & lineTerminator))
        Else
            myStream.WriteLine((WebUtility.HtmlEncode(separator) & lineTerminator))
        End If

        If (My.Settings.ListOutputCsv = True) Then
            ' CSV output gets the totals as plain numbers with no separators, on one line.
            myStream.WriteLine((folders & " 個のフォルダと " & files & " 個 " & totalFileSize & " Byte のファイルがあります。"))
        Else
            workString = folders.ToString("#,0") & " 個のフォルダ"
            ' Style 4 reports only the folder count.
            If (My.Settings.ListFormatStyle4 = False) Then
                workString = workString & "と " & files.ToString("#,0") & " 個 " & totalFileSize.ToString("#,0") & " Byte のファイル"
            End If
            workString = workString & "があります。"

            substringLength = 0
            arrayLength = workString.Length
            ' The summary is wrapped at the border width in bytes, or left whole without a
            ' border; at least one line is always written.
            Do
                ' With no border, the width is the whole summary's byte count, so it goes on one
                ' line. The loop moves on by each piece's character length until the text runs
                ' out.
                workString2 = substringB(workString, substringLength, If(byteSeparatorLen > 0, byteSeparatorLen, enc.GetByteCount(workString)))
                myStream.WriteLine(workString2 & lineTerminator)
                substringLength = substringLength + workString2.Length
            Loop Until substringLength >= arrayLength
        End If

        If (My.Settings.ListOutputHtml = True) Then
            ' Writes the template lines after the marker, which closes the HTML document.
            For cyc As Integer = baseHtmlFooterLine To baseHtmlList.Length - 1
                myStream.WriteLine(baseHtmlList(cyc))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Builds the tree prefix one level at a time from the configured border elements. Any code
    ''' other than V, B or T becomes the space element.
    ''' </summary>
    Private Function getTree(ByVal treeElements As String) As String
        getTree = ""
        For level As Integer = 0 To treeElements.Length - 1
            Dim treeMark As String = treeElements.Substring(level, 1)

            If (treeMark = TREE_VERTICAL) Then
                getTree = getTree & elementVertical
            ElseIf (treeMark = TREE_BRANCH) Then
                getTree = getTree & elementBranch
            ElseIf (treeMark = TREE_TIP) Then
                getTree = getTree & elementTip
            Else
                getTree = getTree & elementSpace
            End If
        Next
    End Function

    ''' <summary>
    ''' Returns the text from startIndex that fits in length Shift-JIS bytes. If the remaining text
    ''' already fits, it is returned whole.
    ''' </summary>
    Private Function substringB(ByVal baseString As String, ByVal startIndex As Integer, ByVal length As Integer) As String

        Dim allString As String = baseString.Substring(startIndex)
        If (length >= enc.GetByteCount(allString)) Then
            Return allString
        End If

        ' Takes the first length bytes of the encoded remainder and decodes them back into text.
        Dim target As Byte() = Array.CreateInstance(GetType(System.Byte), length)
        Array.Copy(enc.GetBytes(allString), target, length)

        Dim result As String = enc.GetString(target)
        Dim byteLength As Integer = enc.GetByteCount(result)

        ' If the decoded text re-encodes to one byte more than length, the last character came
        ' from a split double-byte character and is dropped, so the result fits within length
        ' bytes.
        If (length = (byteLength - 1)) Then
            result = result.Substring(0, result.Length - 1)
        End If

        Return result

    End Function

    ''' <summary>
    ''' Makes a second Dispose call do nothing.
    ''' </summary>
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose closes the writer; there is no finalizer that does it.
        If Not Me.disposedValue Then
            If disposing Then
                If Not (myStream Is Nothing) Then
                    ' Closing flushes buffered text, so the output file is complete only after
                    ' Dispose.
                    myStream.Close()
                    myStream = Nothing
                End If
            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic により追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        ' There is no finalizer here, so this call only follows the usual dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
