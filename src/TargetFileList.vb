' Holds the root folder and filter for one listing run and drives the run. The constructor
' estimates the file count that the progress dialog shows first. getFileListInfo builds the
' TargetFolderInfo tree on a worker, getHash fills in the digests, and putFileList writes the
' list. Every member that reads targetFolderInfo needs getFileListInfo to have run first. Dispose
' passes disposal on to the folder tree.
Imports System.IO
Imports System.Security
Imports System.ComponentModel

Public Class TargetFileList
    Implements IDisposable

    Private targetFolderName As String
    Private targetFolderInfo As TargetFolderInfo = Nothing
    Private fileFilter As FileFilter

    ''' <summary>
    ''' Counting stops once the estimate passes this limit. Any larger estimate is replaced by
    ''' PREDICTIVE_DEFAULT, so big trees get a fixed, large estimate.
    ''' </summary>
    Private Const PREDICTIVE_LIMIT As Integer = 5000
    Private Const PREDICTIVE_DEFAULT As Integer = 100000
    Private predictiveFiles As Integer = 0

    Public Sub New(ByVal folderName As String, ByVal specificFileFilter As FileFilter)
        targetFolderName = folderName
        fileFilter = specificFileFilter
        Try
            ' If the root folder is denied, the error propagates to the caller. Security errors
            ' and any other failure, such as a missing folder, fall back to the default estimate.
            predictiveFiles = getTemporaryTargets(New DirectoryInfo(targetFolderName), 0)
            If predictiveFiles > PREDICTIVE_LIMIT Then
                predictiveFiles = PREDICTIVE_DEFAULT
            End If
        Catch ex As SecurityException
            predictiveFiles = PREDICTIVE_DEFAULT
        Catch ex As UnauthorizedAccessException
            Throw
        Catch ex As Exception
            predictiveFiles = PREDICTIVE_DEFAULT
        End Try
    End Sub

    Private Function getTemporaryTargets(ByVal folderInfo As DirectoryInfo, ByVal totalFiles As Integer) As Integer
        ' Counts this folder as one plus its direct files, then adds each subfolder's count.
        ' totalFiles carries the running count from callers so the walk can stop early. For
        ' example, a root with 10 files and two subfolders of 3 files each gives 1+10+4+4 = 19.
        Dim tmpTargets As Integer = 1 + folderInfo.GetFiles.Length

        For Each subfolder In folderInfo.GetDirectories
            ' Subfolders that can't be read are skipped, so the estimate can come out lower than
            ' the real count.
            Try
                tmpTargets += getTemporaryTargets(subfolder, totalFiles + tmpTargets)
                ' Once past the limit the loop stops, and the constructor then replaces the result
                ' with the default.
                If totalFiles + tmpTargets > PREDICTIVE_LIMIT Then
                    Exit For
                End If
            Catch ex As SecurityException
            Catch ex As UnauthorizedAccessException
            End Try
        Next

        Return tmpTargets
    End Function

    Public Function getPredictiveFiles() As Integer
        Return predictiveFiles
    End Function

    Public Sub getFileListInfo(ByVal myWorker As BackgroundWorker)
        targetFolderInfo = New TargetFolderInfo(targetFolderName, 0, fileFilter, myWorker)
    End Sub

    Public Sub getHash(ByVal myWorker As BackgroundWorker)
        targetFolderInfo.getHash(myWorker)
    End Sub

    Public Function getTargetFolderName() As String
        getTargetFolderName = targetFolderInfo.getName
    End Function

    Public Function getNumberOfFile() As Long
        getNumberOfFile = targetFolderInfo.getNumberOfFile
    End Function

    Public Sub putFileList(ByVal currentDate As String, ByVal outputFile As String)
        Dim deleteFile As Boolean = False
        Dim outputListFormat As ListFormat = Nothing

        targetFolderInfo.setTreeElements("")
        Try
            outputListFormat = New ListFormat(outputFile, targetFolderInfo.getFullName)
            outputListFormat.putHeader(currentDate, fileFilter)
            If My.Settings.ListOutputCsv Then
                targetFolderInfo.putCsvFolderInfo(outputListFormat)
            Else
                targetFolderInfo.putFolderInfo(outputListFormat)
            End If
            ' One is added to the subfolder count so that the root folder is included in the
            ' folder total.
            outputListFormat.putFooter(targetFolderInfo.getNumberOfSubfolder + 1, targetFolderInfo.getNumberOfFile, targetFolderInfo.getTotalFileSize)
        Catch ex As SecurityException
            Throw
        Catch ex As UnauthorizedAccessException
            Throw
        Catch ex As Exception
            ' The partial output is deleted only after ListFormat is disposed, so the file is
            ' closed first. A SecurityException or UnauthorizedAccessException keeps the file.
            deleteFile = True
            Throw
        Finally
            If Not outputListFormat Is Nothing Then
                outputListFormat.Dispose()
                If deleteFile Then
                    File.Delete(outputFile)
                End If
            End If
        End Try
    End Sub

    Private disposedValue As Boolean

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' The folder tree is built only by getFileListInfo, so it may still be Nothing
                ' here.
                If Not targetFolderInfo Is Nothing Then
                    targetFolderInfo.Dispose()
                End If
                fileFilter = Nothing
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

End Class
