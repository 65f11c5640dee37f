' Wraps one file's FileInfo together with the extra values a listing needs. The file version is
' read at construction. MD5, SHA-1 and SHA-256 digests are computed only when their get methods
' are called, and the dimension and tree prefix are set by callers. putFileInfo and putCsvFileInfo
' read these values back for each column enabled in My.Settings and pass the row to a ListFormat,
' so the hash methods and setters must run first or those columns carry Nothing. CompareTo orders
' instances by the sort key chosen in settings.
Imports System.IO
Imports System.Diagnostics
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Public Class TargetFileInfo
    Implements IComparable
    Implements IDisposable

    ''' <summary>
    ''' Every getter and output method reads through this field. Dispose sets it to Nothing, so no
    ''' other member may be called after disposal.
    ''' </summary>
    Private myFileInfo As FileInfo = Nothing
    Private myDimensionWidth As String = Nothing
    Private myDimensionHeight As String = Nothing
    ''' <summary>
    ''' This stays Nothing when the file-version column is turned off.
    ''' </summary>
    Private myFileVersion As String = Nothing
    Private myMD5Hash As String = Nothing
    Private mySHA1Hash As String = Nothing
    Private mySHA256Hash As String = Nothing
    ''' <summary>
    ''' This prefix is placed before the file's entry in the text listing. The CSV output does not
    ''' use it.
    ''' </summary>
    Private myTreeElements As String = Nothing

    Public Sub New(ByVal targetFile As String)
        myFileInfo = New FileInfo(targetFile)
        ' Version information is read from the file only when its column is enabled.
        If My.Settings.ListItemFileVersion Then
            Try
                Dim myFileVersionInfo As FileVersionInfo = FileVersionInfo.GetVersionInfo(myFileInfo.FullName)
                ' A file with no version resource gets an empty column. The numeric parts are
                ' joined rather than using the FileVersion string, so parts 6, 1, 7601 and 0 give
                ' 6.1.7601.0.
                If myFileVersionInfo.FileVersion Is Nothing Then
                    myFileVersion = ""
                Else
                    myFileVersion = myFileVersionInfo.FileMajorPart & "." _
                                  & myFileVersionInfo.FileMinorPart & "." _
                                  & myFileVersionInfo.FileBuildPart & "." _
                                  & myFileVersionInfo.FilePrivatePart
                End If
            Catch ex As Exception
                ' Any failure while reading version info shows as ??? instead of stopping the
                ' listing.
                myFileVersion = "???"
            End Try
        End If
    End Sub

    Public Sub getMD5Hash()
        Dim myByteHash As Byte()
        Dim stRead As FileStream = Nothing
        Dim md5Obj As MD5Cng = Nothing
        Dim myHashBuf As New StringBuilder()

        Try
            ' FileShare.Read lets other readers keep the file open while it is being hashed.
            stRead = New FileStream(myFileInfo.FullName, _
                              FileMode.Open, FileAccess.Read, FileShare.Read)
            md5Obj = New MD5Cng()
            myByteHash = md5Obj.ComputeHash(stRead)
            ' Each digest byte becomes two lowercase hex digits, so 0x0A becomes 0a and MD5's 16
            ' bytes give 32 characters.
            For Each myByteData In myByteHash
                myHashBuf.Append(myByteData.ToString("x2"))
            Next
        Catch ex As OutOfMemoryException
            ' Out-of-memory errors are passed on to the caller. Any other failure, such as a
            ' locked or missing file, leaves 32 question marks, the same width as a real digest.
            Throw
        Catch ex As Exception
            myMD5Hash = New String("?", 32)
            ' Exit Sub still runs the Finally block. It also skips the assignment after the Try,
            ' so the placeholder is kept.
            Exit Sub
        Finally
            ' On both success and failure, Clear releases the algorithm's resources and Close
            ' releases the file handle.
            If Not md5Obj Is Nothing Then
                md5Obj.Clear()
            End If
            If Not stRead Is Nothing Then
                stRead.Close()
            End If
        End Try

        myMD5Hash = myHashBuf.ToString
    End Sub

    ''' <summary>
    ''' Follows the same steps as getMD5Hash but with SHA-1. Its 20 bytes give 40 hex characters,
    ''' and 40 question marks stand in on failure.
    ''' </summary>
    Public Sub getSHA1Hash()
        Dim myByteHash As Byte()
        Dim stRead As FileStream = Nothing
        Dim sha1Obj As SHA1Cng = Nothing
        Dim myHashBuf As New StringBuilder()

        Try
            stRead = New FileStream(myFileInfo.FullName, _
                              FileMode.Open, FileAccess.Read, FileShare.Read)
            sha1Obj = New SHA1Cng()
            myByteHash = sha1Obj.ComputeHash(stRead)
            For Each myByteData In myByteHash
                myHashBuf.Append(myByteData.ToString("x2"))
            Next
        Catch ex As OutOfMemoryException
            Throw
        Catch ex As Exception
            mySHA1Hash = New String("?", 40)
            Exit Sub
        Finally
            If Not sha1Obj Is Nothing Then
                sha1Obj.Clear()
            End If
            If Not stRead Is Nothing Then
                stRead.Close()
            End If
        End Try
        mySHA1Hash = myHashBuf.ToString
    End Sub

    ''' <summary>
    ''' Follows the same steps again with SHA-256. Its 32 bytes give 64 hex characters, or 64
    ''' question marks on failure.
    ''' </summary>
    Public Sub getSHA256Hash()
        Dim myByteHash As Byte()
        Dim stRead As FileStream = Nothing
        Dim sha256Obj As SHA256Cng = Nothing
        Dim myHashBuf As New StringBuilder()

        Try
            stRead = New FileStream(myFileInfo.FullName, _
                              FileMode.Open, FileAccess.Read, FileShare.Read)
            sha256Obj = New SHA256Cng()
            myByteHash = sha256Obj.ComputeHash(stRead)
            For Each myByteData In myByteHash
                myHashBuf.Append(myByteData.ToString("x2"))
            Next
        Catch ex As OutOfMemoryException
            Throw
        Catch ex As Exception
            mySHA256Hash = New String("?", 64)
            Exit Sub
        Finally
            If Not sha256Obj Is Nothing Then
                sha256Obj.Clear()
            End If
            If Not stRead Is Nothing Then
                stRead.Close()
            End If
        End Try

        mySHA256Hash = myHashBuf.ToString
    End Sub

    Public Sub setTreeElements(ByVal treeElements As String)
        myTreeElements = treeElements
    End Sub

    ''' <summary>
    ''' Only digits are kept, so "1024 px" becomes "1024". Text with no digits becomes an empty
    ''' string, which putCsvFileInfo treats as missing.
    ''' </summary>
    Public Sub setDimension(ByVal width As String, ByVal height As String)
        myDimensionWidth = Regex.Replace(width, "[^0-9]", "")
        myDimensionHeight = Regex.Replace(height, "[^0-9]", "")
    End Sub

    Public Function getName() As String
        getName = myFileInfo.Name
    End Function

    Public Function getFullName() As String
        getFullName = myFileInfo.FullName
    End Function

    Public Function getExtension() As String
        getExtension = myFileInfo.Extension
    End Function

    Public Function getSize() As Long
        getSize = myFileInfo.Length
    End Function

    ''' <summary>
    ''' The format is fixed-width, zero-padded and year-first, so string order matches time order,
    ''' and CompareTo relies on this. The / is replaced by the current culture's date separator.
    ''' </summary>
    Public Function getCreateDateTime() As String
        getCreateDateTime = myFileInfo.CreationTime.ToString("yyyy/MM/dd HH:mm:ss")
    End Function

    Public Function getUpdateDateTime() As String
        getUpdateDateTime = myFileInfo.LastWriteTime.ToString("yyyy/MM/dd HH:mm:ss")
    End Function

    ''' <summary>
    ''' Builds four flags in a fixed order, each either its letter or a dash. For example, read-only
    ''' plus archive gives R--A.
    ''' </summary>
    Private Function getAttribute() As String
        Dim myAttribute As FileAttributes = myFileInfo.Attributes

        getAttribute = If(((myAttribute And FileAttributes.ReadOnly) > 0), "R", "-")
        getAttribute &= If(((myAttribute And FileAttributes.Hidden) > 0), "H", "-")
        getAttribute &= If(((myAttribute And FileAttributes.System) > 0), "S", "-")
        getAttribute &= If(((myAttribute And FileAttributes.Archive) > 0), "A", "-")
    End Function

    ''' <summary>
    ''' Appends each enabled column in a fixed order, each formatted by ListFormat. The finished row
    ''' goes to putListInfo together with the tree prefix, the HTML link setting and the full path.
    ''' </summary>
    Public Sub putFileInfo(ByVal listFormatObj As ListFormat)
        Dim output As String = ""

        If My.Settings.ListItemSize Then
            output &= listFormatObj.getSizeField(myFileInfo.Length)
        End If
        If My.Settings.ListItemAttribute Then
            output &= listFormatObj.getAttributeField(getAttribute)
        End If
        If My.Settings.ListItemCreateDate Then
            output &= listFormatObj.getDateField(myFileInfo.CreationTime.ToString("yyyy/MM/dd"))
        End If
        If My.Settings.ListItemCreateTime Then
            output &= listFormatObj.getTimeField(myFileInfo.CreationTime.ToString("HH:mm:ss"))
        End If
        If My.Settings.ListItemUpdateDate Then
            output &= listFormatObj.getDateField(myFileInfo.LastWriteTime.ToString("yyyy/MM/dd"))
        End If
        If My.Settings.ListItemUpdateTime Then
            output &= listFormatObj.getTimeField(myFileInfo.LastWriteTime.ToString("HH:mm:ss"))
        End If
        If My.Settings.ListItemDimension Then
            output &= listFormatObj.getDimensionField(myDimensionWidth, myDimensionHeight)
        End If
        If My.Settings.ListItemFileVersion Then
            output &= listFormatObj.getFileVersionField(myFileVersion)
        End If
        If My.Settings.ListItemMD5 Then
            output &= listFormatObj.getMD5HashField(myMD5Hash)
        End If
        If My.Settings.ListItemSHA1 Then
            output &= listFormatObj.getSHA1HashField(mySHA1Hash)
        End If
        If My.Settings.ListItemSHA256 Then
            output &= listFormatObj.getSHA256HashField(mySHA256Hash)
        End If
        ' This removes any trailing whitespace left by the last field.
        output = output.TrimEnd()
        listFormatObj.putListInfo(myTreeElements, My.Settings.ListOutputHtmlLinkFile, myFileInfo.FullName, output)
    End Sub

    ''' <summary>
    ''' Produces the same columns as putFileInfo, but as raw values each preceded by a comma.
    ''' putCsvListInfo receives them along with the full path.
    ''' </summary>
    Public Sub putCsvFileInfo(ByVal listFormatObj As ListFormat)
        Dim output As String = ""

        If My.Settings.ListItemSize Then
            ' Trimming and removing commas turn the formatted size back into a bare number, so any
            ' commas in it cannot split the value into extra CSV columns.
            output &= "," & listFormatObj.getSizeField(myFileInfo.Length).Trim().Replace(",", "")
        End If
        If My.Settings.ListItemAttribute Then
            output &= "," & getAttribute()
        End If
        If My.Settings.ListItemCreateDate Then
            output &= "," & myFileInfo.CreationTime.ToString("yyyy/MM/dd")
        End If
        If My.Settings.ListItemCreateTime Then
            output &= "," & myFileInfo.CreationTime.ToString("HH:mm:ss")
        End If
        If My.Settings.ListItemUpdateDate Then
            output &= "," & myFileInfo.LastWriteTime.ToString("yyyy/MM/dd")
        End If
        If My.Settings.ListItemUpdateTime Then
            output &= "," & myFileInfo.LastWriteTime.ToString("HH:mm:ss")
        End If
        If My.Settings.ListItemDimension Then
            ' An empty column is still written when either side is missing, which keeps the column
            ' count the same on every row.
            If String.IsNullOrEmpty(myDimensionWidth) OrElse String.IsNullOrEmpty(myDimensionHeight) Then
                output &= ","
            Else
                output &= "," & myDimensionWidth & " x " & myDimensionHeight
            End If
        End If
        If My.Settings.ListItemFileVersion Then
            output &= "," & myFileVersion
        End If
        If My.Settings.ListItemMD5 Then
            output &= "," & myMD5Hash
        End If
        If My.Settings.ListItemSHA1 Then
            output &= "," & mySHA1Hash
        End If
        If My.Settings.ListItemSHA256 Then
            output &= "," & mySHA256Hash
        End If

        listFormatObj.putCsvListInfo(False, myFileInfo.FullName, output)
    End Sub

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' The disposedValue flag makes a second call to Dispose do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                myFileInfo = Nothing
                myMD5Hash = Nothing
                myFileVersion = Nothing
                myTreeElements = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。上記の Dispose(ByVal disposing As Boolean) にクリーンアップ コードを記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

    ''' <summary>
    ''' obj must be a TargetFileInfo, or CType throws. The first true setting among extension, size,
    ''' creation date and update date picks the key; if none is set, the name is used. Descending
    ''' order swaps the operands rather than negating the result.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
        Dim result As Integer

        If My.Settings.ListOrderExtension Then
            ' Applying ToUpper to both sides makes the comparison ignore case, so .TXT and .txt
            ' compare equal and fall through to the name tiebreak.
            If My.Settings.ListOrderCaseInsensitive Then
                If My.Settings.ListOrderAscending Then
                    result = getExtension.ToUpper.CompareTo(CType(obj, TargetFileInfo).getExtension.ToUpper)
                Else
                    result = CType(obj, TargetFileInfo).getExtension.ToUpper.CompareTo(getExtension.ToUpper)
                End If
            Else
                If My.Settings.ListOrderAscending Then
                    result = getExtension.CompareTo(CType(obj, TargetFileInfo).getExtension)
                Else
                    result = CType(obj, TargetFileInfo).getExtension.CompareTo(getExtension)
                End If
            End If
        ElseIf My.Settings.ListOrderSize Then
            If My.Settings.ListOrderAscending Then
                result = getSize.CompareTo(CType(obj, TargetFileInfo).getSize)
            Else
                result = CType(obj, TargetFileInfo).getSize.CompareTo(getSize)
            End If
        ElseIf My.Settings.ListOrderCreateDate Then
            If My.Settings.ListOrderAscending Then
                result = getCreateDateTime.CompareTo(CType(obj, TargetFileInfo).getCreateDateTime)
            Else
                result = CType(obj, TargetFileInfo).getCreateDateTime.CompareTo(getCreateDateTime)
            End If
        ElseIf My.Settings.ListOrderUpdateDate Then
            If My.Settings.ListOrderAscending Then
                result = getUpdateDateTime.CompareTo(CType(obj, TargetFileInfo).getUpdateDateTime)
            Else
                result = CType(obj, TargetFileInfo).getUpdateDateTime.CompareTo(getUpdateDateTime)
            End If
        Else
            If My.Settings.ListOrderCaseInsensitive Then
                If My.Settings.ListOrderAscending Then
                    result = getName.ToUpper.CompareTo(CType(obj, TargetFileInfo).getName.ToUpper)
                Else
                    result = CType(obj, TargetFileInfo).getName.ToUpper.CompareTo(getName.ToUpper)
                End If
            Else
                If My.Settings.ListOrderAscending Then
                    result = getName.CompareTo(CType(obj, TargetFileInfo).getName)
                Else
                    result = CType(obj, TargetFileInfo).getName.CompareTo(getName)
                End If
            End If
        End If
        ' When the key is not the file name, equal keys fall back to comparing names, always in
        ' ascending order whatever ListOrderAscending says. For example, two 4 KB files sorted by
        ' size in descending order still list a.txt before b.txt.
        If Not My.Settings.ListOrderFileName Then
            If result = 0 Then
                If My.Settings.ListOrderCaseInsensitive Then
                    result = getName.ToUpper.CompareTo(CType(obj, TargetFileInfo).getName.ToUpper)
                Else
                    result = getName.CompareTo(CType(obj, TargetFileInfo).getName)
                End If
            End If
        End If

        Return result
    End Function

End Class
