Imports System.IO

Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithDefaultSettings()
        ResetSettings()
        Using form As New FormMain()
            form.Show()
            Assert.Equal("WinTree.NET", form.Text)
            ' With default settings, the remembered target folder is empty and the filter panel
            ' stays hidden.
            Assert.Equal("", form.TextBoxTargetFolder.Text)
            Assert.False(form.PanelFileFilter.Visible)
            form.Close()
        End Using
    End Sub

    <Fact>
    Public Sub MainFormRestoresFolderPositionAndFilterPanel()
        ResetSettings()
        Dim folder As String = NewFolder()
        ' These settings are set before FormMain is created. After Show they must appear in the
        ' folder box, the desktop location and the filter panel.
        My.Settings.LastTargetFolder = folder
        My.Settings.LastLocationX = 40
        My.Settings.LastLocationY = 50
        My.Settings.EnableFileFilter = True
        Using form As New FormMain()
            form.Show()
            Assert.Equal(folder, form.TextBoxTargetFolder.Text)
            Assert.Equal(New Point(40, 50), form.DesktopLocation)
            Assert.True(form.PanelFileFilter.Visible)
            form.Close()
        End Using
    End Sub
End Class
