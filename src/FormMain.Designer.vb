<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.LabelTargetFolder = New System.Windows.Forms.Label()
        Me.TextBoxTargetFolder = New System.Windows.Forms.TextBox()
        Me.ButtonRefer = New System.Windows.Forms.Button()
        Me.ButtonSetting = New System.Windows.Forms.Button()
        Me.ButtonProc = New System.Windows.Forms.Button()
        Me.ButtonEnd = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.LabelFileFilter = New System.Windows.Forms.Label()
        Me.TextBoxFileFilter = New System.Windows.Forms.TextBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTipFolder = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipFilter = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelFileFilter = New System.Windows.Forms.Panel()
        Me.DateTimePickerEndDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelFileFilter3 = New System.Windows.Forms.Label()
        Me.LabelFileFilter2 = New System.Windows.Forms.Label()
        Me.DateTimePickerStartDate = New System.Windows.Forms.DateTimePicker()
        Me.LabelFileFilterDate1 = New System.Windows.Forms.Label()
        Me.ComboBoxFileFilterDateType = New System.Windows.Forms.ComboBox()
        Me.PanelFileFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelTargetFolder
        '
        Me.LabelTargetFolder.AutoSize = True
        Me.LabelTargetFolder.Location = New System.Drawing.Point(29, 15)
        Me.LabelTargetFolder.Name = "LabelTargetFolder"
        Me.LabelTargetFolder.Size = New System.Drawing.Size(92, 18)
        Me.LabelTargetFolder.TabIndex = 0
        Me.LabelTargetFolder.Text = "調査フォルダ："
        '
        'TextBoxTargetFolder
        '
        Me.TextBoxTargetFolder.AllowDrop = True
        Me.TextBoxTargetFolder.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTargetFolder.Location = New System.Drawing.Point(127, 12)
        Me.TextBoxTargetFolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTargetFolder.Name = "TextBoxTargetFolder"
        Me.TextBoxTargetFolder.Size = New System.Drawing.Size(189, 25)
        Me.TextBoxTargetFolder.TabIndex = 1
        '
        'ButtonRefer
        '
        Me.ButtonRefer.Location = New System.Drawing.Point(322, 12)
        Me.ButtonRefer.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonRefer.Name = "ButtonRefer"
        Me.ButtonRefer.Size = New System.Drawing.Size(28, 25)
        Me.ButtonRefer.TabIndex = 2
        Me.ButtonRefer.Text = "..."
        Me.ButtonRefer.UseVisualStyleBackColor = True
        '
        'ButtonSetting
        '
        Me.ButtonSetting.Location = New System.Drawing.Point(8, 142)
        Me.ButtonSetting.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonSetting.Name = "ButtonSetting"
        Me.ButtonSetting.Size = New System.Drawing.Size(87, 25)
        Me.ButtonSetting.TabIndex = 4
        Me.ButtonSetting.Text = "設定"
        Me.ButtonSetting.UseVisualStyleBackColor = True
        '
        'ButtonProc
        '
        Me.ButtonProc.Location = New System.Drawing.Point(137, 142)
        Me.ButtonProc.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonProc.Name = "ButtonProc"
        Me.ButtonProc.Size = New System.Drawing.Size(87, 25)
        Me.ButtonProc.TabIndex = 5
        Me.ButtonProc.Text = "実行"
        Me.ButtonProc.UseVisualStyleBackColor = True
        '
        'ButtonEnd
        '
        Me.ButtonEnd.Location = New System.Drawing.Point(263, 142)
        Me.ButtonEnd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonEnd.Name = "ButtonEnd"
        Me.ButtonEnd.Size = New System.Drawing.Size(87, 25)
        Me.ButtonEnd.TabIndex = 6
        Me.ButtonEnd.Text = "終了"
        Me.ButtonEnd.UseVisualStyleBackColor = True
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'LabelFileFilter
        '
        Me.LabelFileFilter.AutoSize = True
        Me.LabelFileFilter.Location = New System.Drawing.Point(5, 9)
        Me.LabelFileFilter.Name = "LabelFileFilter"
        Me.LabelFileFilter.Size = New System.Drawing.Size(116, 18)
        Me.LabelFileFilter.TabIndex = 3
        Me.LabelFileFilter.Text = "ファイルフィルタ："
        '
        'TextBoxFileFilter
        '
        Me.TextBoxFileFilter.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxFileFilter.Location = New System.Drawing.Point(127, 9)
        Me.TextBoxFileFilter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxFileFilter.Name = "TextBoxFileFilter"
        Me.TextBoxFileFilter.Size = New System.Drawing.Size(189, 19)
        Me.TextBoxFileFilter.TabIndex = 3
        '
        'PanelFileFilter
        '
        Me.PanelFileFilter.Controls.Add(Me.DateTimePickerEndDate)
        Me.PanelFileFilter.Controls.Add(Me.LabelFileFilter3)
        Me.PanelFileFilter.Controls.Add(Me.LabelFileFilter2)
        Me.PanelFileFilter.Controls.Add(Me.DateTimePickerStartDate)
        Me.PanelFileFilter.Controls.Add(Me.LabelFileFilterDate1)
        Me.PanelFileFilter.Controls.Add(Me.ComboBoxFileFilterDateType)
        Me.PanelFileFilter.Controls.Add(Me.LabelFileFilter)
        Me.PanelFileFilter.Controls.Add(Me.TextBoxFileFilter)
        Me.PanelFileFilter.Location = New System.Drawing.Point(0, 36)
        Me.PanelFileFilter.Name = "PanelFileFilter"
        Me.PanelFileFilter.Size = New System.Drawing.Size(350, 97)
        Me.PanelFileFilter.TabIndex = 3
        '
        'DateTimePickerEndDate
        '
        Me.DateTimePickerEndDate.Enabled = False
        Me.DateTimePickerEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerEndDate.Location = New System.Drawing.Point(206, 71)
        Me.DateTimePickerEndDate.Name = "DateTimePickerEndDate"
        Me.DateTimePickerEndDate.Size = New System.Drawing.Size(105, 25)
        Me.DateTimePickerEndDate.TabIndex = 6
        '
        'LabelFileFilter3
        '
        Me.LabelFileFilter3.AutoSize = True
        Me.LabelFileFilter3.Location = New System.Drawing.Point(317, 76)
        Me.LabelFileFilter3.Name = "LabelFileFilter3"
        Me.LabelFileFilter3.Size = New System.Drawing.Size(32, 18)
        Me.LabelFileFilter3.TabIndex = 3
        Me.LabelFileFilter3.Text = "まで"
        '
        'LabelFileFilter2
        '
        Me.LabelFileFilter2.AutoSize = True
        Me.LabelFileFilter2.Location = New System.Drawing.Point(171, 76)
        Me.LabelFileFilter2.Name = "LabelFileFilter2"
        Me.LabelFileFilter2.Size = New System.Drawing.Size(32, 18)
        Me.LabelFileFilter2.TabIndex = 3
        Me.LabelFileFilter2.Text = "から"
        '
        'DateTimePickerStartDate
        '
        Me.DateTimePickerStartDate.Enabled = False
        Me.DateTimePickerStartDate.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.DateTimePickerStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePickerStartDate.Location = New System.Drawing.Point(60, 71)
        Me.DateTimePickerStartDate.Name = "DateTimePickerStartDate"
        Me.DateTimePickerStartDate.Size = New System.Drawing.Size(105, 25)
        Me.DateTimePickerStartDate.TabIndex = 5
        '
        'LabelFileFilterDate1
        '
        Me.LabelFileFilterDate1.AutoSize = True
        Me.LabelFileFilterDate1.Location = New System.Drawing.Point(140, 42)
        Me.LabelFileFilterDate1.Name = "LabelFileFilterDate1"
        Me.LabelFileFilterDate1.Size = New System.Drawing.Size(20, 18)
        Me.LabelFileFilterDate1.TabIndex = 3
        Me.LabelFileFilterDate1.Text = "が"
        '
        'ComboBoxFileFilterDateType
        '
        Me.ComboBoxFileFilterDateType.Items.AddRange(New Object() {"", "作成日付", "更新日付"})
        Me.ComboBoxFileFilterDateType.Location = New System.Drawing.Point(60, 39)
        Me.ComboBoxFileFilterDateType.Name = "ComboBoxFileFilterDateType"
        Me.ComboBoxFileFilterDateType.Size = New System.Drawing.Size(74, 26)
        Me.ComboBoxFileFilterDateType.TabIndex = 4
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 174)
        Me.Controls.Add(Me.PanelFileFilter)
        Me.Controls.Add(Me.ButtonEnd)
        Me.Controls.Add(Me.ButtonRefer)
        Me.Controls.Add(Me.ButtonProc)
        Me.Controls.Add(Me.ButtonSetting)
        Me.Controls.Add(Me.LabelTargetFolder)
        Me.Controls.Add(Me.TextBoxTargetFolder)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.Text = "WinTree.NET"
        Me.PanelFileFilter.ResumeLayout(False)
        Me.PanelFileFilter.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelTargetFolder As System.Windows.Forms.Label
    Friend WithEvents TextBoxTargetFolder As System.Windows.Forms.TextBox
    Friend WithEvents ButtonRefer As System.Windows.Forms.Button
    Friend WithEvents ButtonSetting As System.Windows.Forms.Button
    Friend WithEvents ButtonProc As System.Windows.Forms.Button
    Friend WithEvents ButtonEnd As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents LabelFileFilter As System.Windows.Forms.Label
    Friend WithEvents TextBoxFileFilter As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTipFolder As System.Windows.Forms.ToolTip
    Friend WithEvents ToolTipFilter As System.Windows.Forms.ToolTip
    Friend WithEvents PanelFileFilter As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxFileFilterDateType As System.Windows.Forms.ComboBox
    Friend WithEvents LabelFileFilterDate1 As System.Windows.Forms.Label
    Friend WithEvents DateTimePickerStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePickerEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelFileFilter3 As System.Windows.Forms.Label
    Friend WithEvents LabelFileFilter2 As System.Windows.Forms.Label

End Class
