' Drives a Windows Forms tool that lists the files under a folder, either interactively or
' unattended from the command line. On load, commandProc parses the arguments before the window is
' shown: /A runs autoProc to write a list file without user interaction, /C runs fileNameCopy to
' put sorted file names on the clipboard, and anything else leaves the form open. The chosen
' result code becomes the process exit code. In the window, ButtonProc_Click validates the folder
' and filter, scans through a ProgressDialog whose worker runs ProgressDialog_DoWork, then asks
' where to save and calls putFileList on the TargetFileList. Failures go to message boxes, to the
' list file via putErrorResult, or to a daily log via putDebugLog.
Imports System.ComponentModel
Imports System.Text
Imports System.IO
Imports System.Configuration
Public Class FormMain


    Public Const SENDTO_DESCRIPTION_FILELIST As String = "ファイル一覧 (WinTree.NET)"
    Public Const SENDTO_DESCRIPTION_NAMECOPY As String = "ファイル名コピー (WinTree.NET)"


    ''' <summary>
    ''' Command-line switches read by commandProc: /A and /M each consume the following argument as
    ''' their value, /F consumes the next argument as a filter, and /C takes no value.
    ''' </summary>
    Private Const COMMANDLINE_OPTION_AUTOPROC As String = "/A"
    Private Const COMMANDLINE_OPTION_FILEFILTER As String = "/F"
    Private Const COMMANDLINE_OPTION_MAXFILES As String = "/M"
    Private Const COMMANDLINE_OPTION_FILENAME_COPY As String = "/C"
    ''' <summary>
    ''' Result codes returned by commandProc and stored in Environment.ExitCode; RESULT_OPEN_WINDOW
    ''' also tells FormMain_Load to keep the form open and FormMain_FormClosed to save the window
    ''' position.
    ''' </summary>
    Private Const RESULT_COMMAND_OK As Integer = 0
    Private Const RESULT_COMMAND_NG As Integer = 1
    Private Const RESULT_OPEN_WINDOW As Integer = 2

    ''' <summary>
    ''' Index positions in ComboBoxFileFilterDateType; ButtonProc_Click maps them to
    ''' FileFilterDateType, and any other index is treated as NONE.
    ''' </summary>
    Private Const FILE_FILTER_DATE_NONE As Integer = 0
    Private Const FILE_FILTER_DATE_CREATE As Integer = 1
    Private Const FILE_FILTER_DATE_UPDATE As Integer = 2

    ''' <summary>
    ''' Tracks whether the filter panel is currently shown and the buttons shifted to make room for
    ''' it, so the layout shift in FormMain_Load and ButtonSetting_Click is applied once per change
    ''' and never doubled.
    ''' </summary>
    Private enableFileFilter As Boolean


    ''' <summary>
    ''' Runs any pending settings upgrade and the command-line processing first, so an unattended
    ''' run closes the form before any layout or settings are touched.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If My.Settings.UpgradeRequired Then
            Call upgradeSetting()
        End If

        ' The exit code is set before closing so that FormMain_FormClosed can tell an unattended
        ' run (0 or 1) from an interactive one (2).
        Dim resultCommand As Integer = commandProc()
        Environment.ExitCode = resultCommand
        If resultCommand <> RESULT_OPEN_WINDOW Then
            Me.Close()
            Exit Sub
        End If


        Me.Text = My.Application.Info.Title

        ' A negative saved X is treated as "no position saved yet", leaving the designer's start
        ' position in effect.
        If My.Settings.LastLocation Then
            If My.Settings.LastLocationX >= 0 Then
                Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
                Me.DesktopLocation = New System.Drawing.Point(My.Settings.LastLocationX, My.Settings.LastLocationY)
            End If
        End If
        ' Prefers the last folder used, if it still exists; otherwise it takes the first argument
        ' that is an existing directory and not a file.
        If (Not String.IsNullOrEmpty(My.Settings.LastTargetFolder)) AndAlso Directory.Exists(My.Settings.LastTargetFolder) Then
            TextBoxTargetFolder.Text = My.Settings.LastTargetFolder
        Else
            If My.Application.CommandLineArgs.Count > 0 Then
                Dim i As Integer
                For i = 0 To My.Application.CommandLineArgs.Count - 1
                    If Not File.Exists(My.Application.CommandLineArgs(i)) AndAlso Directory.Exists(My.Application.CommandLineArgs(i)) Then
                        TextBoxTargetFolder.Text = My.Application.CommandLineArgs(i)
                        Exit For
                    End If
                Next
                ' When the For loop runs to completion without Exit For, i ends at Count, e.g. 3
                ' arguments give i = 3, which marks "no folder argument found".
                If i >= My.Application.CommandLineArgs.Count Then
                    TextBoxTargetFolder.Text = ""
                End If
            End If
        End If

        enableFileFilter = My.Settings.EnableFileFilter
        ComboBoxFileFilterDateType.SelectedIndex = FILE_FILTER_DATE_NONE
        DateTimePickerStartDate.Value = DateTime.Now
        DateTimePickerEndDate.Value = DateTime.Now

        ' Hides the filter panel and moves the three buttons up by its height, then shrinks the
        ' client area by the same amount; ButtonSetting_Click applies the exact reverse when the
        ' setting is switched back on.
        If Not enableFileFilter Then
            Me.PanelFileFilter.Visible = False
            Me.ButtonSetting.Location = New System.Drawing.Point(Me.ButtonSetting.Location.X, Me.ButtonSetting.Location.Y - Me.PanelFileFilter.Size.Height)
            Me.ButtonProc.Location = New System.Drawing.Point(Me.ButtonProc.Location.X, Me.ButtonProc.Location.Y - Me.PanelFileFilter.Size.Height)
            Me.ButtonEnd.Location = New System.Drawing.Point(Me.ButtonEnd.Location.X, Me.ButtonEnd.Location.Y - Me.PanelFileFilter.Size.Height)

            Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height - PanelFileFilter.Size.Height)
        End If

        Me.ToolTipFolder.InitialDelay = 0
        Me.ToolTipFilter.InitialDelay = 0

        ' HTML output is turned off if the chosen style file is missing from the application's
        ' HTML base folder, so list output falls back to another format.
        If My.Settings.ListOutputHtml AndAlso Not File.Exists(My.Application.Info.DirectoryPath & ListFormat.HTML_BASEFILES_DIR & My.Settings.ListOutputHtmlStyle) Then
            My.Settings.ListOutputHtml = False
        End If
    End Sub

    Private Sub upgradeSetting()
        Dim user_config_file As String = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal).FilePath
        Dim current_folder As String = System.IO.Path.GetDirectoryName(System.IO.Path.GetDirectoryName(user_config_file))


        Dim current_ver As String = My.Application.Info.Version.ToString
        Dim base_folder As String = System.IO.Path.GetDirectoryName(current_folder)

        ' Starts below any real version so the first older version folder found replaces it.
        Dim prev_latest_ver As String = "0.0.0.0"
        Dim prev_folder As String = Nothing

        Dim delete_dir_list As New List(Of String)
        If System.IO.Directory.Exists(base_folder) Then
            Dim app_dir_list() As String = System.IO.Directory.GetDirectories(base_folder)
            For i As Integer = 0 To app_dir_list.Length - 1

                ' Skips the current app folder; only sibling folders are searched for older
                ' versions.
                If app_dir_list(i) = current_folder Then Continue For

                Dim ver_dir_list() As String = System.IO.Directory.GetDirectories(app_dir_list(i))

                Dim j As Integer
                For j = 0 To ver_dir_list.Length - 1
                    ' Version folder names and the current version are compared as text, not as
                    ' numbers.
                    Dim ver_text As String = System.IO.Path.GetFileName(ver_dir_list(j))
                    '現在より新しいバージョンなのか？
                    If ver_text >= current_ver Then Exit For
                    If ver_text > prev_latest_ver AndAlso ver_text < current_ver Then
                        prev_folder = ver_dir_list(j)
                        prev_latest_ver = ver_text
                    End If
                Next
                ' After a For loop completes, j equals the length, e.g. 2 version folders give j =
                ' 2; this means every version folder in that sibling was older, so the sibling is
                ' queued for deletion.
                If j = ver_dir_list.Length Then
                    delete_dir_list.Add(app_dir_list(i))
                End If
            Next
        End If
        ' The newest older version folder is copied under the current app folder, beside the
        ' current version's folder, before Upgrade is called, and the copy itself is queued for
        ' deletion afterward.
        Try
            If prev_folder IsNot Nothing Then
                If Not System.IO.Directory.Exists(current_folder) Then
                    My.Computer.FileSystem.CreateDirectory(current_folder)
                End If

                My.Computer.FileSystem.CopyDirectory(prev_folder, current_folder & Path.DirectorySeparatorChar & prev_latest_ver, True)
                delete_dir_list.Add(current_folder & Path.DirectorySeparatorChar & prev_latest_ver)

                ' After Upgrade, the values under the old HTML setting names are copied into the
                ' renamed ListOutputHtml* settings, and the result is saved.
                My.Settings.Upgrade()

                '旧バージョン用の設定項目を意図的にコピーする
                My.Settings.ListOutputHtml = My.Settings.ListHtmlOutput
                My.Settings.ListOutputHtmlStyle = My.Settings.ListHtmlOutputStyle
                My.Settings.ListOutputHtmlLinkFolder = My.Settings.ListHtmlOutputLinkFolder
                My.Settings.ListOutputHtmlLinkFile = My.Settings.ListHtmlOutputLinkFile
                My.Settings.UpgradeRequired = False
                My.Settings.Save()
            End If
            ' Deletion runs even when no previous version was found, clearing sibling folders that
            ' held only older versions.
            For Each delete_dir As String In delete_dir_list
                My.Computer.FileSystem.DeleteDirectory(delete_dir, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            Next
        Catch ex As Exception
            Call putDebugLog("旧バージョン設定の引継に失敗しました。" & System.Environment.NewLine & ex.ToString)
        Finally
            ' Cleared whether or not the copy succeeded, so a failure is logged and not retried
            ' during this run.
            My.Settings.UpgradeRequired = False
        End Try
    End Sub

    ''' <summary>
    ''' Only saves the position after an interactive session; unattended runs close with exit code 0
    ''' or 1 and leave the saved location untouched.
    ''' </summary>
    Private Sub FormMain_FormClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FormClosed
        If Environment.ExitCode = RESULT_OPEN_WINDOW Then
            If My.Settings.LastLocation Then
                My.Settings.LastLocationX = Me.Location.X
                My.Settings.LastLocationY = Me.Location.Y
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the folder browser at the current text only when it names an existing folder;
    ''' otherwise the dialog keeps its previous start point.
    ''' </summary>
    Private Sub ButtonRefer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefer.Click

        If (Not String.IsNullOrEmpty(TextBoxTargetFolder.Text)) AndAlso (Not File.Exists(TextBoxTargetFolder.Text)) AndAlso Directory.Exists(TextBoxTargetFolder.Text) Then
            FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
            FolderBrowserDialog1.SelectedPath = TextBoxTargetFolder.Text
        End If

        If (Me.FolderBrowserDialog1.ShowDialog() = DialogResult.OK) Then
            TextBoxTargetFolder.Text = Me.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Accepts a drop only when exactly one item is dragged and it is an existing folder; files,
    ''' multiple items and non-file data get no drop effect.
    ''' </summary>
    Private Sub TextBoxTargetFolder_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxTargetFolder.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' ドラッグされたデータがファイルのD&Dだった場合の処理 
            Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

            ' フォルダーが1件の場合は受け入れる
            If files.Length = 1 AndAlso Directory.Exists(files(0)) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        Else

            ' ファイルのD&D以外の場合は受け入れない。 
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Takes the first dropped path without checking it again, relying on DragEnter having allowed
    ''' only a single folder.
    ''' </summary>
    Private Sub TextBoxTargetFolder_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TextBoxTargetFolder.DragDrop
        Dim files() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())

        ' テキストボックスに貼り付ける
        TextBoxTargetFolder.Text = files(0)
    End Sub

    Private Sub TextBoxTargetFolder_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTargetFolder.TextChanged
        ' ツールチップを表示する
        Me.ToolTipFolder.SetToolTip(TextBoxTargetFolder, TextBoxTargetFolder.Text)
    End Sub

    Private Sub TextBoxFileFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFileFilter.TextChanged
        ' ツールチップを表示する
        Me.ToolTipFilter.SetToolTip(TextBoxFileFilter, TextBoxFileFilter.Text)
    End Sub

    ''' <summary>
    ''' Date pickers are enabled only when a date type other than NONE is chosen.
    ''' </summary>
    Private Sub ComboBoxFileFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFileFilterDateType.SelectedIndexChanged
        If ComboBoxFileFilterDateType.SelectedIndex = FILE_FILTER_DATE_NONE Then
            Me.DateTimePickerStartDate.Enabled = False
            Me.DateTimePickerEndDate.Enabled = False
        Else
            Me.DateTimePickerStartDate.Enabled = True
            Me.DateTimePickerEndDate.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Shows the settings dialog modally and, on OK, shows or hides the filter panel when
    ''' EnableFileFilter changed, shifting the buttons and client height by the panel height;
    ''' enableFileFilter prevents a second shift if the setting did not change.
    ''' </summary>
    Private Sub ButtonSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetting.Click
        Dim fs As New FormSetting()
        fs.Text = My.Application.Info.Title & "の設定"
        If fs.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            If My.Settings.EnableFileFilter = True AndAlso enableFileFilter = False Then

                '設定ファイル更新指定がある場合
                enableFileFilter = True
                Me.PanelFileFilter.Visible = True
                Me.ButtonSetting.Location = New System.Drawing.Point(Me.ButtonSetting.Location.X, Me.ButtonSetting.Location.Y + Me.PanelFileFilter.Size.Height)
                Me.ButtonProc.Location = New System.Drawing.Point(Me.ButtonProc.Location.X, Me.ButtonProc.Location.Y + Me.PanelFileFilter.Size.Height)
                Me.ButtonEnd.Location = New System.Drawing.Point(Me.ButtonEnd.Location.X, Me.ButtonEnd.Location.Y + Me.PanelFileFilter.Size.Height)

                Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height + PanelFileFilter.Size.Height)

            ElseIf My.Settings.EnableFileFilter = False AndAlso enableFileFilter = True Then
                enableFileFilter = False
                Me.PanelFileFilter.Visible = False
                Me.ButtonSetting.Location = New System.Drawing.Point(Me.ButtonSetting.Location.X, Me.ButtonSetting.Location.Y - Me.PanelFileFilter.Size.Height)
                Me.ButtonProc.Location = New System.Drawing.Point(Me.ButtonProc.Location.X, Me.ButtonProc.Location.Y - Me.PanelFileFilter.Size.Height)
                Me.ButtonEnd.Location = New System.Drawing.Point(Me.ButtonEnd.Location.X, Me.ButtonEnd.Location.Y - Me.PanelFileFilter.Size.Height)

                Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, Me.ClientSize.Height - PanelFileFilter.Size.Height)
            End If
            Me.Refresh()
        End If
        fs.Dispose()
    End Sub

    ''' <summary>
    ''' Validates the folder and filter, collects the file list on a background worker through
    ''' ProgressDialog, then loops on the save dialog until output succeeds, is cancelled, or fails
    ''' with a non-retryable error.
    ''' </summary>
    Private Sub ButtonProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonProc.Click
        'フォルダーチェック
        Dim targetFolder As String = TextBoxTargetFolder.Text
        If String.IsNullOrEmpty(targetFolder) Then
            TextBoxTargetFolder.Focus()
            MessageBox.Show("調査フォルダを指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If File.Exists(targetFolder) Then
            TextBoxTargetFolder.Focus()
            MessageBox.Show("ファイル名は指定できません。" & System.Environment.NewLine & "フォルダ名を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not Directory.Exists(targetFolder) Then
            TextBoxTargetFolder.Focus()
            MessageBox.Show("指定された調査フォルダが見つかりません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Normalizes the folder: "C:" becomes "C:\", "D:\data\" becomes "D:\data", and a drive
        ' root such as "C:\" is left as is. A trailing separator is dropped only when the path has
        ' a parent.
        If Not targetFolder.EndsWith(":\") Then 'Path.GetDirectoryName()対策
            If targetFolder.EndsWith(":") Then
                targetFolder &= "\"
            ElseIf targetFolder.EndsWith(Path.DirectorySeparatorChar) AndAlso Path.GetDirectoryName(targetFolder) IsNot Nothing Then
                targetFolder = targetFolder.Remove(targetFolder.Length - 1)
            End If
        End If

        If My.Settings.EnableFileFilter Then
            If (Not String.IsNullOrEmpty(TextBoxFileFilter.Text)) AndAlso (Not isValidFileFilters(TextBoxFileFilter.Text)) Then
                TextBoxFileFilter.Focus()
                MessageBox.Show("「ファイルフィルタ」に有効なファイル名パターンを指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            ' TimeSpan.Days truncates toward zero, so an end earlier on the same day still passes
            ' (for example -6 hours gives 0 days), while an end one full day before the start
            ' gives -1 and is rejected.
            If (Not ComboBoxFileFilterDateType.SelectedIndex = FILE_FILTER_DATE_NONE) AndAlso ((DateTimePickerEndDate.Value - DateTimePickerStartDate.Value).Days >= 0) Then
                'OK
            ElseIf (Not ComboBoxFileFilterDateType.SelectedIndex = FILE_FILTER_DATE_NONE) Then
                DateTimePickerStartDate.Focus()
                MessageBox.Show("「ファイルフィルタ」に有効な期間を指定してください。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

        End If

        ' The timestamp is taken before scanning and passed to putFileList, so the list records
        ' when the run began, not when it was saved.
        Dim currentDate As String = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim targetFiles As TargetFileList = Nothing

        Dim dr As DialogResult
        Dim psDiag1 As ProgressDialog = Nothing
        Try
            Dim targetFilter As FileFilter
            If My.Settings.EnableFileFilter Then
                Dim dateType As FileFilterDateType
                Select Case Me.ComboBoxFileFilterDateType.SelectedIndex
                    Case FILE_FILTER_DATE_CREATE
                        dateType = FileFilterDateType.CREATE
                    Case FILE_FILTER_DATE_UPDATE
                        dateType = FileFilterDateType.UPDATE
                    Case Else
                        dateType = FileFilterDateType.NONE
                End Select

                targetFilter = New FileFilter(Me.TextBoxFileFilter.Text, dateType, _
                                            Me.DateTimePickerStartDate.Value, _
                                            Me.DateTimePickerEndDate.Value)
            Else
                ' With filtering off, a filter with no pattern and date type NONE is still passed,
                ' so TargetFileList always receives a FileFilter object.
                targetFilter = New FileFilter(Nothing, FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)
            End If

            targetFiles = New TargetFileList(targetFolder, targetFilter)

            psDiag1 = New ProgressDialog(New DoWorkEventHandler(AddressOf ProgressDialog_DoWork), targetFiles)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

            ' OK means the list is ready, Cancel means the user stopped it, and Abort means the
            ' worker failed; that error is rethrown so the Catch blocks below report it.
            dr = psDiag1.ShowDialog(Me)

            ' The list is disposed on every result but OK; on OK it is still needed for saving and
            ' is disposed in the Finally further down.
            If dr <> DialogResult.OK Then
                targetFiles.Dispose()
            End If

            If dr = DialogResult.Cancel Then
                MessageBox.Show("ファイル一覧の取得を中止しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            ElseIf dr = DialogResult.Abort Then
                Throw psDiag1.Error
            End If
        Catch ex As System.Security.SecurityException
            MessageBox.Show("指定された調査フォルダへのアクセスが拒否されました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As System.UnauthorizedAccessException
            MessageBox.Show("指定された調査フォルダへのアクセスが拒否されました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As System.OutOfMemoryException
            MessageBox.Show("指定された調査フォルダ内のファイル数が多すぎるため、" & System.Environment.NewLine & _
                            "ファイル一覧を作成できません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Catch ex As Exception
            MessageBox.Show("ファイル一覧の取得に失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call putDebugLog("ファイル一覧の取得に失敗しました。" & System.Environment.NewLine & ex.ToString)
            Exit Sub
        Finally
            If psDiag1 IsNot Nothing Then
                psDiag1.Dispose()
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try


        ' Stores the text as typed, not the normalized path, so the next launch shows what the
        ' user entered.
        My.Settings.LastTargetFolder = TextBoxTargetFolder.Text


        Dim dr2 As DialogResult
        Dim outputListFile As String
        Try
            Do

                Dim targetParentFolder As String = System.IO.Path.GetDirectoryName(targetFolder)
                Dim initialFileName As String
                ' A drive root has no parent, so the save dialog starts in the root itself and the
                ' default name is built from the drive letter.
                If String.IsNullOrEmpty(targetParentFolder) Then
                    targetParentFolder = targetFolder
                    initialFileName = targetFolder.Substring(0, 1) & "ドライブのファイル一覧"
                Else
                    initialFileName = targetFiles.getTargetFolderName() & "のファイル一覧"
                End If

                SaveFileDialog1.InitialDirectory = targetParentFolder
                ' Output format precedence is CSV, then HTML, then plain text; autoProc uses the
                ' same order for the file extension.
                If My.Settings.ListOutputCsv Then
                    SaveFileDialog1.DefaultExt = "csv"
                    SaveFileDialog1.Filter = "CSVファイル(*.csv)|*.csv"
                    initialFileName &= ".csv"
                ElseIf My.Settings.ListOutputHtml Then
                    SaveFileDialog1.DefaultExt = "html"
                    SaveFileDialog1.Filter = "HTMLファイル(*.html;*.htm)|*.html;*.htm"
                    initialFileName &= ".html"
                Else
                    SaveFileDialog1.DefaultExt = "txt"
                    SaveFileDialog1.Filter = "テキストファイル(*.txt)|*.txt"
                    initialFileName &= ".txt"
                End If
                SaveFileDialog1.FileName = initialFileName
                SaveFileDialog1.CheckPathExists = True
                SaveFileDialog1.RestoreDirectory = True
                If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                    outputListFile = SaveFileDialog1.FileName
                Else
                    ' Leaving the Sub here still runs the Finally, which disposes the file list.
                    Exit Sub
                End If


                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                Try
                    targetFiles.putFileList(currentDate, outputListFile)
                    If My.Settings.OpenResult Then
                        System.Diagnostics.Process.Start(outputListFile)
                    Else
                        System.Media.SystemSounds.Asterisk.Play()
                    End If
                    dr2 = DialogResult.OK
                Catch ex As System.Security.SecurityException
                    dr2 = MessageBox.Show("出力先フォルダへのアクセスが拒否されました。" & System.Environment.NewLine & "再試行しますか？", My.Application.Info.Title, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                Catch ex As System.UnauthorizedAccessException
                    dr2 = MessageBox.Show("出力先フォルダへのアクセスが拒否されました。" & System.Environment.NewLine & "再試行しますか？", My.Application.Info.Title, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                Catch ex As System.IO.IOException
                    dr2 = MessageBox.Show("ファイル一覧の出力に失敗しました。" & System.Environment.NewLine & "再試行しますか？", My.Application.Info.Title, MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2)
                Catch ex As Exception
                    MessageBox.Show("ファイル一覧の出力に失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Call putDebugLog("ファイル一覧の出力に失敗しました。" & System.Environment.NewLine & ex.ToString)
                    dr2 = DialogResult.Cancel
                End Try
            Loop While (dr2 = DialogResult.Retry)
        Finally
            targetFiles.Dispose()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub ButtonEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEnd.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Runs on the ProgressDialog's background worker with the TargetFileList as its argument;
    ''' setting e.Cancel after a cancel request lets the dialog return Cancel.
    ''' </summary>
    Private Sub ProgressDialog_DoWork(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)
        Dim targetFiles As TargetFileList = CType(e.Argument, TargetFileList)

        targetFiles.getFileListInfo(worker)

        If worker.CancellationPending Then
            e.Cancel = True
            Exit Sub
        End If

        ' Hashes are computed only for list style 1, only if the list has at least one file and at
        ' least one hash column is enabled.
        If My.Settings.ListFormatStyle1 AndAlso targetFiles.getNumberOfFile > 0 Then
            If My.Settings.ListItemMD5 OrElse My.Settings.ListItemSHA1 OrElse My.Settings.ListItemSHA256 Then
                ' Reports 0 before the hashing pass, separating it from the listing pass in the
                ' reported progress.
                worker.ReportProgress(0)
                targetFiles.getHash(worker)
                If worker.CancellationPending Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checks a "|"-separated list of file name patterns. Each entry is trimmed and blank entries
    ''' are skipped, so "*.txt| |data??.csv" passes and an empty string returns True.
    ''' </summary>
    Private Function isValidFileFilters(ByVal fileFilters As String) As Boolean
        Dim fileNames() As String = fileFilters.Split(New Char() {"|"})
        Dim invalidChars() As Char = System.IO.Path.GetInvalidFileNameChars()
        Dim invalidCharPos As Integer
        For Each fileName As String In fileNames
            fileName = fileName.Trim
            If fileName.Length = 0 Then Continue For

            '相対パスはエラーとする
            If fileName.EndsWith("..") OrElse _
                fileName.IndexOf(".." & System.IO.Path.DirectorySeparatorChar) >= 0 OrElse _
                fileName.IndexOf(".." & System.IO.Path.AltDirectorySeparatorChar) >= 0 Then Return False

            '不正な文字が含まれているか？
            invalidCharPos = fileName.IndexOfAny(invalidChars)
            ' Only the first invalid file-name character found is examined; if it is the wildcard
            ' "*" or "?", the entry is accepted.
            If invalidCharPos >= 0 Then
                If fileName.Substring(invalidCharPos, 1) = "*" OrElse fileName.Substring(invalidCharPos, 1) = "?" Then
                    '問題なし
                Else
                    Return False
                End If
            End If
        Next

        Return True
    End Function

    ''' <summary>
    ''' Parses the arguments in order; options must come before plain paths. For example "/A D:\out
    ''' /M 5 C:\data" writes a list of C:\data into D:\out and keeps 5 files there. Syntax errors
    ''' return RESULT_OPEN_WINDOW, so the form opens as normal.
    ''' </summary>
    Private Function commandProc() As Integer
        Dim bAuto As Boolean = False
        Dim bAutoFilter As Boolean = False
        Dim bAutoMaxFiles As Boolean = False
        Dim bFileNameCopy As Boolean = False

        Dim isOptionError As Boolean = False
        Dim isOptionConflict As Boolean = False

        Dim isAutoOutputFolder As Boolean = False

        Dim isAutoFileFilter As Boolean = False
        Dim isAutoMaxFiles As Boolean = False
        Dim isOnlyFiles As Boolean = False

        Dim AutoOutputFolder As String = Nothing
        Dim AutoFileFilter As String = Nothing
        Dim AutoMaxFiles As Integer = 0


        Dim targetFolderList As New List(Of String)
        Dim targetList() As String = Nothing

        For i As Integer = 0 To My.Application.CommandLineArgs.Count - 1

            If My.Application.CommandLineArgs(i).StartsWith("/") Then
                ' An option after a plain path, or while the previous option still awaits its
                ' value, is an error.
                If isOnlyFiles OrElse isAutoOutputFolder OrElse isAutoFileFilter OrElse isAutoMaxFiles Then
                    isOptionError = True
                    Exit For
                End If
                If My.Application.CommandLineArgs(i) = COMMANDLINE_OPTION_AUTOPROC Then
                    If bAuto OrElse bFileNameCopy Then
                        '自動出力系オプションの重複指定と
                        '自動出力系・クリップボード系の重複指定はエラーとする
                        isOptionError = True
                        Exit For
                    Else
                        bAuto = True
                        isAutoOutputFolder = True
                        Continue For
                    End If
                End If
                If My.Application.CommandLineArgs(i) = COMMANDLINE_OPTION_FILEFILTER Then
                    If bAutoFilter OrElse bFileNameCopy Then
                        '/Fフィルタオプションの重複指定はエラーとする
                        isOptionError = True
                        Exit For
                    Else
                        bAutoFilter = True
                        isAutoFileFilter = True
                        Continue For
                    End If
                End If
                If My.Application.CommandLineArgs(i) = COMMANDLINE_OPTION_MAXFILES Then
                    If bAutoMaxFiles OrElse bFileNameCopy Then
                        isOptionError = True
                        Exit For
                    Else
                        bAutoMaxFiles = True
                        isAutoMaxFiles = True
                        Continue For
                    End If
                End If
                If My.Application.CommandLineArgs(i) = COMMANDLINE_OPTION_FILENAME_COPY Then
                    ' Repeating /C is allowed, but /C after /A, /F or /M is an error; those
                    ' options likewise fail when /C came first.
                    If (Not bFileNameCopy) AndAlso (bAuto OrElse bAutoFilter OrElse bAutoMaxFiles) Then
                        '自動出力系・クリップボード系の重複指定はエラーとする
                        isOptionError = True
                        Exit For
                    Else
                        bFileNameCopy = True
                        Continue For
                    End If
                End If

                ' Any other argument starting with "/" is an unknown option and is an error.
                isOptionError = True
                Exit For
            Else
                ' A plain argument fills the value of the option that is waiting for one;
                ' otherwise it is a target path, and from then on no further option is allowed.
                If isAutoOutputFolder Then
                    AutoOutputFolder = My.Application.CommandLineArgs(i)
                    ' The trailing separator lets autoProc append the file name directly.
                    If Not AutoOutputFolder.EndsWith(Path.DirectorySeparatorChar) Then
                        AutoOutputFolder &= Path.DirectorySeparatorChar
                    End If
                    isAutoOutputFolder = False
                ElseIf isAutoFileFilter Then
                    AutoFileFilter = My.Application.CommandLineArgs(i)
                    isAutoFileFilter = False
                ElseIf isAutoMaxFiles Then
                    If Not Int32.TryParse(My.Application.CommandLineArgs(i), AutoMaxFiles) Then
                        isOptionError = True
                        Exit For
                    End If
                    ' /M accepts only whole numbers of 1 or more; "0", "-3" or "abc" are errors.
                    If AutoMaxFiles < 1 Then
                        isOptionError = True
                        Exit For
                    End If
                    isAutoMaxFiles = False
                Else
                    isOnlyFiles = True
                    targetFolderList.Add(My.Application.CommandLineArgs(i))
                End If
            End If
        Next

        ' /F or /M without /A is a conflict and opens the window.
        If (Not bAuto) AndAlso (Not bFileNameCopy) AndAlso (bAutoFilter OrElse bAutoMaxFiles) Then isOptionConflict = True
        ' A value still pending at the end, such as a trailing "/F", is an error.
        If isAutoOutputFolder OrElse isAutoFileFilter OrElse isAutoMaxFiles Then isOptionError = True

        '自動出力系オプションに必要な１つのフォルダ名が指定されていない場合はエラーとする
        If bAuto AndAlso (targetFolderList.Count = 0 OrElse targetFolderList.Count > 1) Then
            isOptionError = True
            '自動出力系とクリップボード系オプションに必要な１つのフォルダ名が指定されていない場合はエラーとする
        ElseIf bFileNameCopy AndAlso targetFolderList.Count = 0 Then
            isOptionError = True
        End If

        If isOptionError OrElse isOptionConflict Then
            Call putDebugLog("AUTO: コマンドオプションの指定に誤りがあります。" & Environment.NewLine & Environment.CommandLine)
            Return RESULT_OPEN_WINDOW
        End If

        Dim targetFolder As String
        ' An output folder that does not exist returns RESULT_COMMAND_NG without opening the
        ' window, unlike the syntax errors above.
        If bAuto AndAlso Not Directory.Exists(AutoOutputFolder) Then
            Call putDebugLog("AUTO: 指定された出力フォルダが見つかりません。" & Environment.NewLine & Environment.CommandLine)
            Return RESULT_COMMAND_NG
        ElseIf Not bAuto AndAlso Not bFileNameCopy Then
            Return RESULT_OPEN_WINDOW
        Else
            targetList = targetFolderList.ToArray()
        End If
        Dim resultCommand As Integer
        If bAuto Then
            targetFolder = targetList(0)
            If Not targetFolder.EndsWith(":\") Then 'Path.GetDirectoryName()対策
                ' A quoted root such as "C:\" can arrive as C:" because the backslash escapes the
                ' closing quote; the stray quote is removed and the backslash restored, giving
                ' "C:\".
                If targetFolder.EndsWith(":""") Then 'クォーテション対策
                    targetFolder = targetFolder.Remove(targetFolder.Length - 1)
                End If
                If targetFolder.EndsWith(":") Then
                    targetFolder &= "\"
                ElseIf targetFolder.EndsWith(Path.DirectorySeparatorChar) AndAlso Path.GetDirectoryName(targetFolder) IsNot Nothing Then
                    targetFolder = targetFolder.Remove(targetFolder.Length - 1)
                End If

            End If

            resultCommand = autoProc(targetFolder, AutoOutputFolder, AutoFileFilter, AutoMaxFiles)
        ElseIf bFileNameCopy Then
            resultCommand = fileNameCopy(targetList)
        Else
            resultCommand = RESULT_COMMAND_NG
        End If
        Return resultCommand
    End Function

    ''' <summary>
    ''' Runs the listing without the window and writes it to outputFolder under a name made from the
    ''' start time, stripped to a yyyyMMdd_HHmmss pattern with the format's extension. Errors are
    ''' written into that same file so the result can be inspected. The newest maxOutputFiles files
    ''' are then kept.
    ''' </summary>
    Private Function autoProc(ByVal targetFolder As String, ByVal outputFolder As String, ByVal fileFilterList As String, ByVal maxOutputFiles As Integer) As Integer
        Dim currentDate As String = System.DateTime.Now.ToString("yyyy/MM/dd HH:mm:ss")
        Dim targetFiles As TargetFileList = Nothing

        Dim outputListFile As String = currentDate.Replace("/", "")
        outputListFile = outputListFile.Replace(":", "")
        outputListFile = outputListFile.Replace(" ", "_")
        outputListFile = outputFolder & outputListFile
        If My.Settings.ListOutputCsv Then
            outputListFile &= ".csv"
        ElseIf My.Settings.ListOutputHtml Then
            outputListFile &= ".html"
        Else
            outputListFile &= ".txt"
        End If

        ' Validation failures are reported inside the output file itself, since no window is shown
        ' in this mode.
        If File.Exists(targetFolder) OrElse Not Directory.Exists(targetFolder) Then
            Call putErrorResult(outputListFile, "調査フォルダが見つかりません。")
            Return RESULT_COMMAND_NG
        End If
        If fileFilterList IsNot Nothing AndAlso Not isValidFileFilters(fileFilterList) Then
            Call putErrorResult(outputListFile, "/Fオプションに無効なファイル名パターンが指定されています。")
            Return RESULT_COMMAND_NG
        End If

        Dim targetFilter As FileFilter
        Try
            ' The /F value may be Nothing when the option was not given; date filtering is never
            ' used in this mode.
            targetFilter = New FileFilter(fileFilterList, FileFilterDateType.NONE, DateTime.MinValue, DateTime.MinValue)
            targetFiles = New TargetFileList(targetFolder, targetFilter)
            ' Nothing is passed as the worker, since no progress dialog exists here.
            targetFiles.getFileListInfo(Nothing)
            If My.Settings.ListFormatStyle1 AndAlso targetFiles.getNumberOfFile > 0 Then
                If My.Settings.ListItemMD5 OrElse My.Settings.ListItemSHA1 OrElse My.Settings.ListItemSHA256 Then
                    targetFiles.getHash(Nothing)
                End If
            End If
        Catch ex As System.Security.SecurityException
            Call putErrorResult(outputListFile, "調査フォルダへのアクセスが拒否されました。")
            Return RESULT_COMMAND_NG
        Catch ex As System.UnauthorizedAccessException
            Call putErrorResult(outputListFile, "調査フォルダへのアクセスが拒否されました。")
            Return RESULT_COMMAND_NG
        Catch ex As System.OutOfMemoryException
            Call putErrorResult(outputListFile, "調査フォルダ内のファイル数が多すぎるため、ファイル一覧を作成できません。")
            Return RESULT_COMMAND_NG
        Catch ex As Exception
            Call putErrorResult(outputListFile, "ファイル一覧の取得に失敗しました。")
            Call putDebugLog("AUTO: ファイル一覧の取得に失敗しました。" & Environment.NewLine & "      " & targetFolder & Environment.NewLine & ex.ToString)
            Return RESULT_COMMAND_NG
        End Try


        Try
            targetFiles.putFileList(currentDate, outputListFile)
        Catch ex As System.Security.SecurityException
            Call putDebugLog("AUTO: 出力先フォルダへのアクセスが拒否されました。" & Environment.NewLine & Environment.CommandLine)
            Return RESULT_COMMAND_NG
        Catch ex As System.UnauthorizedAccessException
            Call putDebugLog("AUTO: 出力先フォルダへのアクセスが拒否されました。" & Environment.NewLine & Environment.CommandLine)
            Return RESULT_COMMAND_NG
        Catch ex As Exception
            Call putErrorResult(outputListFile, "ファイル一覧の出力に失敗しました。")
            Call putDebugLog("AUTO: ファイル一覧の出力に失敗しました。" & Environment.NewLine & ex.ToString)
            Return RESULT_COMMAND_NG
        Finally
            targetFiles.Dispose()
        End Try


        ' Counts every file in the output folder, sorts by name, and deletes from the front;
        ' timestamp names sort oldest first. For example 7 files with a limit of 5 delete the
        ' first 2. Errors while trimming are ignored and do not change the result.
        If maxOutputFiles > 0 Then
            Try
                Dim files() As String = Directory.GetFiles(outputFolder)
                If files.Length > maxOutputFiles Then
                    Array.Sort(Of String)(files)
                    For i As Integer = 0 To files.Length - maxOutputFiles - 1
                        My.Computer.FileSystem.DeleteFile(files(i))
                    Next
                End If
            Catch ex As Exception
            End Try
        End If

        Return RESULT_COMMAND_OK
    End Function

    ''' <summary>
    ''' Collects file names from each given path: a file adds its own name unless it is hidden and
    ''' IncludeHidden is off, and a folder adds the names from TargetFolderInfo. Names are sorted,
    ''' each followed by a newline, and placed on the clipboard.
    ''' </summary>
    Private Function fileNameCopy(ByVal targetList() As String) As Integer
        Dim clipText As String = ""
        Dim fileList As New List(Of String)
        Dim fileArray() As String
        Dim targetFileInfo As IO.FileInfo
        Dim targetAttributes As IO.FileAttributes
        Dim folderInfo As TargetFolderInfo = Nothing
        Dim isSecurityError As Boolean = False

        For Each targetPath As String In targetList
            Try
                If File.Exists(targetPath) Then
                    targetFileInfo = My.Computer.FileSystem.GetFileInfo(targetPath)
                    targetAttributes = targetFileInfo.Attributes
                    If (targetAttributes And IO.FileAttributes.Hidden) > 0 AndAlso Not My.Settings.IncludeHidden Then
                        Continue For
                    End If
                    fileList.Add(System.IO.Path.GetFileName(targetPath))
                Else
                    If Directory.Exists(targetPath) Then
                        folderInfo = New TargetFolderInfo(targetPath)
                        Dim filenames() As String = folderInfo.getFileNameList()
                        For Each filename As String In filenames
                            fileList.Add(filename)
                        Next
                        folderInfo.Dispose()
                    End If

                End If
            Catch ex As System.Security.SecurityException
                isSecurityError = True
            Catch ex As System.UnauthorizedAccessException
                isSecurityError = True
            Catch ex As System.OutOfMemoryException

                MessageBox.Show("フォルダ内のファイル数が多すぎるため、" & System.Environment.NewLine & _
                                "ファイル一覧を作成できません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return RESULT_COMMAND_NG
            Catch ex As Exception
                MessageBox.Show("ファイル名コピーに失敗しました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call putDebugLog("CLIP: ファイル名コピーに失敗しました。" & System.Environment.NewLine & ex.ToString)
                Return RESULT_COMMAND_NG
            End Try
        Next
        ' With no names collected, an earlier access error gives RESULT_COMMAND_NG; otherwise the
        ' clipboard is cleared and the run counts as successful.
        If fileList.Count = 0 Then
            If isSecurityError Then
                MessageBox.Show("フォルダへのアクセスが拒否されました。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return RESULT_COMMAND_NG
            Else
                MessageBox.Show("フォルダ内にファイルがありません。", My.Application.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Clipboard.Clear()
                Return RESULT_COMMAND_OK
            End If

        End If
        fileArray = fileList.ToArray()
        If fileArray.Length > 1 Then
            Array.Sort(Of String)(fileArray)
        End If
        For Each filename As String In fileArray
            clipText &= filename & System.Environment.NewLine
        Next

        Clipboard.SetText(clipText)
        Return RESULT_COMMAND_OK
    End Function


    ''' <summary>
    ''' Overwrites outputFile with the command line and the error text in Shift-JIS. Access errors
    ''' go to the debug log; any other failure deletes the partly written file, but only if the
    ''' writer had been opened.
    ''' </summary>
    Private Sub putErrorResult(ByVal outputFile As String, ByVal errorInfo As String)
        Dim sjisEncoding As Encoding = Encoding.GetEncoding("Shift-JIS")
        Dim sw As System.IO.StreamWriter = Nothing
        Dim deleteFile As Boolean = False

        Try
            sw = New System.IO.StreamWriter(outputFile, False, sjisEncoding)

            sw.WriteLine(Environment.CommandLine)
            sw.WriteLine(errorInfo)

        Catch ex As System.Security.SecurityException
            Call putDebugLog("出力先フォルダへのアクセスが拒否されました。" & Environment.NewLine & _
                             Environment.CommandLine & Environment.NewLine & errorInfo)
        Catch ex As System.UnauthorizedAccessException
            Call putDebugLog("出力先フォルダへのアクセスが拒否されました。" & Environment.NewLine & _
                             Environment.CommandLine & Environment.NewLine & errorInfo)
        Catch ex As Exception
            deleteFile = True
        Finally
            If sw IsNot Nothing Then
                sw.Close()
                If deleteFile Then System.IO.File.Delete(outputFile)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Appends to a per-day log named yyyyMMdd.error.log under the temp folder's application
    ''' subfolder. If the folder cannot be created, the message is dropped.
    ''' </summary>
    Private Sub putDebugLog(ByVal errorInfo As String)
        Dim sjisEncoding As Encoding = Encoding.GetEncoding("Shift-JIS")
        Dim logFolder As String = System.IO.Path.GetTempPath()
        If Not logFolder.EndsWith(Path.DirectorySeparatorChar) Then logFolder &= Path.DirectorySeparatorChar
        logFolder &= My.Application.Info.Title
        If Not Directory.Exists(logFolder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(logFolder)
            Catch ex As Exception
                Return
            End Try
        End If

        Dim logFile As String = logFolder & Path.DirectorySeparatorChar & System.DateTime.Now.ToString("yyyyMMdd") & ".error.log"
        Dim sw As System.IO.StreamWriter = Nothing
        Dim deleteFile As Boolean = False

        Try
            sw = New System.IO.StreamWriter(logFile, True, sjisEncoding)

            sw.WriteLine(System.DateTime.Now.ToString("[yyyy/MM/dd HH:mm:ss]----------"))
            sw.WriteLine(errorInfo)

        Catch ex As Exception
            deleteFile = True
        Finally
            If sw IsNot Nothing Then
                sw.Close()
                If deleteFile Then System.IO.File.Delete(logFile)
            End If
        End Try

        ' Keeps the 30 newest files by name, which is date order for these names; for example 32
        ' files delete the first 2. Errors here are ignored.
        Try
            Dim files() As String = Directory.GetFiles(logFolder)
            If files.Length > 30 Then
                Array.Sort(Of String)(files)
                For i As Integer = 0 To files.Length - 30 - 1
                    My.Computer.FileSystem.DeleteFile(files(i))
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub
End Class
