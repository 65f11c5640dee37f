' Backs a tabbed settings dialog for the list output: item columns, sort order, layout, output
' format (text, CSV or HTML) and folder-walk options. FormSetting_Shown copies My.Settings and the
' presence of SendTo shortcuts into the controls. The CheckedChanged handlers keep dependent
' controls enabled or consistent while the user edits. ButtonSave_Click validates the numeric
' fields and the total line width, then writes every control back to My.Settings and creates or
' deletes the SendTo shortcuts. Border strings and the dimension index never appear in a control;
' they are kept in private fields that load, the border sub-dialog and save all share.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices

Public Class FormSetting

    ''' <summary>
    ''' Working copies of the half-width and full-width border pieces, held with real spaces. They
    ''' are filled on Shown, replaced by ButtonInit_Click or the border dialog, and encoded back
    ''' into My.Settings only on save.
    ''' </summary>
    Private BorderHalfVertical As String
    Private BorderHalfSpace As String
    Private BorderHalfBranch As String
    Private BorderHalfBorder As String
    Private BorderHalfTip As String
    Private BorderFullVertical As String
    Private BorderFullSpace As String
    Private BorderFullBranch As String
    Private BorderFullBorder As String
    Private BorderFullTip As String
    ''' <summary>
    ''' The combo's original text colour, captured on Shown so the HTML radio handler can restore it
    ''' after greying the combo out.
    ''' </summary>
    Private defaultComboBoxTab4Color As System.Drawing.Color
    ''' <summary>
    ''' Full paths of the *.html files found on Shown, in the same order as the style combo items,
    ''' so a combo SelectedIndex indexes this array directly.
    ''' </summary>
    Private htmlBaseFiles() As String = Nothing
    ''' <summary>
    ''' Not shown in any control; it round-trips from FolderInfoDimensionIndex to save unchanged
    ''' unless the defaults button sets it to -1.
    ''' </summary>
    Private dimensionIndex As Integer
    ''' <summary>
    ''' One-shot flags: True means the matching slow-operation warning has not yet been shown in
    ''' this dialog session.
    ''' </summary>
    Private isDispDimensionMessage As Boolean
    Private isDispHashMessage As Boolean

    ''' <summary>
    ''' Load order matters. The sort key radios are set before the direction radios because
    ''' selecting a date key swaps and flips the direction buttons. The style radios are set before
    ''' the output radios because the Style1 handler can change the CSV radio.
    ''' </summary>
    Private Sub FormSetting_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' The dimension warning is armed only when dimensions were off in the saved settings, so a
        ' user who already enabled it is not warned again.
        If My.Settings.ListItemDimension = True Then
            Me.isDispDimensionMessage = False
        Else
            Me.isDispDimensionMessage = True
        End If
        ' The hash flag is shared by all three hash checkboxes, so it is armed only when none of
        ' MD5, SHA1 or SHA256 was saved as on.
        If My.Settings.ListItemMD5 = True OrElse My.Settings.ListItemSHA1 = True OrElse My.Settings.ListItemSHA256 = True Then
            Me.isDispHashMessage = False
        Else
            Me.isDispHashMessage = True
        End If

        ' Detached while saved values are loaded, so restoring a checked box does not pop the
        ' warning. They are reattached after loading.
        RemoveHandler Me.CheckBoxTab1Dimension.CheckedChanged, AddressOf Me.CheckBoxTab1Dimension_CheckedChanged
        RemoveHandler Me.CheckBoxTab1MD5.CheckedChanged, AddressOf Me.CheckBoxTab1MD5_CheckedChanged
        RemoveHandler Me.CheckBoxTab1SHA1.CheckedChanged, AddressOf Me.CheckBoxTab1SHA1_CheckedChanged
        RemoveHandler Me.CheckBoxTab1SHA256.CheckedChanged, AddressOf Me.CheckBoxTab1SHA256_CheckedChanged
        ' Custom painting uses e.ForeColor, which lets the greyed ForeColor set below show on the
        ' items.
        AddHandler Me.ComboBoxTab4Style.DrawItem, AddressOf Me.ComboBoxTab4Style_DrawItem

        Me.CheckBoxTab1Size.Checked = My.Settings.ListItemSize
        Me.CheckBoxTab1Attribute.Checked = My.Settings.ListItemAttribute
        Me.CheckBoxTab1CreateDate.Checked = My.Settings.ListItemCreateDate
        Me.CheckBoxTab1CreateTime.Checked = My.Settings.ListItemCreateTime
        Me.CheckBoxTab1UpdateDate.Checked = My.Settings.ListItemUpdateDate
        Me.CheckBoxTab1UpdateTime.Checked = My.Settings.ListItemUpdateTime
        Me.CheckBoxTab1Dimension.Checked = My.Settings.ListItemDimension
        Me.CheckBoxTab1FileVersion.Checked = My.Settings.ListItemFileVersion
        Me.CheckBoxTab1MD5.Checked = My.Settings.ListItemMD5
        Me.CheckBoxTab1SHA1.Checked = My.Settings.ListItemSHA1
        Me.CheckBoxTab1SHA256.Checked = My.Settings.ListItemSHA256

        ' Only one key is expected to be True. Assigning the keys here can fire the date handlers,
        ' which swap the direction buttons' positions and checked states.
        Me.RadioButtonTab2FileName.Checked = My.Settings.ListOrderFileName
        Me.RadioButtonTab2Extension.Checked = My.Settings.ListOrderExtension
        Me.RadioButtonTab2Size.Checked = My.Settings.ListOrderSize
        Me.RadioButtonTab2CreateDate.Checked = My.Settings.ListOrderCreateDate
        Me.RadioButtonTab2UpdateDate.Checked = My.Settings.ListOrderUpdateDate
        ' Assigned after the sort key on purpose, so the saved direction overrides any flip the
        ' date-key handlers made above.
        Me.RadioButtonTab2AscendingOrder.Checked = My.Settings.ListOrderAscending
        Me.RadioButtonTab2DescendingOrder.Checked = My.Settings.ListOrderDescending
        Me.CheckBoxTab2CaseInsensitive.Checked = My.Settings.ListOrderCaseInsensitive
        ' Case-insensitive sorting only applies to name and extension keys, so the checkbox is
        ' disabled for size and date keys.
        If Me.RadioButtonTab2FileName.Checked OrElse Me.RadioButtonTab2Extension.Checked Then
            Me.CheckBoxTab2CaseInsensitive.Enabled = True
        Else
            Me.CheckBoxTab2CaseInsensitive.Enabled = False
        End If

        Me.TextBoxTab3MaxColumn.Text = My.Settings.ListFormatMaxColumn.ToString
        Me.TextBoxTab3Mergin.Text = My.Settings.ListFormatMergin.ToString
        Me.RadioButtonTab3BorderHalf.Checked = My.Settings.ListFormatBorderHalf
        Me.RadioButtonTab3BorderFull.Checked = My.Settings.ListFormatBorderFull
        Me.RadioButtonTab3DisplayNormalSize.Checked = My.Settings.ListFormatDisplayNormalSize
        Me.RadioButtonTab3DisplayCompactSize.Checked = My.Settings.ListFormatDisplayCompactSize
        Me.TextBoxTab3SizeColumns.Text = My.Settings.ListFormatSizeColumns.ToString
        Me.RadioButtonTab3Style1.Checked = My.Settings.ListFormatStyle1
        Me.RadioButtonTab3Style2.Checked = My.Settings.ListFormatStyle2
        Me.RadioButtonTab3Style3.Checked = My.Settings.ListFormatStyle3
        Me.RadioButtonTab3Style4.Checked = My.Settings.ListFormatStyle4

        Me.RadioButtonTab4TextOutput.Checked = My.Settings.ListOutputText
        Me.RadioButtonTab4CsvOutput.Checked = My.Settings.ListOutputCsv
        ' CSV output is only offered with Style1. This runs after the style and output radios are
        ' loaded, so a saved CSV choice under another style stays checked but disabled.
        If My.Settings.ListFormatStyle1 = False Then Me.RadioButtonTab4CsvOutput.Enabled = False
        Try
            ' Any failure here, such as a missing template folder, is caught below and disables
            ' HTML output rather than stopping the dialog.
            Me.htmlBaseFiles = System.IO.Directory.GetFiles(My.Application.Info.DirectoryPath & ListFormat.HTML_BASEFILES_DIR, "*.html")
            If Me.htmlBaseFiles.Length > 0 Then
                Dim selectedIndex As Integer = 0
                For i As Integer = 0 To Me.htmlBaseFiles.Length - 1
                    Me.ComboBoxTab4Style.Items.Add(System.IO.Path.GetFileNameWithoutExtension(Me.htmlBaseFiles(i)))
                    ' Matches on file name with extension against the saved style. If nothing
                    ' matches, selectedIndex stays 0 and the first template is selected.
                    If System.IO.Path.GetFileName(Me.htmlBaseFiles(i)) = My.Settings.ListOutputHtmlStyle Then selectedIndex = i
                Next
                ' The saved HTML choice is only restored when templates exist. With none found,
                ' HTML stays unchecked and disabled, so save never indexes an empty htmlBaseFiles.
                Me.ComboBoxTab4Style.SelectedIndex = selectedIndex
                Me.RadioButtonTab4HtmlOutput.Checked = My.Settings.ListOutputHtml
            Else
                Me.RadioButtonTab4HtmlOutput.Checked = False
                Me.RadioButtonTab4HtmlOutput.Enabled = False
            End If
        Catch ex As Exception
            Me.RadioButtonTab4HtmlOutput.Checked = False
            Me.RadioButtonTab4HtmlOutput.Enabled = False
        End Try
        ' Captured before the grey-out on the next lines, so it holds the designer colour rather
        ' than DarkGray.
        Me.defaultComboBoxTab4Color = Me.ComboBoxTab4Style.ForeColor
        If Me.RadioButtonTab4HtmlOutput.Checked = False Then
            Me.ComboBoxTab4Style.ForeColor = System.Drawing.Color.DarkGray
        End If

        Me.CheckBoxTab4LinkFolder.Checked = My.Settings.ListOutputHtmlLinkFolder
        Me.CheckBoxTab4LinkFile.Checked = My.Settings.ListOutputHtmlLinkFile
        Me.CheckBoxTab4LinkAbsoluteURL.Checked = My.Settings.ListOutputHtmlLinkAbsoluteURL
        ' Absolute URLs only matter when some link is emitted, so the option is disabled when both
        ' link boxes are off. Its checked value is kept.
        If Me.CheckBoxTab4LinkFolder.Checked = False AndAlso Me.CheckBoxTab4LinkFile.Checked = False Then
            Me.CheckBoxTab4LinkAbsoluteURL.Enabled = False
        End If
        Me.GroupBoxTab4HtmlOutput.Enabled = Me.RadioButtonTab4HtmlOutput.Checked

        Me.CheckBoxTab5IncludeHidden.Checked = My.Settings.IncludeHidden
        Me.CheckBoxTab5CheckAllSubFolder.Checked = My.Settings.CheckAllSubFolder
        ' The panel holding the depth limit is only editable when subfolders are scanned.
        If My.Settings.CheckAllSubFolder Then
            Me.PanelTab5_1.Enabled = True
        Else
            Me.PanelTab5_1.Enabled = False
        End If
        ' A stored limit of 0 means no limit and is shown as an empty box. Save maps an empty box
        ' back to 0.
        If My.Settings.HierarchyLimit = 0 Then
            Me.TextBoxTab5HierarchyLimit.Text = ""
        Else
            Me.TextBoxTab5HierarchyLimit.Text = My.Settings.HierarchyLimit.ToString
        End If
        Me.CheckBoxTab5LastLocation.Checked = My.Settings.LastLocation
        Me.CheckBoxTab5EnableFileFilter.Checked = My.Settings.EnableFileFilter
        Dim shortcutPath As String
        ' These checkboxes reflect whether the .lnk files actually exist in the user's SendTo
        ' folder, not any stored setting.
        shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_NAMECOPY & ".lnk")
        If System.IO.File.Exists(shortcutPath) Then
            Me.CheckBoxTab5EnableFileNameCopy.Checked = True
        Else
            Me.CheckBoxTab5EnableFileNameCopy.Checked = False
        End If
        shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_FILELIST & ".lnk")
        If System.IO.File.Exists(shortcutPath) Then
            Me.CheckBoxTab5EnableSendTo.Checked = True
        Else
            Me.CheckBoxTab5EnableSendTo.Checked = False
        End If
        Me.CheckBoxTab5OpenResult.Checked = My.Settings.OpenResult

        ' Reattached only now, so the warnings fire for user clicks from this point on but never
        ' for the values loaded above.
        AddHandler Me.CheckBoxTab1Dimension.CheckedChanged, AddressOf Me.CheckBoxTab1Dimension_CheckedChanged
        AddHandler Me.CheckBoxTab1MD5.CheckedChanged, AddressOf Me.CheckBoxTab1MD5_CheckedChanged
        AddHandler Me.CheckBoxTab1SHA1.CheckedChanged, AddressOf Me.CheckBoxTab1SHA1_CheckedChanged
        AddHandler Me.CheckBoxTab1SHA256.CheckedChanged, AddressOf Me.CheckBoxTab1SHA256_CheckedChanged

        ' Saved border strings hold spaces as "&nbsp;". They are decoded to real spaces for
        ' editing and encoded again on save.
        Me.BorderHalfVertical = My.Settings.ListFormatBorderHalfVertical.Replace("&nbsp;", " ")
        Me.BorderHalfSpace = My.Settings.ListFormatBorderHalfSpace.Replace("&nbsp;", " ")
        Me.BorderHalfBranch = My.Settings.ListFormatBorderHalfBranch.Replace("&nbsp;", " ")
        Me.BorderHalfBorder = My.Settings.ListFormatBorderHalfBorder.Replace("&nbsp;", " ")
        Me.BorderHalfTip = My.Settings.ListFormatBorderHalfTip.Replace("&nbsp;", " ")

        Me.BorderFullVertical = My.Settings.ListFormatBorderFullVertical.Replace("&nbsp;", " ")
        Me.BorderFullSpace = My.Settings.ListFormatBorderFullSpace.Replace("&nbsp;", " ")
        Me.BorderFullBranch = My.Settings.ListFormatBorderFullBranch.Replace("&nbsp;", " ")
        Me.BorderFullBorder = My.Settings.ListFormatBorderFullBorder.Replace("&nbsp;", " ")
        Me.BorderFullTip = My.Settings.ListFormatBorderFullTip.Replace("&nbsp;", " ")
        ' Copied unchanged. No control on this form edits it.
        Me.dimensionIndex = My.Settings.FolderInfoDimensionIndex
    End Sub

    Private Sub ButtonVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVersion.Click
        Dim versionForm As New FormVersion
        versionForm.LabelAppName.Text = My.Application.Info.Title
        versionForm.LabelVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        versionForm.LabelCopyright.Text = My.Application.Info.Copyright
        Call versionForm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when closed, so it is disposed explicitly
        ' here.
        versionForm.Dispose()
    End Sub

    ''' <summary>
    ''' Resets controls and fields to defaults in memory only. Nothing reaches My.Settings until
    ''' Save, so Cancel after this discards the reset.
    ''' </summary>
    Private Sub ButtonInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInit.Click
        Me.CheckBoxTab1Size.Checked = True
        Me.CheckBoxTab1Attribute.Checked = False
        Me.CheckBoxTab1CreateDate.Checked = False
        Me.CheckBoxTab1CreateTime.Checked = False
        Me.CheckBoxTab1UpdateDate.Checked = True
        Me.CheckBoxTab1UpdateTime.Checked = True
        ' The warning handlers stay attached here, but setting these boxes to False never shows a
        ' warning, because each handler requires Checked.
        Me.CheckBoxTab1Dimension.Checked = False
        Me.CheckBoxTab1FileVersion.Checked = False
        Me.CheckBoxTab1MD5.Checked = False
        Me.CheckBoxTab1SHA1.Checked = False
        Me.CheckBoxTab1SHA256.Checked = False

        ' The key is set before the direction, as on Shown, so a swap triggered by leaving a date
        ' key is overridden by the default Ascending below.
        Me.RadioButtonTab2FileName.Checked = True
        Me.RadioButtonTab2Extension.Checked = False
        Me.RadioButtonTab2Size.Checked = False
        Me.RadioButtonTab2CreateDate.Checked = False
        Me.RadioButtonTab2UpdateDate.Checked = False
        Me.RadioButtonTab2AscendingOrder.Checked = True
        Me.RadioButtonTab2DescendingOrder.Checked = False
        Me.CheckBoxTab2CaseInsensitive.Checked = True
        If Me.RadioButtonTab2FileName.Checked OrElse Me.RadioButtonTab2Extension.Checked Then
            Me.CheckBoxTab2CaseInsensitive.Enabled = True
        Else
            Me.CheckBoxTab2CaseInsensitive.Enabled = False
        End If

        Me.TextBoxTab3MaxColumn.Text = "78"
        Me.TextBoxTab3Mergin.Text = "0"
        Me.RadioButtonTab3BorderHalf.Checked = False
        Me.RadioButtonTab3BorderFull.Checked = True
        Me.RadioButtonTab3DisplayNormalSize.Checked = True
        Me.RadioButtonTab3DisplayCompactSize.Checked = False
        Me.TextBoxTab3SizeColumns.Text = "9"
        Me.RadioButtonTab3Style1.Checked = True
        Me.RadioButtonTab3Style2.Checked = False
        Me.RadioButtonTab3Style3.Checked = False
        Me.RadioButtonTab3Style4.Checked = False

        Me.RadioButtonTab4TextOutput.Checked = True
        Me.RadioButtonTab4CsvOutput.Checked = False
        Me.RadioButtonTab4HtmlOutput.Checked = False
        ' Guarded because the combo is empty when no HTML templates were found, and SelectedIndex
        ' 0 would then be out of range.
        If Me.ComboBoxTab4Style.Items.Count > 0 Then
            Me.ComboBoxTab4Style.SelectedIndex = 0
        End If
        Me.CheckBoxTab4LinkFolder.Checked = False
        Me.CheckBoxTab4LinkFile.Checked = True
        Me.CheckBoxTab4LinkAbsoluteURL.Checked = False

        Me.CheckBoxTab5IncludeHidden.Checked = False
        Me.CheckBoxTab5CheckAllSubFolder.Checked = True
        Me.TextBoxTab5HierarchyLimit.Text = ""
        Me.CheckBoxTab5LastLocation.Checked = True
        Me.CheckBoxTab5EnableFileFilter.Checked = False
        ' The shortcut boxes are not reset to a default. They are re-read from the SendTo folder,
        ' so init never plans to create or delete a shortcut by itself.
        Dim shortcutPath As String
        shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_NAMECOPY & ".lnk")
        If System.IO.File.Exists(shortcutPath) Then
            Me.CheckBoxTab5EnableFileNameCopy.Checked = True
        Else
            Me.CheckBoxTab5EnableFileNameCopy.Checked = False
        End If
        shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_FILELIST & ".lnk")
        If System.IO.File.Exists(shortcutPath) Then
            Me.CheckBoxTab5EnableSendTo.Checked = True
        Else
            Me.CheckBoxTab5EnableSendTo.Checked = False
        End If
        Me.CheckBoxTab5OpenResult.Checked = False

        ' Defaults are held with real spaces, the same form the fields have after loading. Save
        ' converts the spaces to "&nbsp;".
        Me.BorderHalfVertical = "|  "
        Me.BorderHalfSpace = "   "
        Me.BorderHalfBranch = "|- "
        Me.BorderHalfBorder = "-"
        Me.BorderHalfTip = "+- "
        Me.BorderFullVertical = "│ "
        Me.BorderFullSpace = "   "
        Me.BorderFullBranch = "├ "
        Me.BorderFullBorder = "─"
        Me.BorderFullTip = "└ "

        ' -1 is the value used as the default for the stored dimension index.
        Me.dimensionIndex = -1

    End Sub

    ''' <summary>
    ''' Only closes. No field or setting written by this form is kept.
    ''' </summary>
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Validation runs first, tab by tab. Each failure switches to the offending tab, focuses the
    ''' box, shows a message and returns before any setting is written. Only after every check
    ''' passes are all values copied into My.Settings and the shortcuts updated.
    ''' </summary>
    Private Sub ButtonSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSave.Click
        ' Shift-JIS byte counts serve as column widths: in that encoding, full-width characters
        ' take two bytes and half-width ones take one.
        Dim fileEncoding As Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")

        Dim hierarchyLimit As Integer
        Dim shell As IWshRuntimeLibrary.WshShell = Nothing
        Dim link As IWshRuntimeLibrary.IWshShortcut = Nothing
        '----- 「３．表示形式」の各タブを調整する -------------------------
        Dim maxColumn As Integer
        ' The maximum line width must parse and be at least 1.
        If Integer.TryParse(Me.TextBoxTab3MaxColumn.Text, maxColumn) Then
            If maxColumn <= 0 Then
                Me.TabControl1.SelectedTab = Me.TabPage3
                Me.TextBoxTab3MaxColumn.Focus()
                MessageBox.Show("「桁数の制限」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            Me.TabControl1.SelectedTab = Me.TabPage3
            Me.TextBoxTab3MaxColumn.Focus()
            MessageBox.Show("「桁数の制限」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim merginLine As Integer
        ' The margin line count may be 0 but not negative.
        If Integer.TryParse(Me.TextBoxTab3Mergin.Text, merginLine) Then
            If merginLine < 0 Then
                Me.TabControl1.SelectedTab = Me.TabPage3
                Me.TextBoxTab3Mergin.Focus()
                MessageBox.Show("「余白の行数」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            Me.TabControl1.SelectedTab = Me.TabPage3
            Me.TextBoxTab3Mergin.Focus()
            MessageBox.Show("「余白の行数」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim fileSizeColumn As Integer
        ' The size column width must be 8 to 99, but only when normal size display is on. In
        ' compact mode a bad or out-of-range entry silently keeps the previously saved width.
        If Integer.TryParse(Me.TextBoxTab3SizeColumns.Text, fileSizeColumn) Then
            If fileSizeColumn < 8 OrElse fileSizeColumn > 99 Then
                If Me.RadioButtonTab3DisplayNormalSize.Checked Then
                    Me.TabControl1.SelectedTab = Me.TabPage3
                    Me.TextBoxTab3SizeColumns.Focus()
                    MessageBox.Show("「サイズの桁数」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    fileSizeColumn = My.Settings.ListFormatSizeColumns
                End If
            End If
        Else
            If Me.RadioButtonTab3DisplayNormalSize.Checked Then
                Me.TabControl1.SelectedTab = Me.TabPage3
                Me.TextBoxTab3SizeColumns.Focus()
                MessageBox.Show("「サイズの桁数」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                fileSizeColumn = My.Settings.ListFormatSizeColumns
            End If
        End If
        ' Computes the narrowest line that can hold every selected column. It starts from the
        ' width of the target-name title and adds each column's width.
        Dim byteCount As Integer = fileEncoding.GetByteCount(ListFormat.TARGETNAME_TITLE)
        If Me.RadioButtonTab3Style1.Checked Then
            If Me.CheckBoxTab1Size.Checked Then
                If Me.RadioButtonTab3DisplayNormalSize.Checked Then
                    ' The width of a size number with group separators: digits, plus one separator
                    ' per three digits after the first, plus one. For example, 9 digits gives 1 +
                    ' 9 + Floor(8/3) = 12.
                    Dim strLength As Integer = CInt(1 + fileSizeColumn + System.Math.Floor(CDbl(fileSizeColumn - 1) / 3))
                    ' The size column must also fit the folder size label, so the larger of the
                    ' two widths is used.
                    If strLength > fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING) Then
                        byteCount += strLength
                    Else
                        byteCount += fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING)
                    End If
                Else
                    byteCount += fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING)
                End If
            End If
            ' The remaining optional columns add fixed widths from ListFormat, one per checked
            ' box.
            If Me.CheckBoxTab1Attribute.Checked Then byteCount += ListFormat.ATTRIBUTE_COLUMNS
            If Me.CheckBoxTab1CreateDate.Checked Then byteCount += ListFormat.DATE_COLUMNS
            If Me.CheckBoxTab1CreateTime.Checked Then byteCount += ListFormat.TIME_COLUMNS
            If Me.CheckBoxTab1UpdateDate.Checked Then byteCount += ListFormat.DATE_COLUMNS
            If Me.CheckBoxTab1UpdateTime.Checked Then byteCount += ListFormat.TIME_COLUMNS
            If Me.CheckBoxTab1Dimension.Checked Then byteCount += ListFormat.DIMENSION_COLUMNS
            If Me.CheckBoxTab1FileVersion.Checked Then byteCount += ListFormat.FILE_VERSION_COLUMNS
            If Me.CheckBoxTab1MD5.Checked Then byteCount += ListFormat.MD5_HASH_COLUMNS
            If Me.CheckBoxTab1SHA1.Checked Then byteCount += ListFormat.SHA1_HASH_COLUMNS
            If Me.CheckBoxTab1SHA256.Checked Then byteCount += ListFormat.SHA256_HASH_COLUMNS
        Else
            ' For the other styles the size, date and time columns are always counted, whatever
            ' the Tab1 checkboxes say.
            If Me.RadioButtonTab3DisplayNormalSize.Checked Then
                Dim strLength As Integer = CInt(1 + fileSizeColumn + (fileSizeColumn - 1) / 3)
                If strLength > fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING) Then
                    byteCount += strLength
                Else
                    byteCount += fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING)
                End If
            Else
                byteCount += fileEncoding.GetByteCount(ListFormat.FOLDER_SIZE_STRING)
            End If
            byteCount += ListFormat.DATE_COLUMNS
            byteCount += ListFormat.TIME_COLUMNS
        End If
        ' For example, if the columns need 40 and the limit is 30, save stops and the message
        ' reports 40 as the minimum.
        If maxColumn < byteCount Then
            Me.TabControl1.SelectedTab = Me.TabPage3
            Me.TextBoxTab3MaxColumn.Focus()
            MessageBox.Show("「桁数の制限」の指定値では表示項目をすべて表示できません。" & Environment.NewLine & byteCount & "桁以上を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim listHtmlModel As String
        '----- 「４．出力形式」の各タブを調整する -------------------------
        If Me.RadioButtonTab4HtmlOutput.Checked Then
            ' Safe to index because HTML output can only be checked when at least one template was
            ' loaded into the combo.
            listHtmlModel = Me.htmlBaseFiles(Me.ComboBoxTab4Style.SelectedIndex)
            ' The template can vanish while the dialog is open. In that case the dialog is
            ' cancelled outright and none of the edits are saved.
            If System.IO.File.Exists(listHtmlModel) = False Then
                MessageBox.Show("設定画面表示中に " & Me.ComboBoxTab4Style.SelectedItem & " が削除されました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

        End If

        '----- 「５．その他」の各タブを調整する -------------------------
        If Integer.TryParse(Me.TextBoxTab5HierarchyLimit.Text, hierarchyLimit) Then
            ' A parsed value below 1 is only rejected when subfolder scanning is on. With scanning
            ' off, the limit is ignored and the previous saved value is kept.
            If hierarchyLimit < 1 Then
                If Me.CheckBoxTab5CheckAllSubFolder.Checked Then
                    Me.TabControl1.SelectedTab = Me.TabPage5
                    Me.TextBoxTab5HierarchyLimit.Focus()
                    MessageBox.Show("「最大階層」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                Else
                    hierarchyLimit = My.Settings.HierarchyLimit
                End If
            End If
        ElseIf String.IsNullOrEmpty(Me.TextBoxTab5HierarchyLimit.Text) Then
            ' An empty box means no limit, stored as 0, matching how Shown displays 0.
            hierarchyLimit = 0
        Else
            If Me.CheckBoxTab5CheckAllSubFolder.Checked Then
                Me.TabControl1.SelectedTab = Me.TabPage5
                Me.TextBoxTab5HierarchyLimit.Focus()
                MessageBox.Show("「最大階層」に有効値を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                hierarchyLimit = My.Settings.HierarchyLimit
            End If
        End If
        Dim shortcutPath As String

        ' From here on nothing can abort the save; every control value is assigned to My.Settings.
        My.Settings.ListItemSize = Me.CheckBoxTab1Size.Checked
        My.Settings.ListItemAttribute = Me.CheckBoxTab1Attribute.Checked
        My.Settings.ListItemCreateDate = Me.CheckBoxTab1CreateDate.Checked
        My.Settings.ListItemCreateTime = Me.CheckBoxTab1CreateTime.Checked
        My.Settings.ListItemUpdateDate = Me.CheckBoxTab1UpdateDate.Checked
        My.Settings.ListItemUpdateTime = Me.CheckBoxTab1UpdateTime.Checked
        My.Settings.ListItemDimension = Me.CheckBoxTab1Dimension.Checked
        My.Settings.ListItemFileVersion = Me.CheckBoxTab1FileVersion.Checked
        My.Settings.ListItemMD5 = Me.CheckBoxTab1MD5.Checked
        My.Settings.ListItemSHA1 = Me.CheckBoxTab1SHA1.Checked
        My.Settings.ListItemSHA256 = Me.CheckBoxTab1SHA256.Checked

        My.Settings.ListOrderFileName = Me.RadioButtonTab2FileName.Checked
        My.Settings.ListOrderExtension = Me.RadioButtonTab2Extension.Checked
        My.Settings.ListOrderSize = Me.RadioButtonTab2Size.Checked
        My.Settings.ListOrderCreateDate = Me.RadioButtonTab2CreateDate.Checked
        My.Settings.ListOrderUpdateDate = Me.RadioButtonTab2UpdateDate.Checked
        My.Settings.ListOrderAscending = Me.RadioButtonTab2AscendingOrder.Checked
        My.Settings.ListOrderDescending = Me.RadioButtonTab2DescendingOrder.Checked
        My.Settings.ListOrderCaseInsensitive = Me.CheckBoxTab2CaseInsensitive.Checked

        My.Settings.ListFormatMaxColumn = maxColumn
        My.Settings.ListFormatMergin = merginLine
        My.Settings.ListFormatBorderHalf = Me.RadioButtonTab3BorderHalf.Checked
        My.Settings.ListFormatBorderFull = Me.RadioButtonTab3BorderFull.Checked
        My.Settings.ListFormatDisplayNormalSize = Me.RadioButtonTab3DisplayNormalSize.Checked
        My.Settings.ListFormatDisplayCompactSize = Me.RadioButtonTab3DisplayCompactSize.Checked
        My.Settings.ListFormatSizeColumns = fileSizeColumn
        My.Settings.ListFormatStyle1 = Me.RadioButtonTab3Style1.Checked
        My.Settings.ListFormatStyle2 = Me.RadioButtonTab3Style2.Checked
        My.Settings.ListFormatStyle3 = Me.RadioButtonTab3Style3.Checked
        My.Settings.ListFormatStyle4 = Me.RadioButtonTab3Style4.Checked

        My.Settings.ListOutputText = Me.RadioButtonTab4TextOutput.Checked
        My.Settings.ListOutputCsv = Me.RadioButtonTab4CsvOutput.Checked
        My.Settings.ListOutputHtml = Me.RadioButtonTab4HtmlOutput.Checked
        ' With no templates the stored style becomes empty. Otherwise it is the bare file name,
        ' which Shown matches against the template files next time.
        If Me.ComboBoxTab4Style.Items.Count > 0 Then
            My.Settings.ListOutputHtmlStyle = System.IO.Path.GetFileName(Me.htmlBaseFiles(Me.ComboBoxTab4Style.SelectedIndex))
        Else
            My.Settings.ListOutputHtmlStyle = ""
        End If
        My.Settings.ListOutputHtmlLinkFolder = Me.CheckBoxTab4LinkFolder.Checked
        My.Settings.ListOutputHtmlLinkFile = Me.CheckBoxTab4LinkFile.Checked
        My.Settings.ListOutputHtmlLinkAbsoluteURL = Me.CheckBoxTab4LinkAbsoluteURL.Checked

        My.Settings.IncludeHidden = Me.CheckBoxTab5IncludeHidden.Checked
        My.Settings.CheckAllSubFolder = Me.CheckBoxTab5CheckAllSubFolder.Checked
        My.Settings.HierarchyLimit = hierarchyLimit
        My.Settings.LastLocation = Me.CheckBoxTab5LastLocation.Checked
        My.Settings.EnableFileFilter = Me.CheckBoxTab5EnableFileFilter.Checked

        ' Failures while creating or deleting a shortcut are caught and ignored, so the rest of
        ' the save still proceeds.
        Try
            shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_NAMECOPY & ".lnk")
            ' The shortcut is only created when it is wanted and missing, and only deleted when it
            ' is unwanted and present. An existing shortcut is never rewritten.
            Dim shortcutExists As Boolean = System.IO.File.Exists(shortcutPath)
            If Me.CheckBoxTab5EnableFileNameCopy.Checked AndAlso Not shortcutExists Then
                ' シェルオブジェクトを作り、IWshShellインターフェースを得る
                ' Created only on this path, so shell and link stay Nothing when the shortcut is
                ' deleted or left alone.
                shell = DirectCast(CreateObject("WScript.Shell"),  _
                    IWshRuntimeLibrary.WshShell)

                ' ショートカット作成
                link = DirectCast(shell.CreateShortcut(shortcutPath),  _
                    IWshRuntimeLibrary.IWshShortcut)
                link.TargetPath = Application.ExecutablePath
                ' This shortcut starts the program with "/C". The file-list shortcut below passes
                ' no arguments.
                link.Arguments = "/C"
                ' In WSH, WindowStyle 1 opens a normal, activated window.
                link.WindowStyle = 1
                'コメントを設定
                link.Description = FormMain.SENDTO_DESCRIPTION_NAMECOPY
                'アイコンを指定
                link.IconLocation = Application.ExecutablePath & ",0"
                'ショートカットを作成
                link.Save()
            Else
                If Me.CheckBoxTab5EnableFileNameCopy.Checked = False Then
                    If shortcutExists Then
                        System.IO.File.Delete(shortcutPath)
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            ' 使用後のオブジェクトは、解放する
            If Not (link Is Nothing) Then
                ' Releases the COM wrappers and resets both variables to Nothing. The second
                ' shortcut block reuses the same variables, so its Finally must not see objects
                ' already released here.
                If Marshal.IsComObject(link) Then Marshal.FinalReleaseComObject(link)
                link = Nothing
            End If
            If Not (shell Is Nothing) Then
                If Marshal.IsComObject(shell) Then Marshal.FinalReleaseComObject(shell)
                shell = Nothing
            End If
        End Try
        ' Same create-or-delete logic as above, for the file-list SendTo shortcut.
        Try
            shortcutPath = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.SendTo), FormMain.SENDTO_DESCRIPTION_FILELIST & ".lnk")
            Dim shortcutExists As Boolean = System.IO.File.Exists(shortcutPath)
            ' Created only when wanted and missing. The variables are Nothing again after the
            ' previous Finally, so release below touches only objects created here.
            If Me.CheckBoxTab5EnableSendTo.Checked AndAlso Not shortcutExists Then
                ' シェルオブジェクトを作り、IWshShellインターフェースを得る
                shell = DirectCast(CreateObject("WScript.Shell"),  _
                    IWshRuntimeLibrary.WshShell)

                ' ショートカット作成
                link = DirectCast(shell.CreateShortcut(shortcutPath),  _
                    IWshRuntimeLibrary.IWshShortcut)
                link.TargetPath = Application.ExecutablePath
                link.WindowStyle = 1
                'コメントを設定
                link.Description = FormMain.SENDTO_DESCRIPTION_FILELIST
                'アイコンを指定
                link.IconLocation = Application.ExecutablePath & ",0"
                'ショートカットを作成
                link.Save()
            Else
                If Me.CheckBoxTab5EnableSendTo.Checked = False Then
                    If shortcutExists Then
                        System.IO.File.Delete(shortcutPath)
                    End If
                End If
            End If
        Catch ex As Exception
        Finally
            ' 使用後のオブジェクトは、解放する
            If Not (link Is Nothing) Then
                If Marshal.IsComObject(link) Then Marshal.FinalReleaseComObject(link)
                link = Nothing
            End If
            If Not (shell Is Nothing) Then
                If Marshal.IsComObject(shell) Then Marshal.FinalReleaseComObject(shell)
                shell = Nothing
            End If
        End Try
        ' Written after the shortcut work, but a shortcut failure does not stop it, since those
        ' exceptions were swallowed.
        My.Settings.OpenResult = Me.CheckBoxTab5OpenResult.Checked

        ' Encoded as described on Shown. A field that already contains "&nbsp;" keeps it, and it
        ' becomes a space on the next load.
        My.Settings.ListFormatBorderHalfVertical = Me.BorderHalfVertical.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderHalfSpace = Me.BorderHalfSpace.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderHalfBranch = Me.BorderHalfBranch.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderHalfBorder = Me.BorderHalfBorder.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderHalfTip = Me.BorderHalfTip.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderFullVertical = Me.BorderFullVertical.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderFullSpace = Me.BorderFullSpace.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderFullBranch = Me.BorderFullBranch.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderFullBorder = Me.BorderFullBorder.Replace(" ", "&nbsp;")
        My.Settings.ListFormatBorderFullTip = Me.BorderFullTip.Replace(" ", "&nbsp;")
        My.Settings.FolderInfoDimensionIndex = Me.dimensionIndex

        ' OK tells the caller that the settings were written. Cancel is returned on the two paths
        ' that discard the edits.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Edits the ten border strings in a sub-dialog. Results stay in this form's fields and are
    ''' only persisted when this dialog is saved.
    ''' </summary>
    Private Sub ButtonTab3BorderDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTab3BorderDetail.Click
        Dim borderDetailForm As New FormBorder
        borderDetailForm.setItem(Me.BorderHalfVertical, Me.BorderHalfSpace, Me.BorderHalfBranch, Me.BorderHalfBorder, Me.BorderHalfTip, Me.BorderFullVertical, Me.BorderFullSpace, Me.BorderFullBranch, Me.BorderFullBorder, Me.BorderFullTip)
        ' Opens the sub-dialog on the tab that matches the border style currently selected here,
        ' even if that choice has not been saved yet.
        If Me.RadioButtonTab3BorderHalf.Checked Then
            borderDetailForm.TabControl1.SelectedTab = borderDetailForm.TabPage1
        Else
            borderDetailForm.TabControl1.SelectedTab = borderDetailForm.TabPage2
        End If
        ' The fields are only replaced on OK. Cancelling the sub-dialog leaves them as they were.
        If borderDetailForm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.BorderHalfVertical = borderDetailForm.TextBoxTab1Vertical.Text
            Me.BorderHalfSpace = borderDetailForm.TextBoxTab1Space.Text
            Me.BorderHalfBranch = borderDetailForm.TextBoxTab1Branch.Text
            Me.BorderHalfBorder = borderDetailForm.TextBoxTab1Border.Text
            Me.BorderHalfTip = borderDetailForm.TextBoxTab1Tip.Text
            Me.BorderFullVertical = borderDetailForm.TextBoxTab2Vertical.Text
            Me.BorderFullSpace = borderDetailForm.TextBoxTab2Space.Text
            Me.BorderFullBranch = borderDetailForm.TextBoxTab2Branch.Text
            Me.BorderFullBorder = borderDetailForm.TextBoxTab2Border.Text
            Me.BorderFullTip = borderDetailForm.TextBoxTab2Tip.Text
        End If

        ' Disposed explicitly, since closing a modal dialog does not dispose it.
        borderDetailForm.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the slowdown notice the first time dimensions are turned on, then clears the flag so
    ''' later toggles stay silent.
    ''' </summary>
    Private Sub CheckBoxTab1Dimension_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxTab1Dimension.CheckedChanged
        If CheckBoxTab1Dimension.Checked AndAlso Me.isDispDimensionMessage Then
            MessageBox.Show("大きさをチェックすると" + Environment.NewLine + "ファイル数に比例して動作が遅くなります。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.isDispDimensionMessage = False
        End If
    End Sub

    ''' <summary>
    ''' All three hash handlers share isDispHashMessage, so turning on any one hash shows the notice
    ''' once and silences it for the other two.
    ''' </summary>
    Private Sub CheckBoxTab1MD5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab1MD5.CheckedChanged
        If CheckBoxTab1MD5.Checked AndAlso Me.isDispHashMessage Then
            MessageBox.Show("ハッシュ値(MD5/SHA1/SHA256)をチェックすると" + Environment.NewLine + "ファイル数とファイルサイズに比例して動作が遅くなります。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.isDispHashMessage = False
        End If
    End Sub

    Private Sub CheckBoxTab1SHA1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab1SHA1.CheckedChanged
        If CheckBoxTab1SHA1.Checked AndAlso Me.isDispHashMessage Then
            MessageBox.Show("ハッシュ値(MD5/SHA1/SHA256)をチェックすると" + Environment.NewLine + "ファイル数とファイルサイズに比例して動作が遅くなります。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.isDispHashMessage = False
        End If
    End Sub

    Private Sub CheckBoxTab1SHA256_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab1SHA256.CheckedChanged
        If CheckBoxTab1SHA256.Checked AndAlso Me.isDispHashMessage Then
            MessageBox.Show("ハッシュ値(MD5/SHA1/SHA256)をチェックすると" + Environment.NewLine + "ファイル数とファイルサイズに比例して動作が遅くなります。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.isDispHashMessage = False
        End If
    End Sub

    ''' <summary>
    ''' Each key handler fires both when its radio is checked and when it is unchecked. The
    ''' unchecked call of the name or extension handler disables case-insensitive when the user
    ''' moves to a size or date key.
    ''' </summary>
    Private Sub RadioButtonTab2FileName_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab2FileName.CheckedChanged
        If Me.RadioButtonTab2FileName.Checked Then
            Me.RadioButtonTab2AscendingOrder.Text = "昇順"
            Me.RadioButtonTab2DescendingOrder.Text = "降順"
        End If
        If Me.RadioButtonTab2FileName.Checked OrElse Me.RadioButtonTab2Extension.Checked Then
            Me.CheckBoxTab2CaseInsensitive.Enabled = True
        Else
            Me.CheckBoxTab2CaseInsensitive.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Same as the file-name handler, for the extension key.
    ''' </summary>
    Private Sub RadioButtonTab2Extension_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab2Extension.CheckedChanged
        If Me.RadioButtonTab2Extension.Checked Then
            Me.RadioButtonTab2AscendingOrder.Text = "昇順"
            Me.RadioButtonTab2DescendingOrder.Text = "降順"
        End If
        If Me.RadioButtonTab2FileName.Checked OrElse Me.RadioButtonTab2Extension.Checked Then
            Me.CheckBoxTab2CaseInsensitive.Enabled = True
        Else
            Me.CheckBoxTab2CaseInsensitive.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Only relabels the direction buttons. Disabling case-insensitive comes from the name or
    ''' extension handler firing on uncheck.
    ''' </summary>
    Private Sub RadioButtonTab2Size_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab2Size.CheckedChanged
        If Me.RadioButtonTab2Size.Checked Then
            Me.RadioButtonTab2AscendingOrder.Text = "小さい順"
            Me.RadioButtonTab2DescendingOrder.Text = "大きい順"
        End If
    End Sub

    ''' <summary>
    ''' For date keys the direction buttons swap places and their checked states flip. The left-hand
    ''' button stays selected while its meaning changes. The X comparison makes the swap happen only
    ''' once: when Ascending is already on the right, for example after coming from UpdateDate,
    ''' nothing moves.
    ''' </summary>
    Private Sub RadioButtonTab2CreateDate_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab2CreateDate.CheckedChanged
        If Me.RadioButtonTab2CreateDate.Checked Then
            Me.RadioButtonTab2AscendingOrder.Text = "古い順"
            Me.RadioButtonTab2DescendingOrder.Text = "新しい順"
            If Me.RadioButtonTab2AscendingOrder.Location.X < Me.RadioButtonTab2DescendingOrder.Location.X Then
                Dim p2 As Point = Me.RadioButtonTab2AscendingOrder.Location
                Me.RadioButtonTab2AscendingOrder.Location = Me.RadioButtonTab2DescendingOrder.Location
                Me.RadioButtonTab2DescendingOrder.Location = p2
                ' Flipping the checks keeps the selected position on screen. If Ascending was
                ' checked on the left, Descending is now checked in that same left spot.
                If Me.RadioButtonTab2AscendingOrder.Checked Then
                    Me.RadioButtonTab2AscendingOrder.Checked = False
                    Me.RadioButtonTab2DescendingOrder.Checked = True
                Else
                    Me.RadioButtonTab2AscendingOrder.Checked = True
                    Me.RadioButtonTab2DescendingOrder.Checked = False
                End If
            End If
        Else
            ' Leaving CreateDate for a non-date key swaps the buttons back. Leaving it for
            ' UpdateDate skips the swap, because both date keys share the swapped layout.
            If Me.RadioButtonTab2UpdateDate.Checked = False Then
                Dim p2 As Point = Me.RadioButtonTab2AscendingOrder.Location
                Me.RadioButtonTab2AscendingOrder.Location = Me.RadioButtonTab2DescendingOrder.Location
                Me.RadioButtonTab2DescendingOrder.Location = p2
                If Me.RadioButtonTab2AscendingOrder.Checked Then
                    Me.RadioButtonTab2AscendingOrder.Checked = False
                    Me.RadioButtonTab2DescendingOrder.Checked = True
                Else
                    Me.RadioButtonTab2AscendingOrder.Checked = True
                    Me.RadioButtonTab2DescendingOrder.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the CreateDate handler. Either order of the check and uncheck events between the
    ''' two date keys ends with exactly one swap.
    ''' </summary>
    Private Sub RadioButtonTab2UpdateDate_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab2UpdateDate.CheckedChanged
        If Me.RadioButtonTab2UpdateDate.Checked Then
            Me.RadioButtonTab2AscendingOrder.Text = "古い順"
            Me.RadioButtonTab2DescendingOrder.Text = "新しい順"
            If Me.RadioButtonTab2AscendingOrder.Location.X < Me.RadioButtonTab2DescendingOrder.Location.X Then
                Dim p2 As Point = Me.RadioButtonTab2AscendingOrder.Location
                Me.RadioButtonTab2AscendingOrder.Location = Me.RadioButtonTab2DescendingOrder.Location
                Me.RadioButtonTab2DescendingOrder.Location = p2
                If Me.RadioButtonTab2AscendingOrder.Checked Then
                    Me.RadioButtonTab2AscendingOrder.Checked = False
                    Me.RadioButtonTab2DescendingOrder.Checked = True
                Else
                    Me.RadioButtonTab2AscendingOrder.Checked = True
                    Me.RadioButtonTab2DescendingOrder.Checked = False
                End If
            End If
        Else
            ' Swaps back only when moving to a non-date key, as in the CreateDate handler.
            If Me.RadioButtonTab2CreateDate.Checked = False Then
                Dim p2 As Point = Me.RadioButtonTab2AscendingOrder.Location
                Me.RadioButtonTab2AscendingOrder.Location = Me.RadioButtonTab2DescendingOrder.Location
                Me.RadioButtonTab2DescendingOrder.Location = p2
                If Me.RadioButtonTab2AscendingOrder.Checked Then
                    Me.RadioButtonTab2AscendingOrder.Checked = False
                    Me.RadioButtonTab2DescendingOrder.Checked = True
                Else
                    Me.RadioButtonTab2AscendingOrder.Checked = True
                    Me.RadioButtonTab2DescendingOrder.Checked = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only this radio's handler exists. It runs on both check and uncheck, so selecting normal
    ''' size re-enables the column-width box through the Else branch.
    ''' </summary>
    Private Sub RadioButtonTab3DisplayCompactSize_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab3DisplayCompactSize.CheckedChanged
        If Me.RadioButtonTab3DisplayCompactSize.Checked Then
            Me.TextBoxTab3SizeColumns.Enabled = False
            Me.LabelSettingTab3_8.Enabled = False
        Else
            Me.TextBoxTab3SizeColumns.Enabled = True
            Me.LabelSettingTab3_8.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' CSV is only valid with Style1. Switching to another style moves a CSV choice to text output
    ''' before CSV is disabled.
    ''' </summary>
    Private Sub RadioButtonTab3Style1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab3Style1.CheckedChanged
        If Me.RadioButtonTab3Style1.Checked Then
            Me.RadioButtonTab4CsvOutput.Enabled = True
        Else
            If Me.RadioButtonTab4CsvOutput.Checked Then
                Me.RadioButtonTab4TextOutput.Checked = True
                Me.RadioButtonTab4CsvOutput.Checked = False
            End If
            Me.RadioButtonTab4CsvOutput.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Greys the template combo and disables the HTML options whenever HTML output is not selected.
    ''' The colour captured on Shown is restored when it is selected.
    ''' </summary>
    Private Sub RadioButtonTab4HtmlOutput_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonTab4HtmlOutput.CheckedChanged
        If Me.RadioButtonTab4HtmlOutput.Checked Then
            Me.ComboBoxTab4Style.ForeColor = Me.defaultComboBoxTab4Color
        Else
            Me.ComboBoxTab4Style.ForeColor = System.Drawing.Color.DarkGray
        End If
        Me.GroupBoxTab4HtmlOutput.Enabled = Me.RadioButtonTab4HtmlOutput.Checked
    End Sub

    ''' <summary>
    ''' Attached on Shown. Draws each item's text in e.ForeColor, so the DarkGray ForeColor set on
    ''' the combo shows when HTML is off.
    ''' </summary>
    Private Sub ComboBoxTab4Style_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs)
        Dim cmb As System.Windows.Forms.ComboBox = DirectCast(sender, System.Windows.Forms.ComboBox)

        e.DrawBackground()
        Dim msg As String
        ' An index of -1 is the edit portion with no item, so the combo's current text is drawn
        ' instead.
        If e.Index > -1 Then
            msg = cmb.Items(e.Index).ToString()
        Else
            msg = cmb.Text
        End If
        ' The brush is created for each item and disposed right after drawing.
        Dim b As New System.Drawing.SolidBrush(e.ForeColor)
        e.Graphics.DrawString(msg, cmb.Font, b, e.Bounds.X, e.Bounds.Y)
        b.Dispose()
    End Sub

    ''' <summary>
    ''' Absolute URLs stay enabled while either link type is on. They are disabled only when both
    ''' folder and file links are off.
    ''' </summary>
    Private Sub CheckBoxTab4LinkFolder_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab4LinkFolder.CheckedChanged
        If Me.CheckBoxTab4LinkFolder.Checked Then
            Me.CheckBoxTab4LinkAbsoluteURL.Enabled = True
        Else
            If Me.CheckBoxTab4LinkFile.Checked = False Then
                Me.CheckBoxTab4LinkAbsoluteURL.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the folder-link handler, for file links.
    ''' </summary>
    Private Sub CheckBoxTab4LinkFile_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab4LinkFile.CheckedChanged
        If Me.CheckBoxTab4LinkFile.Checked Then
            Me.CheckBoxTab4LinkAbsoluteURL.Enabled = True
        Else
            If Me.CheckBoxTab4LinkFolder.Checked = False Then
                Me.CheckBoxTab4LinkAbsoluteURL.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the depth-limit panel in step with the subfolder option, as Shown does on load.
    ''' </summary>
    Private Sub CheckBoxTab5CheckAllSubFolder_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxTab5CheckAllSubFolder.CheckedChanged
        If Me.CheckBoxTab5CheckAllSubFolder.Checked Then
            Me.PanelTab5_1.Enabled = True
        Else
            Me.PanelTab5_1.Enabled = False
        End If
    End Sub
End Class
