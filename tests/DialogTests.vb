''' <summary>
''' Drives the settings, tree-line and version dialogs while they are shown modally, clicking their
''' buttons from code, and checks what they display and what reaches My.Settings. ShowModal runs the
''' given action while a form is open and returns its result, AnswerDialogs collects the texts of
''' message boxes raised by an action, and Answer handles the next dialog of a given type opened by
''' a click.
''' </summary>
Public Class DialogTests
    <Fact>
    Public Sub SettingsDialogShowsSavedValuesAndListsTemplate()
        ResetSettings()
        My.Settings.ListFormatMaxColumn = 100
        My.Settings.HierarchyLimit = 3
        My.Settings.ListItemMD5 = True
        My.Settings.ListOrderFileName = False
        My.Settings.ListOrderSize = True
        My.Settings.ListOutputHtml = True
        Dim shown As String = Nothing
        ' The style combo shows the saved HTML style name without its .html ending.
        ShowModal(New FormSetting(), Sub(dialog)
                                         shown = String.Join(",", dialog.TextBoxTab3MaxColumn.Text, dialog.TextBoxTab5HierarchyLimit.Text, dialog.CheckBoxTab1MD5.Checked,
                                                             dialog.RadioButtonTab2Size.Checked, dialog.RadioButtonTab4HtmlOutput.Checked, dialog.ComboBoxTab4Style.Text)
                                         dialog.ButtonCancel.PerformClick()
                                     End Sub)
        Assert.Equal("100,3,True,True,True,Standard", shown)
    End Sub

    <Fact>
    Public Sub SettingsDialogChecksNameTheirFieldAndSaveNothing()
        ResetSettings()
        Dim seen As New List(Of String)
        ShowModal(New FormSetting(), Sub(dialog)
                                         ' Each pair sets one box to a bad value: 40 columns is
                                         ' too narrow for the columns shown, whose message asks
                                         ' for 52 or more; -1 margin lines, 7 size digits and a
                                         ' limit of 0 are rejected, as are 1.5, 1. and 9., which
                                         ' are not whole numbers.
                                         For Each check In {({dialog.TextBoxTab3MaxColumn, "40"}), ({dialog.TextBoxTab3Mergin, "-1"}),
                                                            ({dialog.TextBoxTab3SizeColumns, "7"}), ({dialog.TextBoxTab5HierarchyLimit, "0"}),
                                                            ({dialog.TextBoxTab3MaxColumn, "1.5"}), ({dialog.TextBoxTab3Mergin, "1."}),
                                                            ({dialog.TextBoxTab3SizeColumns, "9."}), ({dialog.TextBoxTab5HierarchyLimit, "1."})}
                                             Dim box As TextBox = check(0)
                                             Dim previous As String = box.Text
                                             box.Text = check(1)
                                             ' Starting from the first tab shows that a failed
                                             ' save switches to the tab holding the faulty box.
                                             dialog.TabControl1.SelectedTab = dialog.TabPage1
                                             seen.AddRange(AnswerDialogs(Sub() dialog.ButtonSave.PerformClick()))
                                             seen.Add(dialog.TabControl1.SelectedTab.Name)
                                             ' Restoring the text makes every later save fail on
                                             ' its own box only.
                                             box.Text = previous
                                         Next
                                         dialog.ButtonCancel.PerformClick()
                                     End Sub)
        Assert.Equal({"「桁数の制限」の指定値では表示項目をすべて表示できません。" & Environment.NewLine & "52桁以上を指定してください。", "TabPage3",
                      "「余白の行数」に有効値を指定してください。", "TabPage3",
                      "「サイズの桁数」に有効値を指定してください。", "TabPage3",
                      "「最大階層」に有効値を指定してください。", "TabPage5",
                      "「桁数の制限」に有効値を指定してください。", "TabPage3",
                      "「余白の行数」に有効値を指定してください。", "TabPage3",
                      "「サイズの桁数」に有効値を指定してください。", "TabPage3",
                      "「最大階層」に有効値を指定してください。", "TabPage5"}, seen)
        ' The width is still the default 78, so none of the failed saves wrote anything.
        Assert.Equal(78, My.Settings.ListFormatMaxColumn)
    End Sub

    <Fact>
    Public Sub SettingsDialogInitialiseAndCancelSaveNothing()
        ResetSettings()
        My.Settings.ListFormatMaxColumn = 100
        My.Settings.ListItemAttribute = True
        Dim shown As String = Nothing
        Assert.Equal(DialogResult.Cancel, ShowModal(New FormSetting(), Sub(dialog)
                                                                           ' Initialise puts the default values back into the
                                                                           ' controls only; Cancel then leaves the saved width
                                                                           ' and attribute column as they were.
                                                                           dialog.ButtonInit.PerformClick()
                                                                           shown = dialog.TextBoxTab3MaxColumn.Text & "," & dialog.CheckBoxTab1Attribute.Checked
                                                                           dialog.ButtonCancel.PerformClick()
                                                                       End Sub))
        Assert.Equal("78,False", shown)
        Assert.Equal(100, My.Settings.ListFormatMaxColumn)
        Assert.True(My.Settings.ListItemAttribute)
    End Sub

    <Fact>
    Public Sub SettingsDialogSaveWritesEveryTab()
        ResetSettings()
        Assert.Equal(DialogResult.OK, ShowModal(New FormSetting(), Sub(dialog)
                                                                       dialog.CheckBoxTab1Size.Checked = False
                                                                       dialog.CheckBoxTab1Attribute.Checked = True
                                                                       ' Checking the extension order and descending turns
                                                                       ' their partner radio buttons off, which is why
                                                                       ' ascending reads False after saving.
                                                                       dialog.RadioButtonTab2Extension.Checked = True
                                                                       dialog.RadioButtonTab2DescendingOrder.Checked = True
                                                                       dialog.TextBoxTab3MaxColumn.Text = "120"
                                                                       dialog.TextBoxTab3Mergin.Text = "2"
                                                                       dialog.RadioButtonTab3BorderHalf.Checked = True
                                                                       dialog.RadioButtonTab4CsvOutput.Checked = True
                                                                       dialog.TextBoxTab5HierarchyLimit.Text = "4"
                                                                       dialog.CheckBoxTab5IncludeHidden.Checked = True
                                                                       dialog.CheckBoxTab5EnableFileFilter.Checked = True
                                                                       dialog.ButtonSave.PerformClick()
                                                                   End Sub))
        With My.Settings
            Assert.Equal({False, True, True, False, True, True, True, True, True},
                         {.ListItemSize, .ListItemAttribute, .ListOrderExtension, .ListOrderAscending, .ListOrderDescending, .ListFormatBorderHalf, .ListOutputCsv, .IncludeHidden, .EnableFileFilter})
            Assert.Equal({120, 2, 4}, {.ListFormatMaxColumn, .ListFormatMergin, .HierarchyLimit})
            ' Tree pieces are stored with their spaces written as &nbsp;, so the default
            ' half-width branch, a bar, a hyphen and a space, is kept as |-&nbsp;.
            Assert.Equal("|-&nbsp;", .ListFormatBorderHalfBranch)
            ' The style picked as Standard is stored under its .html file name.
            Assert.Equal("Standard.html", .ListOutputHtmlStyle)
        End With
    End Sub

    <Fact>
    Public Sub TreeLineEditorSampleFollowsBoxesAndInitialiseRestores()
        Using editor As New FormBorder()
            ' The ten pieces are the half-width set and then the full-width set, each in the order
            ' vertical, blank, branch, border, tip; the first sample tab is drawn from the
            ' half-width set and the second from the full-width set.
            editor.setItem("|  ", "   ", "|- ", "-", "+- ", "│ ", "   ", "├ ", "─", "└ ")
            editor.Show()
            ' The half-width sample repeats the border piece 19 times and stacks vertical, blank,
            ' branch and tip to show two levels below the root.
            Assert.Equal({"-------------------", "Root", "|- Directory", "|  +- Sub Directory", "|     |- File", "|     +- File", "+- File"}, editor.RichTextBoxTab1Example.Lines)
            editor.TextBoxTab1Branch.Text = "#= "
            Assert.Equal("#= Directory", editor.RichTextBoxTab1Example.Lines(2))
            editor.TextBoxTab2Border.Text = "＝"
            ' A full-width border piece is repeated 10 times in the second sample.
            Assert.Equal(New String("＝"c, 10), editor.RichTextBoxTab2Example.Lines(0))
            ' Initialise restores the default pieces, which match those passed in here, and
            ' redraws the sample.
            editor.ButtonInit.PerformClick()
            Assert.Equal("|- ", editor.TextBoxTab1Branch.Text)
            Assert.Equal("─", editor.TextBoxTab2Border.Text)
            Assert.Equal("|- Directory", editor.RichTextBoxTab1Example.Lines(2))
        End Using
    End Sub

    <Fact>
    Public Sub TreeLineEditorHandsPiecesToSettingsOnOkOnly()
        ResetSettings()
        ShowModal(New FormSetting(), Sub(dialog)
                                         dialog.TabControl1.SelectedTab = dialog.TabPage3
                                         Answer(Of FormBorder)(Sub(editor)
                                                                   editor.TextBoxTab2Branch.Text = "＋"
                                                                   editor.ButtonOK.PerformClick()
                                                               End Sub, Sub() dialog.ButtonTab3BorderDetail.PerformClick())
                                         Answer(Of FormBorder)(Sub(editor)
                                                                   editor.TextBoxTab2Tip.Text = "＋"
                                                                   editor.ButtonCancel.PerformClick()
                                                               End Sub, Sub() dialog.ButtonTab3BorderDetail.PerformClick())
                                         dialog.ButtonSave.PerformClick()
                                     End Sub)
        Assert.Equal("＋", My.Settings.ListFormatBorderFullBranch)
        Assert.Equal("└&nbsp;", My.Settings.ListFormatBorderFullTip)
    End Sub

    <Fact>
    Public Sub VersionDialogShowsAssemblyInformation()
        Dim shown As String = Nothing
        ShowModal(New FormSetting(), Sub(dialog)
                                         Answer(Of FormVersion)(Sub(version)
                                                                    shown = String.Join("|", version.LabelAppName.Text, version.LabelVersion.Text, version.LabelCopyright.Text)
                                                                    version.OK_Button.PerformClick()
                                                                End Sub, Sub() dialog.ButtonVersion.PerformClick())
                                         dialog.ButtonCancel.PerformClick()
                                     End Sub)
        ' The version label shows only the first two parts of the assembly version.
        Assert.Equal("WinTree.NET|Version 1.0|Copyright ©  xxxx-xxxx  t.suzuki", shown)
    End Sub
End Class
