' Stand-in for the Windows Shell COM library (Shell32), which this machine lacks. Only the
' members that TargetFolderInfo calls are here; CreateObject("Shell.Application") makes it.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.Shell32

    ''' <summary>
    ''' Imitates Shell.Application lookups of folder items and image sizes on the local file system.
    ''' </summary>
    <ProgId("Shell.Application")>
    Public Class Shell
        Public Function [NameSpace](ByVal vDir As Object) As Folder
            If Not Directory.Exists(CStr(vDir)) Then Return Nothing
            Return New Folder(CStr(vDir))
        End Function
    End Class

    Public Class Folder
        Private ReadOnly folderPath As String

        Friend Sub New(ByVal path As String)
            folderPath = path
        End Sub

        Public Function ParseName(ByVal bName As String) As FolderItem
            Dim itemPath As String = Path.Combine(folderPath, bName)
            If Not File.Exists(itemPath) AndAlso Not Directory.Exists(itemPath) Then Return Nothing
            Return New FolderItem(itemPath)
        End Function

        ''' <summary>Column 0 is the name, column 1 the image size as "width x height".</summary>
        Public Function GetDetailsOf(ByVal vItem As Object, ByVal iColumn As Integer) As String
            Dim item As FolderItem = TryCast(vItem, FolderItem)
            ' A null item gives an empty string in this stub, whereas Shell32 returns the column's
            ' heading for a null item.
            If item Is Nothing Then Return ""
            Select Case iColumn
                Case 0
                    Return Path.GetFileName(item.Path)
                Case 1
                    Try
                        Using stream As New FileStream(item.Path, FileMode.Open, FileAccess.Read, FileShare.Read)
                            Using picture As System.Drawing.Image = System.Drawing.Image.FromStream(stream, False, False)
                                Return picture.Width & " x " & picture.Height
                            End Using
                        End Using
                    Catch ex As Exception
                        Return ""
                    End Try
                Case Else
                    Return ""
            End Select
        End Function
    End Class

    Public Class FolderItem
        Public ReadOnly Path As String

        Friend Sub New(ByVal itemPath As String)
            Path = itemPath
        End Sub
    End Class

End Namespace
