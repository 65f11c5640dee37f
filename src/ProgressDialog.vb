' Shows a progress bar while a DoWork handler supplied by the caller runs on a BackgroundWorker
' over a TargetFileList. The worker starts once the form has been shown. Its reports move the bar
' in two phases. Before a report with percentage 0, each report counts against the list's
' predicted file count. From that report on, each counts against the number of files times the
' number of enabled hash kinds. When the worker ends, the dialog closes with OK, Cancel or Abort,
' and Error holds the worker's exception when the result is Abort.
Imports System.ComponentModel

Public Class ProgressDialog
    Private workerArgument As Object = Nothing
    Private workerError As Exception = Nothing
    Private maxTargets As Long = 0
    Private completedTargets As Long = 0
    Private isGettingHash As Boolean = False

    Public Sub New(ByVal doWork As DoWorkEventHandler, ByVal fileListObj As TargetFileList)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ' A DialogResult on the button (CancelButton sets one too) would close the dialog while the
        ' worker still runs; the dialog closes only when the worker ends.
        ButtonCancel.DialogResult = DialogResult.None
        workerArgument = fileListObj
        ' This is the estimate from the folder walk in TargetFileList. Because it is only an
        ' estimate, the first phase holds the shown percentage below 100.
        maxTargets = fileListObj.getPredictiveFiles
        AddHandler Me.Shown, AddressOf ProgressDialog_Shown
        AddHandler ButtonCancel.Click, AddressOf ButtonCancel_Click
        AddHandler BackgroundWorker.DoWork, doWork
        AddHandler BackgroundWorker.ProgressChanged, AddressOf BackgroundWorker_ProgressChanged
        AddHandler BackgroundWorker.RunWorkerCompleted, AddressOf BackgroundWorker_RunWorkerCompleted
    End Sub

    Public ReadOnly Property [Error]() As Exception
        Get
            Return workerError
        End Get
    End Property

    Private Sub ProgressDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Starting the worker here rather than in the constructor means it runs only once the
        ' dialog is on screen.
        BackgroundWorker.RunWorkerAsync(workerArgument)
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' The button is disabled so the request can't be repeated. The dialog stays open until the
        ' worker actually ends and RunWorkerCompleted closes it.
        ButtonCancel.Enabled = False
        BackgroundWorker.CancelAsync()
    End Sub

    Private Sub BackgroundWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        ' A percentage of 0 marks the start of hashing. Any other report's value is ignored here;
        ' each one counts as one finished target.
        If e.ProgressPercentage = 0 Then
            Text = "ハッシュ値取得中"
            ProgressBar.Value = 0
            completedTargets = 0
            maxTargets = 0
            If My.Settings.ListItemMD5 Then
                maxTargets += (CType(workerArgument, TargetFileList).getNumberOfFile)    'MD5
            End If
            If My.Settings.ListItemSHA1 Then
                maxTargets += (CType(workerArgument, TargetFileList).getNumberOfFile)    'SHA-1
            End If
            If My.Settings.ListItemSHA256 Then
                maxTargets += (CType(workerArgument, TargetFileList).getNumberOfFile)    'SHA-256
            End If
            isGettingHash = True
            LabelDetail.Text = "1% 終了しました。"
        Else
            completedTargets += 1
            ' For example, 1 of 300 targets gives 0.33, which becomes 0 and is raised to 1. Before
            ' hashing starts, anything at or above 100 is held at 99, because maxTargets is only
            ' an estimate.
            Dim percent As Integer = completedTargets / maxTargets * 100
            If percent = 0 Then
                percent = 1
            Else
                If (isGettingHash = False) AndAlso (percent >= 100) Then
                    percent = 99
                End If
            End If
            ' If the bar already shows this value, the label update is skipped. Otherwise the
            ' value is clamped to the bar's range before it is set.
            If ProgressBar.Value = percent Then
                Exit Sub
            ElseIf percent < ProgressBar.Minimum Then
                ProgressBar.Value = ProgressBar.Minimum
            ElseIf ProgressBar.Maximum < percent Then
                ProgressBar.Value = ProgressBar.Maximum
            Else
                ProgressBar.Value = percent
            End If
            LabelDetail.Text = percent.ToString + "% 終了しました。"
        End If
    End Sub

    Private Sub BackgroundWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        ' An error takes precedence over cancellation. Callers read the Error property after they
        ' see Abort.
        If Not (e.Error Is Nothing) Then
            workerError = e.Error
            Me.DialogResult = Windows.Forms.DialogResult.Abort
        Else
            If e.Cancelled Then
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Else
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
        Me.Close()
    End Sub

End Class
