' Stand-in for the Windows Script Host COM library (IWshRuntimeLibrary), which this machine
' lacks. Only the members that FormSetting calls are here; CreateObject("WScript.Shell") makes
' it. A shortcut is saved as a plain text file in place of a .lnk file.
Imports System.IO
Imports System.Runtime.InteropServices

Namespace Global.IWshRuntimeLibrary

    <ProgId("WScript.Shell")>
    Public Class WshShell
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New IWshShortcut(PathLink)
        End Function
    End Class

    Public Class IWshShortcut
        Private ReadOnly fullName As String
        Public TargetPath As String = ""
        Public Arguments As String = ""
        Public WindowStyle As Integer = 1
        Public Description As String = ""
        Public IconLocation As String = ""

        Friend Sub New(ByVal pathLink As String)
            fullName = pathLink
        End Sub

        Public Sub Save()
            File.WriteAllLines(fullName, New String() {
                "TargetPath=" & TargetPath,
                "Arguments=" & Arguments,
                "WindowStyle=" & WindowStyle,
                "Description=" & Description,
                "IconLocation=" & IconLocation})
        End Sub
    End Class

End Namespace
