''' <summary>
''' Holds a file filter made of "|"-separated name patterns and an optional inclusive date range on
''' creation or last-write time. The constructor splits and trims the patterns into an array,
''' falling back to "*" when none remain, and keeps the raw string to tell whether a name filter was
''' given. isTargetFile checks only the date range, while the patterns are read through the count
''' and index accessors. The remaining methods turn the filter back into text: a rejoined pattern
''' list and a Japanese description of the date range.
''' </summary>
Public Class FileFilter
    ''' <summary>
    ''' VB's = and &lt;&gt; treat Nothing and "" as equal, so an empty pattern string counts as no
    ''' name filter in isEnable and isSpecificFileNamePattern.
    ''' </summary>
    Private specificPatternList As String 'ファイル名パターン
    ''' <summary>
    ''' After the constructor this always holds at least one trimmed, non-empty pattern.
    ''' </summary>
    Private fileNamePatternList() As String

    Private enableDateType As FileFilterDateType
    Private enableStartDate As DateTime
    Private enableEndDate As DateTime

    Public Sub New(ByVal patterns As String, ByVal dateType As FileFilterDateType, ByVal startDate As DateTime, ByVal endDate As DateTime)
        specificPatternList = patterns
        Dim nameList As New List(Of String)
        If patterns IsNot Nothing Then
            ' For example, " *.txt ||*.log " yields {"*.txt", "*.log"}, because blank pieces are
            ' dropped.
            For Each pattern As String In patterns.Split("|"c)
                If pattern.Trim.Length > 0 Then nameList.Add(pattern.Trim)
            Next
        End If
        ' "*.*" would drop names without a dot, so "*" lists every file.
        If nameList.Count = 0 Then nameList.Add("*")
        fileNamePatternList = nameList.ToArray()
        enableDateType = dateType
        enableStartDate = startDate
        enableEndDate = endDate
    End Sub
    'フィルタが設定されているか
    Public Function isEnable() As Boolean
        If (specificPatternList <> Nothing) OrElse (enableDateType <> FileFilterDateType.NONE) Then
            Return True
        End If
        Return False
    End Function
    'ファイル名パターンがあるか
    Public Function isSpecificFileNamePattern() As Boolean
        If specificPatternList = Nothing Then
            Return False
        End If
        Return True
    End Function
    'フィルタする日付があるか
    Public Function isSpecificDate() As Boolean
        If enableDateType = FileFilterDateType.NONE Then
            Return False
        End If
        Return True
    End Function
    'ファイル名パターンの数を返す
    Public Function getFileNamePatternCount() As Integer
        Return fileNamePatternList.Length
    End Function
    'ファイル名パターンを返す
    Public Function getFileNamePattern(ByVal index As Integer) As String
        ' index must be from 0 to getFileNamePatternCount() - 1, or an IndexOutOfRangeException is
        ' thrown.
        Return fileNamePatternList(index)
    End Function
    'ファイルがフィルタで表示対象になるか調べる
    Public Function isTargetFile(ByVal fileInfo As System.IO.FileInfo) As Boolean
        'フィルタの日付が設定されなければtrue
        If enableDateType = FileFilterDateType.NONE Then
            Return True
        End If
        'フィルタ日付比較
        If enableDateType = FileFilterDateType.CREATE Then
            ' Both bounds are inclusive and compare whole days; the time of day is left out.
            If (enableStartDate.Date <= fileInfo.CreationTime.Date) AndAlso (fileInfo.CreationTime.Date <= enableEndDate.Date) Then
                Return True
            Else
                Return False
            End If
        Else
            If (enableStartDate.Date <= fileInfo.LastWriteTime.Date) AndAlso (fileInfo.LastWriteTime.Date <= enableEndDate.Date) Then
                Return True
            Else
                Return False
            End If
        End If
    End Function
    Public Function getFileNamePatternList() As String
        Dim ret As String
        ' Rejoins the trimmed patterns, so " *.txt | *.log" comes back as "*.txt|*.log", and a
        ' filter built with no patterns gives "*".
        If fileNamePatternList.Length > 0 Then
            ret = fileNamePatternList(0)
            For i = 1 To fileNamePatternList.Length - 1
                ret &= "|" & fileNamePatternList(i)
            Next
        Else
            ret = ""
        End If
        Return ret
    End Function
    Public Function getEnableDate() As String
        Dim head As String
        If enableDateType = FileFilterDateType.CREATE Then
            head = "作成日付が"
        ElseIf enableDateType = FileFilterDateType.UPDATE Then
            head = "更新日付が"
        Else
            Return ""
        End If
        ' Only the date parts are shown, which matches the whole-day comparison in isTargetFile.
        Return head & enableStartDate.ToString("yyyy/MM/dd") & "から" & enableEndDate.ToString("yyyy/MM/dd") & "まで"
    End Function
End Class

Public Enum FileFilterDateType
    NONE = 0
    CREATE = 1
    UPDATE = 2
End Enum
