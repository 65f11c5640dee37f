Imports System.IO
Imports System.Xml

Public Class SettingsTests
    ''' <summary>The next start reads the user.config file, so the saved file must hold every value, defaults included.</summary>
    <Fact>
    Public Sub SavedFileHoldsChangedAndDefaultValues()
        ' The saved user.config is looked for under HOME/.local/share. Any earlier copies are
        ' deleted first, so Single finds only the one this Save writes.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".local/share")).FullName
        For Each oldFile As String In Directory.GetFiles(folder, "user.config", SearchOption.AllDirectories)
            File.Delete(oldFile)
        Next
        Dim settings As New My.MySettings()
        settings.ListFormatMaxColumn = 120
        settings.LastTargetFolder = "/tmp/listed"
        settings.Save()
        Dim saved As New XmlDocument()
        saved.Load(Directory.GetFiles(folder, "user.config", SearchOption.AllDirectories).Single())
        ' The XPath picks the value element of the setting entry with the given name.
        Dim value = Function(name As String) saved.SelectSingleNode("//setting[@name='" & name & "']/value").InnerText
        Assert.Equal("120", value("ListFormatMaxColumn"))
        Assert.Equal("/tmp/listed", value("LastTargetFolder"))
        ' Neither of these two settings is changed here, so their presence shows that default
        ' values are written as well.
        Assert.Equal("&nbsp;&nbsp;&nbsp;", value("ListFormatBorderFullSpace"))
        Assert.Equal("True", value("ListItemSize"))
    End Sub

    <Fact>
    Public Sub TreePiecesSavedByDialogReadBackWithTheirSpaces()
        ResetSettings()
        ' The half-width border chosen on tab 3 is saved through the dialog. Save and Reload then
        ' round-trip it through the file. The first file row must keep the tree piece's trailing
        ' space.
        ShowModal(New FormSetting(), Sub(dialog)
                                         dialog.RadioButtonTab3BorderHalf.Checked = True
                                         dialog.ButtonSave.PerformClick()
                                     End Sub)
        My.Settings.Save()
        My.Settings.Reload()
        Assert.Equal("+- a.txt ", MakeList(NewFolder("a.txt"))(5).Substring(0, 9))
    End Sub
End Class
