<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSetting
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSetting))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.CheckBoxTab1SHA256 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1SHA1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1Dimension = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1Attribute = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1FileVersion = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1UpdateTime = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1CreateTime = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1Size = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1MD5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1UpdateDate = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1CreateDate = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab1FileName = New System.Windows.Forms.CheckBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RadioButtonTab2AscendingOrder = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab2DescendingOrder = New System.Windows.Forms.RadioButton()
        Me.LabelSettingTab2_2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButtonTab2FileName = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab2Extension = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab2Size = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab2CreateDate = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab2UpdateDate = New System.Windows.Forms.RadioButton()
        Me.CheckBoxTab2CaseInsensitive = New System.Windows.Forms.CheckBox()
        Me.LabelTab2_1 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.PanelTab3_3 = New System.Windows.Forms.Panel()
        Me.RadioButtonTab3Style4 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab3Style3 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab3Style2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab3Style1 = New System.Windows.Forms.RadioButton()
        Me.ButtonTab3BorderDetail = New System.Windows.Forms.Button()
        Me.PanelTab3_2 = New System.Windows.Forms.Panel()
        Me.RadioButtonTab3DisplayNormalSize = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab3DisplayCompactSize = New System.Windows.Forms.RadioButton()
        Me.PanelTab3_1 = New System.Windows.Forms.Panel()
        Me.RadioButtonTab3BorderFull = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab3BorderHalf = New System.Windows.Forms.RadioButton()
        Me.LabelSettingTab3_8 = New System.Windows.Forms.Label()
        Me.TextBoxTab3SizeColumns = New System.Windows.Forms.TextBox()
        Me.LabelSettingTab3_4 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_2 = New System.Windows.Forms.Label()
        Me.TextBoxTab3Mergin = New System.Windows.Forms.TextBox()
        Me.TextBoxTab3MaxColumn = New System.Windows.Forms.TextBox()
        Me.LabelSettingTab3_9 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_7 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_6 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_5 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_3 = New System.Windows.Forms.Label()
        Me.LabelSettingTab3_1 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.RadioButtonTab4HtmlOutput = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab4CsvOutput = New System.Windows.Forms.RadioButton()
        Me.RadioButtonTab4TextOutput = New System.Windows.Forms.RadioButton()
        Me.GroupBoxTab4HtmlOutput = New System.Windows.Forms.GroupBox()
        Me.CheckBoxTab4LinkAbsoluteURL = New System.Windows.Forms.CheckBox()
        Me.LabelSettingTab4_1 = New System.Windows.Forms.Label()
        Me.ComboBoxTab4Style = New System.Windows.Forms.ComboBox()
        Me.CheckBoxTab4LinkFile = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab4LinkFolder = New System.Windows.Forms.CheckBox()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBoxTab5EnableFileNameCopy = New System.Windows.Forms.CheckBox()
        Me.PanelTab5_1 = New System.Windows.Forms.Panel()
        Me.LabelTab5_1 = New System.Windows.Forms.Label()
        Me.LabelTab5_2 = New System.Windows.Forms.Label()
        Me.TextBoxTab5HierarchyLimit = New System.Windows.Forms.TextBox()
        Me.CheckBoxTab5LastLocation = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab5OpenResult = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab5EnableFileFilter = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab5CheckAllSubFolder = New System.Windows.Forms.CheckBox()
        Me.CheckBoxTab5IncludeHidden = New System.Windows.Forms.CheckBox()
        Me.ButtonVersion = New System.Windows.Forms.Button()
        Me.ButtonInit = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.CheckBoxTab5EnableSendTo = New System.Windows.Forms.CheckBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.PanelTab3_3.SuspendLayout()
        Me.PanelTab3_2.SuspendLayout()
        Me.PanelTab3_1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBoxTab4HtmlOutput.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.PanelTab5_1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.ItemSize = New System.Drawing.Size(70, 20)
        Me.TabControl1.Location = New System.Drawing.Point(1, 2)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(365, 215)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1SHA256)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1SHA1)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1Dimension)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1Attribute)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1FileVersion)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1UpdateTime)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1CreateTime)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1Size)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1MD5)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1UpdateDate)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1CreateDate)
        Me.TabPage1.Controls.Add(Me.CheckBoxTab1FileName)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(357, 187)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "表示項目"
        '
        'CheckBoxTab1SHA256
        '
        Me.CheckBoxTab1SHA256.AutoSize = True
        Me.CheckBoxTab1SHA256.Location = New System.Drawing.Point(250, 92)
        Me.CheckBoxTab1SHA256.Name = "CheckBoxTab1SHA256"
        Me.CheckBoxTab1SHA256.Size = New System.Drawing.Size(73, 22)
        Me.CheckBoxTab1SHA256.TabIndex = 11
        Me.CheckBoxTab1SHA256.Text = "SHA256"
        Me.CheckBoxTab1SHA256.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1SHA1
        '
        Me.CheckBoxTab1SHA1.AutoSize = True
        Me.CheckBoxTab1SHA1.Location = New System.Drawing.Point(130, 92)
        Me.CheckBoxTab1SHA1.Name = "CheckBoxTab1SHA1"
        Me.CheckBoxTab1SHA1.Size = New System.Drawing.Size(59, 22)
        Me.CheckBoxTab1SHA1.TabIndex = 10
        Me.CheckBoxTab1SHA1.Text = "SHA1"
        Me.CheckBoxTab1SHA1.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1Dimension
        '
        Me.CheckBoxTab1Dimension.AutoSize = True
        Me.CheckBoxTab1Dimension.Location = New System.Drawing.Point(10, 71)
        Me.CheckBoxTab1Dimension.Name = "CheckBoxTab1Dimension"
        Me.CheckBoxTab1Dimension.Size = New System.Drawing.Size(63, 22)
        Me.CheckBoxTab1Dimension.TabIndex = 7
        Me.CheckBoxTab1Dimension.Text = "大きさ"
        Me.CheckBoxTab1Dimension.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1Attribute
        '
        Me.CheckBoxTab1Attribute.AutoSize = True
        Me.CheckBoxTab1Attribute.Location = New System.Drawing.Point(250, 8)
        Me.CheckBoxTab1Attribute.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1Attribute.Name = "CheckBoxTab1Attribute"
        Me.CheckBoxTab1Attribute.Size = New System.Drawing.Size(51, 22)
        Me.CheckBoxTab1Attribute.TabIndex = 2
        Me.CheckBoxTab1Attribute.Text = "属性"
        Me.CheckBoxTab1Attribute.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1FileVersion
        '
        Me.CheckBoxTab1FileVersion.AutoSize = True
        Me.CheckBoxTab1FileVersion.Location = New System.Drawing.Point(130, 71)
        Me.CheckBoxTab1FileVersion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1FileVersion.Name = "CheckBoxTab1FileVersion"
        Me.CheckBoxTab1FileVersion.Size = New System.Drawing.Size(135, 22)
        Me.CheckBoxTab1FileVersion.TabIndex = 8
        Me.CheckBoxTab1FileVersion.Text = "ファイルバージョン"
        Me.CheckBoxTab1FileVersion.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1UpdateTime
        '
        Me.CheckBoxTab1UpdateTime.AutoSize = True
        Me.CheckBoxTab1UpdateTime.Location = New System.Drawing.Point(130, 50)
        Me.CheckBoxTab1UpdateTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1UpdateTime.Name = "CheckBoxTab1UpdateTime"
        Me.CheckBoxTab1UpdateTime.Size = New System.Drawing.Size(75, 22)
        Me.CheckBoxTab1UpdateTime.TabIndex = 6
        Me.CheckBoxTab1UpdateTime.Text = "更新時刻"
        Me.CheckBoxTab1UpdateTime.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1CreateTime
        '
        Me.CheckBoxTab1CreateTime.AutoSize = True
        Me.CheckBoxTab1CreateTime.Location = New System.Drawing.Point(130, 29)
        Me.CheckBoxTab1CreateTime.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1CreateTime.Name = "CheckBoxTab1CreateTime"
        Me.CheckBoxTab1CreateTime.Size = New System.Drawing.Size(75, 22)
        Me.CheckBoxTab1CreateTime.TabIndex = 4
        Me.CheckBoxTab1CreateTime.Text = "作成時刻"
        Me.CheckBoxTab1CreateTime.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1Size
        '
        Me.CheckBoxTab1Size.AutoSize = True
        Me.CheckBoxTab1Size.Location = New System.Drawing.Point(130, 8)
        Me.CheckBoxTab1Size.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1Size.Name = "CheckBoxTab1Size"
        Me.CheckBoxTab1Size.Size = New System.Drawing.Size(63, 22)
        Me.CheckBoxTab1Size.TabIndex = 1
        Me.CheckBoxTab1Size.Text = "サイズ"
        Me.CheckBoxTab1Size.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1MD5
        '
        Me.CheckBoxTab1MD5.AutoSize = True
        Me.CheckBoxTab1MD5.Location = New System.Drawing.Point(10, 92)
        Me.CheckBoxTab1MD5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1MD5.Name = "CheckBoxTab1MD5"
        Me.CheckBoxTab1MD5.Size = New System.Drawing.Size(53, 22)
        Me.CheckBoxTab1MD5.TabIndex = 9
        Me.CheckBoxTab1MD5.Text = "MD5"
        Me.CheckBoxTab1MD5.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1UpdateDate
        '
        Me.CheckBoxTab1UpdateDate.AutoSize = True
        Me.CheckBoxTab1UpdateDate.Location = New System.Drawing.Point(10, 50)
        Me.CheckBoxTab1UpdateDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1UpdateDate.Name = "CheckBoxTab1UpdateDate"
        Me.CheckBoxTab1UpdateDate.Size = New System.Drawing.Size(75, 22)
        Me.CheckBoxTab1UpdateDate.TabIndex = 5
        Me.CheckBoxTab1UpdateDate.Text = "更新日付"
        Me.CheckBoxTab1UpdateDate.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1CreateDate
        '
        Me.CheckBoxTab1CreateDate.AutoSize = True
        Me.CheckBoxTab1CreateDate.Location = New System.Drawing.Point(10, 29)
        Me.CheckBoxTab1CreateDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1CreateDate.Name = "CheckBoxTab1CreateDate"
        Me.CheckBoxTab1CreateDate.Size = New System.Drawing.Size(75, 22)
        Me.CheckBoxTab1CreateDate.TabIndex = 3
        Me.CheckBoxTab1CreateDate.Text = "作成日付"
        Me.CheckBoxTab1CreateDate.UseVisualStyleBackColor = True
        '
        'CheckBoxTab1FileName
        '
        Me.CheckBoxTab1FileName.AutoSize = True
        Me.CheckBoxTab1FileName.Checked = True
        Me.CheckBoxTab1FileName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxTab1FileName.Enabled = False
        Me.CheckBoxTab1FileName.Location = New System.Drawing.Point(10, 8)
        Me.CheckBoxTab1FileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab1FileName.Name = "CheckBoxTab1FileName"
        Me.CheckBoxTab1FileName.Size = New System.Drawing.Size(87, 22)
        Me.CheckBoxTab1FileName.TabIndex = 0
        Me.CheckBoxTab1FileName.Text = "ファイル名"
        Me.CheckBoxTab1FileName.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Controls.Add(Me.CheckBoxTab2CaseInsensitive)
        Me.TabPage2.Controls.Add(Me.LabelTab2_1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(357, 187)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "表示順"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RadioButtonTab2AscendingOrder)
        Me.Panel2.Controls.Add(Me.RadioButtonTab2DescendingOrder)
        Me.Panel2.Controls.Add(Me.LabelSettingTab2_2)
        Me.Panel2.Location = New System.Drawing.Point(6, 64)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(223, 26)
        Me.Panel2.TabIndex = 2
        '
        'RadioButtonTab2AscendingOrder
        '
        Me.RadioButtonTab2AscendingOrder.AutoSize = True
        Me.RadioButtonTab2AscendingOrder.Location = New System.Drawing.Point(63, 4)
        Me.RadioButtonTab2AscendingOrder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2AscendingOrder.Name = "RadioButtonTab2AscendingOrder"
        Me.RadioButtonTab2AscendingOrder.Size = New System.Drawing.Size(74, 22)
        Me.RadioButtonTab2AscendingOrder.TabIndex = 2
        Me.RadioButtonTab2AscendingOrder.Text = "小さい順"
        Me.RadioButtonTab2AscendingOrder.UseVisualStyleBackColor = True
        '
        'RadioButtonTab2DescendingOrder
        '
        Me.RadioButtonTab2DescendingOrder.AutoSize = True
        Me.RadioButtonTab2DescendingOrder.Location = New System.Drawing.Point(143, 4)
        Me.RadioButtonTab2DescendingOrder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2DescendingOrder.Name = "RadioButtonTab2DescendingOrder"
        Me.RadioButtonTab2DescendingOrder.Size = New System.Drawing.Size(74, 22)
        Me.RadioButtonTab2DescendingOrder.TabIndex = 2
        Me.RadioButtonTab2DescendingOrder.Text = "大きい順"
        Me.RadioButtonTab2DescendingOrder.UseVisualStyleBackColor = True
        '
        'LabelSettingTab2_2
        '
        Me.LabelSettingTab2_2.AutoSize = True
        Me.LabelSettingTab2_2.Location = New System.Drawing.Point(1, 6)
        Me.LabelSettingTab2_2.Name = "LabelSettingTab2_2"
        Me.LabelSettingTab2_2.Size = New System.Drawing.Size(56, 18)
        Me.LabelSettingTab2_2.TabIndex = 7
        Me.LabelSettingTab2_2.Text = "並べ方："
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButtonTab2FileName)
        Me.Panel1.Controls.Add(Me.RadioButtonTab2Extension)
        Me.Panel1.Controls.Add(Me.RadioButtonTab2Size)
        Me.Panel1.Controls.Add(Me.RadioButtonTab2CreateDate)
        Me.Panel1.Controls.Add(Me.RadioButtonTab2UpdateDate)
        Me.Panel1.Location = New System.Drawing.Point(7, 4)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(335, 50)
        Me.Panel1.TabIndex = 0
        '
        'RadioButtonTab2FileName
        '
        Me.RadioButtonTab2FileName.AutoSize = True
        Me.RadioButtonTab2FileName.Checked = True
        Me.RadioButtonTab2FileName.Location = New System.Drawing.Point(3, 3)
        Me.RadioButtonTab2FileName.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2FileName.Name = "RadioButtonTab2FileName"
        Me.RadioButtonTab2FileName.Size = New System.Drawing.Size(98, 22)
        Me.RadioButtonTab2FileName.TabIndex = 1
        Me.RadioButtonTab2FileName.TabStop = True
        Me.RadioButtonTab2FileName.Text = "ファイル名順"
        Me.RadioButtonTab2FileName.UseVisualStyleBackColor = True
        '
        'RadioButtonTab2Extension
        '
        Me.RadioButtonTab2Extension.AutoSize = True
        Me.RadioButtonTab2Extension.Location = New System.Drawing.Point(122, 3)
        Me.RadioButtonTab2Extension.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2Extension.Name = "RadioButtonTab2Extension"
        Me.RadioButtonTab2Extension.Size = New System.Drawing.Size(74, 22)
        Me.RadioButtonTab2Extension.TabIndex = 1
        Me.RadioButtonTab2Extension.Text = "拡張子順"
        Me.RadioButtonTab2Extension.UseVisualStyleBackColor = True
        '
        'RadioButtonTab2Size
        '
        Me.RadioButtonTab2Size.AutoSize = True
        Me.RadioButtonTab2Size.Location = New System.Drawing.Point(241, 3)
        Me.RadioButtonTab2Size.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2Size.Name = "RadioButtonTab2Size"
        Me.RadioButtonTab2Size.Size = New System.Drawing.Size(74, 22)
        Me.RadioButtonTab2Size.TabIndex = 1
        Me.RadioButtonTab2Size.Text = "サイズ順"
        Me.RadioButtonTab2Size.UseVisualStyleBackColor = True
        '
        'RadioButtonTab2CreateDate
        '
        Me.RadioButtonTab2CreateDate.AutoSize = True
        Me.RadioButtonTab2CreateDate.Location = New System.Drawing.Point(3, 24)
        Me.RadioButtonTab2CreateDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2CreateDate.Name = "RadioButtonTab2CreateDate"
        Me.RadioButtonTab2CreateDate.Size = New System.Drawing.Size(86, 22)
        Me.RadioButtonTab2CreateDate.TabIndex = 1
        Me.RadioButtonTab2CreateDate.Text = "作成日時順"
        Me.RadioButtonTab2CreateDate.UseVisualStyleBackColor = True
        '
        'RadioButtonTab2UpdateDate
        '
        Me.RadioButtonTab2UpdateDate.AutoSize = True
        Me.RadioButtonTab2UpdateDate.Location = New System.Drawing.Point(122, 24)
        Me.RadioButtonTab2UpdateDate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab2UpdateDate.Name = "RadioButtonTab2UpdateDate"
        Me.RadioButtonTab2UpdateDate.Size = New System.Drawing.Size(86, 22)
        Me.RadioButtonTab2UpdateDate.TabIndex = 1
        Me.RadioButtonTab2UpdateDate.Text = "更新日時順"
        Me.RadioButtonTab2UpdateDate.UseVisualStyleBackColor = True
        '
        'CheckBoxTab2CaseInsensitive
        '
        Me.CheckBoxTab2CaseInsensitive.AutoSize = True
        Me.CheckBoxTab2CaseInsensitive.Location = New System.Drawing.Point(10, 92)
        Me.CheckBoxTab2CaseInsensitive.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab2CaseInsensitive.Name = "CheckBoxTab2CaseInsensitive"
        Me.CheckBoxTab2CaseInsensitive.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxTab2CaseInsensitive.TabIndex = 3
        Me.CheckBoxTab2CaseInsensitive.Text = "大文字／小文字を区別しない"
        Me.CheckBoxTab2CaseInsensitive.UseVisualStyleBackColor = True
        '
        'LabelTab2_1
        '
        Me.LabelTab2_1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelTab2_1.Location = New System.Drawing.Point(6, 58)
        Me.LabelTab2_1.Name = "LabelTab2_1"
        Me.LabelTab2_1.Size = New System.Drawing.Size(340, 2)
        Me.LabelTab2_1.TabIndex = 8
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.PanelTab3_3)
        Me.TabPage3.Controls.Add(Me.ButtonTab3BorderDetail)
        Me.TabPage3.Controls.Add(Me.PanelTab3_2)
        Me.TabPage3.Controls.Add(Me.PanelTab3_1)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_8)
        Me.TabPage3.Controls.Add(Me.TextBoxTab3SizeColumns)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_4)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_2)
        Me.TabPage3.Controls.Add(Me.TextBoxTab3Mergin)
        Me.TabPage3.Controls.Add(Me.TextBoxTab3MaxColumn)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_9)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_7)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_6)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_5)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_3)
        Me.TabPage3.Controls.Add(Me.LabelSettingTab3_1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage3.Size = New System.Drawing.Size(357, 187)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "表示形式"
        '
        'PanelTab3_3
        '
        Me.PanelTab3_3.Controls.Add(Me.RadioButtonTab3Style4)
        Me.PanelTab3_3.Controls.Add(Me.RadioButtonTab3Style3)
        Me.PanelTab3_3.Controls.Add(Me.RadioButtonTab3Style2)
        Me.PanelTab3_3.Controls.Add(Me.RadioButtonTab3Style1)
        Me.PanelTab3_3.Location = New System.Drawing.Point(98, 150)
        Me.PanelTab3_3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelTab3_3.Name = "PanelTab3_3"
        Me.PanelTab3_3.Size = New System.Drawing.Size(244, 30)
        Me.PanelTab3_3.TabIndex = 9
        '
        'RadioButtonTab3Style4
        '
        Me.RadioButtonTab3Style4.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonTab3Style4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonTab3Style4.Location = New System.Drawing.Point(175, 4)
        Me.RadioButtonTab3Style4.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.RadioButtonTab3Style4.Name = "RadioButtonTab3Style4"
        Me.RadioButtonTab3Style4.Size = New System.Drawing.Size(58, 25)
        Me.RadioButtonTab3Style4.TabIndex = 10
        Me.RadioButtonTab3Style4.TabStop = True
        Me.RadioButtonTab3Style4.Text = "省略３"
        Me.RadioButtonTab3Style4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonTab3Style4.UseVisualStyleBackColor = True
        '
        'RadioButtonTab3Style3
        '
        Me.RadioButtonTab3Style3.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonTab3Style3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonTab3Style3.Location = New System.Drawing.Point(117, 4)
        Me.RadioButtonTab3Style3.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.RadioButtonTab3Style3.Name = "RadioButtonTab3Style3"
        Me.RadioButtonTab3Style3.Size = New System.Drawing.Size(58, 25)
        Me.RadioButtonTab3Style3.TabIndex = 10
        Me.RadioButtonTab3Style3.TabStop = True
        Me.RadioButtonTab3Style3.Text = "省略２"
        Me.RadioButtonTab3Style3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonTab3Style3.UseVisualStyleBackColor = True
        '
        'RadioButtonTab3Style2
        '
        Me.RadioButtonTab3Style2.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonTab3Style2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonTab3Style2.Location = New System.Drawing.Point(59, 4)
        Me.RadioButtonTab3Style2.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.RadioButtonTab3Style2.Name = "RadioButtonTab3Style2"
        Me.RadioButtonTab3Style2.Size = New System.Drawing.Size(58, 25)
        Me.RadioButtonTab3Style2.TabIndex = 10
        Me.RadioButtonTab3Style2.TabStop = True
        Me.RadioButtonTab3Style2.Text = "省略１"
        Me.RadioButtonTab3Style2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonTab3Style2.UseVisualStyleBackColor = True
        '
        'RadioButtonTab3Style1
        '
        Me.RadioButtonTab3Style1.Appearance = System.Windows.Forms.Appearance.Button
        Me.RadioButtonTab3Style1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.RadioButtonTab3Style1.Location = New System.Drawing.Point(1, 4)
        Me.RadioButtonTab3Style1.Margin = New System.Windows.Forms.Padding(0, 4, 0, 4)
        Me.RadioButtonTab3Style1.Name = "RadioButtonTab3Style1"
        Me.RadioButtonTab3Style1.Size = New System.Drawing.Size(58, 25)
        Me.RadioButtonTab3Style1.TabIndex = 10
        Me.RadioButtonTab3Style1.TabStop = True
        Me.RadioButtonTab3Style1.Text = "通常"
        Me.RadioButtonTab3Style1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadioButtonTab3Style1.UseVisualStyleBackColor = True
        '
        'ButtonTab3BorderDetail
        '
        Me.ButtonTab3BorderDetail.Location = New System.Drawing.Point(221, 67)
        Me.ButtonTab3BorderDetail.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonTab3BorderDetail.Name = "ButtonTab3BorderDetail"
        Me.ButtonTab3BorderDetail.Size = New System.Drawing.Size(55, 25)
        Me.ButtonTab3BorderDetail.TabIndex = 5
        Me.ButtonTab3BorderDetail.Text = "詳細"
        Me.ButtonTab3BorderDetail.UseVisualStyleBackColor = True
        '
        'PanelTab3_2
        '
        Me.PanelTab3_2.Controls.Add(Me.RadioButtonTab3DisplayNormalSize)
        Me.PanelTab3_2.Controls.Add(Me.RadioButtonTab3DisplayCompactSize)
        Me.PanelTab3_2.Location = New System.Drawing.Point(99, 94)
        Me.PanelTab3_2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelTab3_2.Name = "PanelTab3_2"
        Me.PanelTab3_2.Size = New System.Drawing.Size(186, 28)
        Me.PanelTab3_2.TabIndex = 6
        '
        'RadioButtonTab3DisplayNormalSize
        '
        Me.RadioButtonTab3DisplayNormalSize.AutoSize = True
        Me.RadioButtonTab3DisplayNormalSize.Location = New System.Drawing.Point(0, 3)
        Me.RadioButtonTab3DisplayNormalSize.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab3DisplayNormalSize.Name = "RadioButtonTab3DisplayNormalSize"
        Me.RadioButtonTab3DisplayNormalSize.Size = New System.Drawing.Size(53, 22)
        Me.RadioButtonTab3DisplayNormalSize.TabIndex = 7
        Me.RadioButtonTab3DisplayNormalSize.TabStop = True
        Me.RadioButtonTab3DisplayNormalSize.Text = "Byte"
        Me.RadioButtonTab3DisplayNormalSize.UseVisualStyleBackColor = True
        '
        'RadioButtonTab3DisplayCompactSize
        '
        Me.RadioButtonTab3DisplayCompactSize.AutoSize = True
        Me.RadioButtonTab3DisplayCompactSize.Location = New System.Drawing.Point(58, 3)
        Me.RadioButtonTab3DisplayCompactSize.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab3DisplayCompactSize.Name = "RadioButtonTab3DisplayCompactSize"
        Me.RadioButtonTab3DisplayCompactSize.Size = New System.Drawing.Size(125, 22)
        Me.RadioButtonTab3DisplayCompactSize.TabIndex = 7
        Me.RadioButtonTab3DisplayCompactSize.TabStop = True
        Me.RadioButtonTab3DisplayCompactSize.Text = "省略（KByte 等）"
        Me.RadioButtonTab3DisplayCompactSize.UseVisualStyleBackColor = True
        '
        'PanelTab3_1
        '
        Me.PanelTab3_1.Controls.Add(Me.RadioButtonTab3BorderFull)
        Me.PanelTab3_1.Controls.Add(Me.RadioButtonTab3BorderHalf)
        Me.PanelTab3_1.Location = New System.Drawing.Point(96, 63)
        Me.PanelTab3_1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PanelTab3_1.Name = "PanelTab3_1"
        Me.PanelTab3_1.Size = New System.Drawing.Size(119, 27)
        Me.PanelTab3_1.TabIndex = 3
        '
        'RadioButtonTab3BorderFull
        '
        Me.RadioButtonTab3BorderFull.AutoSize = True
        Me.RadioButtonTab3BorderFull.Location = New System.Drawing.Point(61, 5)
        Me.RadioButtonTab3BorderFull.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab3BorderFull.Name = "RadioButtonTab3BorderFull"
        Me.RadioButtonTab3BorderFull.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonTab3BorderFull.TabIndex = 4
        Me.RadioButtonTab3BorderFull.TabStop = True
        Me.RadioButtonTab3BorderFull.Text = "全角"
        Me.RadioButtonTab3BorderFull.UseVisualStyleBackColor = True
        '
        'RadioButtonTab3BorderHalf
        '
        Me.RadioButtonTab3BorderHalf.AutoSize = True
        Me.RadioButtonTab3BorderHalf.Location = New System.Drawing.Point(2, 5)
        Me.RadioButtonTab3BorderHalf.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab3BorderHalf.Name = "RadioButtonTab3BorderHalf"
        Me.RadioButtonTab3BorderHalf.Size = New System.Drawing.Size(50, 22)
        Me.RadioButtonTab3BorderHalf.TabIndex = 4
        Me.RadioButtonTab3BorderHalf.TabStop = True
        Me.RadioButtonTab3BorderHalf.Text = "半角"
        Me.RadioButtonTab3BorderHalf.UseVisualStyleBackColor = True
        '
        'LabelSettingTab3_8
        '
        Me.LabelSettingTab3_8.AutoSize = True
        Me.LabelSettingTab3_8.Location = New System.Drawing.Point(132, 128)
        Me.LabelSettingTab3_8.Name = "LabelSettingTab3_8"
        Me.LabelSettingTab3_8.Size = New System.Drawing.Size(173, 18)
        Me.LabelSettingTab3_8.TabIndex = 15
        Me.LabelSettingTab3_8.Text = "桁（カンマを除いて8～99桁）"
        '
        'TextBoxTab3SizeColumns
        '
        Me.TextBoxTab3SizeColumns.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxTab3SizeColumns.Location = New System.Drawing.Point(99, 125)
        Me.TextBoxTab3SizeColumns.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab3SizeColumns.MaxLength = 2
        Me.TextBoxTab3SizeColumns.Name = "TextBoxTab3SizeColumns"
        Me.TextBoxTab3SizeColumns.Size = New System.Drawing.Size(27, 25)
        Me.TextBoxTab3SizeColumns.TabIndex = 8
        Me.TextBoxTab3SizeColumns.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxTab3SizeColumns.WordWrap = False
        '
        'LabelSettingTab3_4
        '
        Me.LabelSettingTab3_4.AutoSize = True
        Me.LabelSettingTab3_4.Location = New System.Drawing.Point(132, 41)
        Me.LabelSettingTab3_4.Name = "LabelSettingTab3_4"
        Me.LabelSettingTab3_4.Size = New System.Drawing.Size(44, 18)
        Me.LabelSettingTab3_4.TabIndex = 9
        Me.LabelSettingTab3_4.Text = "行単位"
        '
        'LabelSettingTab3_2
        '
        Me.LabelSettingTab3_2.AutoSize = True
        Me.LabelSettingTab3_2.Location = New System.Drawing.Point(132, 12)
        Me.LabelSettingTab3_2.Name = "LabelSettingTab3_2"
        Me.LabelSettingTab3_2.Size = New System.Drawing.Size(44, 18)
        Me.LabelSettingTab3_2.TabIndex = 8
        Me.LabelSettingTab3_2.Text = "桁以内"
        '
        'TextBoxTab3Mergin
        '
        Me.TextBoxTab3Mergin.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxTab3Mergin.Location = New System.Drawing.Point(99, 38)
        Me.TextBoxTab3Mergin.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab3Mergin.MaxLength = 2
        Me.TextBoxTab3Mergin.Name = "TextBoxTab3Mergin"
        Me.TextBoxTab3Mergin.Size = New System.Drawing.Size(28, 25)
        Me.TextBoxTab3Mergin.TabIndex = 2
        Me.TextBoxTab3Mergin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxTab3Mergin.WordWrap = False
        '
        'TextBoxTab3MaxColumn
        '
        Me.TextBoxTab3MaxColumn.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxTab3MaxColumn.Location = New System.Drawing.Point(99, 9)
        Me.TextBoxTab3MaxColumn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab3MaxColumn.MaxLength = 3
        Me.TextBoxTab3MaxColumn.Name = "TextBoxTab3MaxColumn"
        Me.TextBoxTab3MaxColumn.Size = New System.Drawing.Size(28, 25)
        Me.TextBoxTab3MaxColumn.TabIndex = 0
        Me.TextBoxTab3MaxColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxTab3MaxColumn.WordWrap = False
        '
        'LabelSettingTab3_9
        '
        Me.LabelSettingTab3_9.AutoSize = True
        Me.LabelSettingTab3_9.Location = New System.Drawing.Point(10, 157)
        Me.LabelSettingTab3_9.Name = "LabelSettingTab3_9"
        Me.LabelSettingTab3_9.Size = New System.Drawing.Size(92, 18)
        Me.LabelSettingTab3_9.TabIndex = 5
        Me.LabelSettingTab3_9.Text = "表示スタイル："
        '
        'LabelSettingTab3_7
        '
        Me.LabelSettingTab3_7.AutoSize = True
        Me.LabelSettingTab3_7.Location = New System.Drawing.Point(10, 128)
        Me.LabelSettingTab3_7.Name = "LabelSettingTab3_7"
        Me.LabelSettingTab3_7.Size = New System.Drawing.Size(92, 18)
        Me.LabelSettingTab3_7.TabIndex = 4
        Me.LabelSettingTab3_7.Text = "サイズの桁数："
        '
        'LabelSettingTab3_6
        '
        Me.LabelSettingTab3_6.AutoSize = True
        Me.LabelSettingTab3_6.Location = New System.Drawing.Point(10, 99)
        Me.LabelSettingTab3_6.Name = "LabelSettingTab3_6"
        Me.LabelSettingTab3_6.Size = New System.Drawing.Size(92, 18)
        Me.LabelSettingTab3_6.TabIndex = 3
        Me.LabelSettingTab3_6.Text = "サイズの表記："
        '
        'LabelSettingTab3_5
        '
        Me.LabelSettingTab3_5.AutoSize = True
        Me.LabelSettingTab3_5.Location = New System.Drawing.Point(10, 70)
        Me.LabelSettingTab3_5.Name = "LabelSettingTab3_5"
        Me.LabelSettingTab3_5.Size = New System.Drawing.Size(80, 18)
        Me.LabelSettingTab3_5.TabIndex = 2
        Me.LabelSettingTab3_5.Text = "罫線の表記："
        '
        'LabelSettingTab3_3
        '
        Me.LabelSettingTab3_3.AutoSize = True
        Me.LabelSettingTab3_3.Location = New System.Drawing.Point(10, 41)
        Me.LabelSettingTab3_3.Name = "LabelSettingTab3_3"
        Me.LabelSettingTab3_3.Size = New System.Drawing.Size(80, 18)
        Me.LabelSettingTab3_3.TabIndex = 1
        Me.LabelSettingTab3_3.Text = "余白の行数："
        '
        'LabelSettingTab3_1
        '
        Me.LabelSettingTab3_1.AutoSize = True
        Me.LabelSettingTab3_1.Location = New System.Drawing.Point(10, 12)
        Me.LabelSettingTab3_1.Name = "LabelSettingTab3_1"
        Me.LabelSettingTab3_1.Size = New System.Drawing.Size(80, 18)
        Me.LabelSettingTab3_1.TabIndex = 0
        Me.LabelSettingTab3_1.Text = "桁数の制限："
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.RadioButtonTab4HtmlOutput)
        Me.TabPage4.Controls.Add(Me.RadioButtonTab4CsvOutput)
        Me.TabPage4.Controls.Add(Me.RadioButtonTab4TextOutput)
        Me.TabPage4.Controls.Add(Me.GroupBoxTab4HtmlOutput)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage4.Size = New System.Drawing.Size(357, 187)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "出力形式"
        '
        'RadioButtonTab4HtmlOutput
        '
        Me.RadioButtonTab4HtmlOutput.AutoSize = True
        Me.RadioButtonTab4HtmlOutput.Location = New System.Drawing.Point(10, 49)
        Me.RadioButtonTab4HtmlOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab4HtmlOutput.Name = "RadioButtonTab4HtmlOutput"
        Me.RadioButtonTab4HtmlOutput.Size = New System.Drawing.Size(180, 22)
        Me.RadioButtonTab4HtmlOutput.TabIndex = 1
        Me.RadioButtonTab4HtmlOutput.TabStop = True
        Me.RadioButtonTab4HtmlOutput.Text = "一覧をHTML形式で作成する"
        Me.RadioButtonTab4HtmlOutput.UseVisualStyleBackColor = True
        '
        'RadioButtonTab4CsvOutput
        '
        Me.RadioButtonTab4CsvOutput.AutoSize = True
        Me.RadioButtonTab4CsvOutput.Location = New System.Drawing.Point(10, 28)
        Me.RadioButtonTab4CsvOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab4CsvOutput.Name = "RadioButtonTab4CsvOutput"
        Me.RadioButtonTab4CsvOutput.Size = New System.Drawing.Size(170, 22)
        Me.RadioButtonTab4CsvOutput.TabIndex = 1
        Me.RadioButtonTab4CsvOutput.TabStop = True
        Me.RadioButtonTab4CsvOutput.Text = "一覧をCSV形式で作成する"
        Me.RadioButtonTab4CsvOutput.UseVisualStyleBackColor = True
        '
        'RadioButtonTab4TextOutput
        '
        Me.RadioButtonTab4TextOutput.AutoSize = True
        Me.RadioButtonTab4TextOutput.Location = New System.Drawing.Point(10, 7)
        Me.RadioButtonTab4TextOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RadioButtonTab4TextOutput.Name = "RadioButtonTab4TextOutput"
        Me.RadioButtonTab4TextOutput.Size = New System.Drawing.Size(194, 22)
        Me.RadioButtonTab4TextOutput.TabIndex = 1
        Me.RadioButtonTab4TextOutput.TabStop = True
        Me.RadioButtonTab4TextOutput.Text = "一覧をテキスト形式で作成する"
        Me.RadioButtonTab4TextOutput.UseVisualStyleBackColor = True
        '
        'GroupBoxTab4HtmlOutput
        '
        Me.GroupBoxTab4HtmlOutput.Controls.Add(Me.CheckBoxTab4LinkAbsoluteURL)
        Me.GroupBoxTab4HtmlOutput.Controls.Add(Me.LabelSettingTab4_1)
        Me.GroupBoxTab4HtmlOutput.Controls.Add(Me.ComboBoxTab4Style)
        Me.GroupBoxTab4HtmlOutput.Controls.Add(Me.CheckBoxTab4LinkFile)
        Me.GroupBoxTab4HtmlOutput.Controls.Add(Me.CheckBoxTab4LinkFolder)
        Me.GroupBoxTab4HtmlOutput.Location = New System.Drawing.Point(10, 68)
        Me.GroupBoxTab4HtmlOutput.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxTab4HtmlOutput.Name = "GroupBoxTab4HtmlOutput"
        Me.GroupBoxTab4HtmlOutput.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBoxTab4HtmlOutput.Size = New System.Drawing.Size(336, 115)
        Me.GroupBoxTab4HtmlOutput.TabIndex = 5
        Me.GroupBoxTab4HtmlOutput.TabStop = False
        '
        'CheckBoxTab4LinkAbsoluteURL
        '
        Me.CheckBoxTab4LinkAbsoluteURL.AutoSize = True
        Me.CheckBoxTab4LinkAbsoluteURL.Location = New System.Drawing.Point(12, 90)
        Me.CheckBoxTab4LinkAbsoluteURL.Name = "CheckBoxTab4LinkAbsoluteURL"
        Me.CheckBoxTab4LinkAbsoluteURL.Size = New System.Drawing.Size(207, 22)
        Me.CheckBoxTab4LinkAbsoluteURL.TabIndex = 5
        Me.CheckBoxTab4LinkAbsoluteURL.Text = "リンク先のURLを絶対パスにする"
        Me.CheckBoxTab4LinkAbsoluteURL.UseVisualStyleBackColor = True
        '
        'LabelSettingTab4_1
        '
        Me.LabelSettingTab4_1.AutoSize = True
        Me.LabelSettingTab4_1.Location = New System.Drawing.Point(9, 20)
        Me.LabelSettingTab4_1.Name = "LabelSettingTab4_1"
        Me.LabelSettingTab4_1.Size = New System.Drawing.Size(68, 18)
        Me.LabelSettingTab4_1.TabIndex = 4
        Me.LabelSettingTab4_1.Text = "スタイル："
        '
        'ComboBoxTab4Style
        '
        Me.ComboBoxTab4Style.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ComboBoxTab4Style.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTab4Style.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ComboBoxTab4Style.Location = New System.Drawing.Point(77, 17)
        Me.ComboBoxTab4Style.Name = "ComboBoxTab4Style"
        Me.ComboBoxTab4Style.Size = New System.Drawing.Size(243, 26)
        Me.ComboBoxTab4Style.Sorted = True
        Me.ComboBoxTab4Style.TabIndex = 2
        '
        'CheckBoxTab4LinkFile
        '
        Me.CheckBoxTab4LinkFile.AutoSize = True
        Me.CheckBoxTab4LinkFile.Location = New System.Drawing.Point(12, 70)
        Me.CheckBoxTab4LinkFile.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab4LinkFile.Name = "CheckBoxTab4LinkFile"
        Me.CheckBoxTab4LinkFile.Size = New System.Drawing.Size(171, 22)
        Me.CheckBoxTab4LinkFile.TabIndex = 4
        Me.CheckBoxTab4LinkFile.Text = "ファイルにリンクをつける"
        Me.CheckBoxTab4LinkFile.UseVisualStyleBackColor = True
        '
        'CheckBoxTab4LinkFolder
        '
        Me.CheckBoxTab4LinkFolder.AutoSize = True
        Me.CheckBoxTab4LinkFolder.Location = New System.Drawing.Point(12, 50)
        Me.CheckBoxTab4LinkFolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab4LinkFolder.Name = "CheckBoxTab4LinkFolder"
        Me.CheckBoxTab4LinkFolder.Size = New System.Drawing.Size(171, 22)
        Me.CheckBoxTab4LinkFolder.TabIndex = 3
        Me.CheckBoxTab4LinkFolder.Text = "フォルダにリンクをつける"
        Me.CheckBoxTab4LinkFolder.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5EnableSendTo)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5EnableFileNameCopy)
        Me.TabPage5.Controls.Add(Me.PanelTab5_1)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5LastLocation)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5OpenResult)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5EnableFileFilter)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5CheckAllSubFolder)
        Me.TabPage5.Controls.Add(Me.CheckBoxTab5IncludeHidden)
        Me.TabPage5.Location = New System.Drawing.Point(4, 24)
        Me.TabPage5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPage5.Size = New System.Drawing.Size(357, 187)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "その他"
        '
        'CheckBoxTab5EnableFileNameCopy
        '
        Me.CheckBoxTab5EnableFileNameCopy.AutoSize = True
        Me.CheckBoxTab5EnableFileNameCopy.Location = New System.Drawing.Point(10, 92)
        Me.CheckBoxTab5EnableFileNameCopy.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5EnableFileNameCopy.Name = "CheckBoxTab5EnableFileNameCopy"
        Me.CheckBoxTab5EnableFileNameCopy.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxTab5EnableFileNameCopy.TabIndex = 5
        Me.CheckBoxTab5EnableFileNameCopy.Text = "ファイル名コピーを使用する"
        Me.CheckBoxTab5EnableFileNameCopy.UseVisualStyleBackColor = True
        '
        'PanelTab5_1
        '
        Me.PanelTab5_1.Controls.Add(Me.LabelTab5_1)
        Me.PanelTab5_1.Controls.Add(Me.LabelTab5_2)
        Me.PanelTab5_1.Controls.Add(Me.TextBoxTab5HierarchyLimit)
        Me.PanelTab5_1.Location = New System.Drawing.Point(165, 27)
        Me.PanelTab5_1.Name = "PanelTab5_1"
        Me.PanelTab5_1.Size = New System.Drawing.Size(143, 26)
        Me.PanelTab5_1.TabIndex = 2
        '
        'LabelTab5_1
        '
        Me.LabelTab5_1.AutoSize = True
        Me.LabelTab5_1.Location = New System.Drawing.Point(3, 3)
        Me.LabelTab5_1.Name = "LabelTab5_1"
        Me.LabelTab5_1.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab5_1.TabIndex = 0
        Me.LabelTab5_1.Text = "（最大"
        '
        'LabelTab5_2
        '
        Me.LabelTab5_2.AutoSize = True
        Me.LabelTab5_2.Location = New System.Drawing.Point(84, 3)
        Me.LabelTab5_2.Name = "LabelTab5_2"
        Me.LabelTab5_2.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab5_2.TabIndex = 0
        Me.LabelTab5_2.Text = "階層）"
        '
        'TextBoxTab5HierarchyLimit
        '
        Me.TextBoxTab5HierarchyLimit.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.TextBoxTab5HierarchyLimit.Location = New System.Drawing.Point(50, 0)
        Me.TextBoxTab5HierarchyLimit.MaxLength = 2
        Me.TextBoxTab5HierarchyLimit.Name = "TextBoxTab5HierarchyLimit"
        Me.TextBoxTab5HierarchyLimit.Size = New System.Drawing.Size(28, 25)
        Me.TextBoxTab5HierarchyLimit.TabIndex = 1
        Me.TextBoxTab5HierarchyLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBoxTab5HierarchyLimit.WordWrap = False
        '
        'CheckBoxTab5LastLocation
        '
        Me.CheckBoxTab5LastLocation.AutoSize = True
        Me.CheckBoxTab5LastLocation.Location = New System.Drawing.Point(10, 50)
        Me.CheckBoxTab5LastLocation.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5LastLocation.Name = "CheckBoxTab5LastLocation"
        Me.CheckBoxTab5LastLocation.Size = New System.Drawing.Size(171, 22)
        Me.CheckBoxTab5LastLocation.TabIndex = 3
        Me.CheckBoxTab5LastLocation.Text = "前回の表示位置を記憶する"
        Me.CheckBoxTab5LastLocation.UseVisualStyleBackColor = True
        '
        'CheckBoxTab5OpenResult
        '
        Me.CheckBoxTab5OpenResult.AutoSize = True
        Me.CheckBoxTab5OpenResult.Location = New System.Drawing.Point(10, 134)
        Me.CheckBoxTab5OpenResult.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5OpenResult.Name = "CheckBoxTab5OpenResult"
        Me.CheckBoxTab5OpenResult.Size = New System.Drawing.Size(255, 22)
        Me.CheckBoxTab5OpenResult.TabIndex = 7
        Me.CheckBoxTab5OpenResult.Text = "一覧作成後に関連付けされたソフトで開く"
        Me.CheckBoxTab5OpenResult.UseVisualStyleBackColor = True
        '
        'CheckBoxTab5EnableFileFilter
        '
        Me.CheckBoxTab5EnableFileFilter.AutoSize = True
        Me.CheckBoxTab5EnableFileFilter.Location = New System.Drawing.Point(10, 71)
        Me.CheckBoxTab5EnableFileFilter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5EnableFileFilter.Name = "CheckBoxTab5EnableFileFilter"
        Me.CheckBoxTab5EnableFileFilter.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxTab5EnableFileFilter.TabIndex = 4
        Me.CheckBoxTab5EnableFileFilter.Text = "ファイルフィルタを使用する"
        Me.CheckBoxTab5EnableFileFilter.UseVisualStyleBackColor = True
        '
        'CheckBoxTab5CheckAllSubFolder
        '
        Me.CheckBoxTab5CheckAllSubFolder.AutoSize = True
        Me.CheckBoxTab5CheckAllSubFolder.Location = New System.Drawing.Point(10, 29)
        Me.CheckBoxTab5CheckAllSubFolder.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5CheckAllSubFolder.Name = "CheckBoxTab5CheckAllSubFolder"
        Me.CheckBoxTab5CheckAllSubFolder.Size = New System.Drawing.Size(159, 22)
        Me.CheckBoxTab5CheckAllSubFolder.TabIndex = 1
        Me.CheckBoxTab5CheckAllSubFolder.Text = "サブフォルダも調査する"
        Me.CheckBoxTab5CheckAllSubFolder.UseVisualStyleBackColor = True
        '
        'CheckBoxTab5IncludeHidden
        '
        Me.CheckBoxTab5IncludeHidden.AutoSize = True
        Me.CheckBoxTab5IncludeHidden.Location = New System.Drawing.Point(10, 8)
        Me.CheckBoxTab5IncludeHidden.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5IncludeHidden.Name = "CheckBoxTab5IncludeHidden"
        Me.CheckBoxTab5IncludeHidden.Size = New System.Drawing.Size(267, 22)
        Me.CheckBoxTab5IncludeHidden.TabIndex = 0
        Me.CheckBoxTab5IncludeHidden.Text = "隠し属性のファイルやフォルダも一覧にする"
        Me.CheckBoxTab5IncludeHidden.UseVisualStyleBackColor = True
        '
        'ButtonVersion
        '
        Me.ButtonVersion.Location = New System.Drawing.Point(6, 225)
        Me.ButtonVersion.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonVersion.Name = "ButtonVersion"
        Me.ButtonVersion.Size = New System.Drawing.Size(80, 25)
        Me.ButtonVersion.TabIndex = 15
        Me.ButtonVersion.Text = "バージョン"
        Me.ButtonVersion.UseVisualStyleBackColor = True
        '
        'ButtonInit
        '
        Me.ButtonInit.Location = New System.Drawing.Point(92, 225)
        Me.ButtonInit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonInit.Name = "ButtonInit"
        Me.ButtonInit.Size = New System.Drawing.Size(85, 25)
        Me.ButtonInit.TabIndex = 16
        Me.ButtonInit.Text = "初期化"
        Me.ButtonInit.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(183, 225)
        Me.ButtonCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(85, 25)
        Me.ButtonCancel.TabIndex = 17
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonSave
        '
        Me.ButtonSave.Location = New System.Drawing.Point(274, 225)
        Me.ButtonSave.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(85, 25)
        Me.ButtonSave.TabIndex = 18
        Me.ButtonSave.Text = "保存"
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'CheckBoxTab5EnableSendTo
        '
        Me.CheckBoxTab5EnableSendTo.AutoSize = True
        Me.CheckBoxTab5EnableSendTo.Location = New System.Drawing.Point(10, 113)
        Me.CheckBoxTab5EnableSendTo.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CheckBoxTab5EnableSendTo.Name = "CheckBoxTab5EnableSendTo"
        Me.CheckBoxTab5EnableSendTo.Size = New System.Drawing.Size(183, 22)
        Me.CheckBoxTab5EnableSendTo.TabIndex = 6
        Me.CheckBoxTab5EnableSendTo.Text = "「送る」メニューに登録する"
        Me.CheckBoxTab5EnableSendTo.UseVisualStyleBackColor = True
        '
        'FormSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(365, 259)
        Me.Controls.Add(Me.ButtonSave)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonInit)
        Me.Controls.Add(Me.ButtonVersion)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "FormSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "WinTree.NETの設定"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.PanelTab3_3.ResumeLayout(False)
        Me.PanelTab3_2.ResumeLayout(False)
        Me.PanelTab3_2.PerformLayout()
        Me.PanelTab3_1.ResumeLayout(False)
        Me.PanelTab3_1.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.GroupBoxTab4HtmlOutput.ResumeLayout(False)
        Me.GroupBoxTab4HtmlOutput.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.PanelTab5_1.ResumeLayout(False)
        Me.PanelTab5_1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonVersion As System.Windows.Forms.Button
    Friend WithEvents ButtonInit As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents CheckBoxTab1Attribute As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1FileVersion As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1UpdateTime As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1CreateTime As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1Size As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1MD5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1UpdateDate As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1CreateDate As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1FileName As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTab2_1 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab2_2 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTab2DescendingOrder As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2AscendingOrder As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2UpdateDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2CreateDate As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2Size As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2Extension As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab2FileName As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxTab2CaseInsensitive As System.Windows.Forms.CheckBox
    Friend WithEvents TextBoxTab3MaxColumn As System.Windows.Forms.TextBox
    Friend WithEvents LabelSettingTab3_9 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_7 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_6 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_5 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_3 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTab3Mergin As System.Windows.Forms.TextBox
    Friend WithEvents LabelSettingTab3_4 As System.Windows.Forms.Label
    Friend WithEvents LabelSettingTab3_2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTab3SizeColumns As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonTab3BorderFull As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab3BorderHalf As System.Windows.Forms.RadioButton
    Friend WithEvents LabelSettingTab3_8 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonTab3DisplayCompactSize As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab3DisplayNormalSize As System.Windows.Forms.RadioButton
    Friend WithEvents PanelTab3_1 As System.Windows.Forms.Panel
    Friend WithEvents PanelTab3_2 As System.Windows.Forms.Panel
    Friend WithEvents ButtonTab3BorderDetail As System.Windows.Forms.Button
    Friend WithEvents PanelTab3_3 As System.Windows.Forms.Panel
    Friend WithEvents RadioButtonTab3Style4 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab3Style3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab3Style2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab3Style1 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxTab5OpenResult As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab5EnableFileFilter As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab5CheckAllSubFolder As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab5IncludeHidden As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxTab4HtmlOutput As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxTab4LinkFile As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab4LinkFolder As System.Windows.Forms.CheckBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxTab5LastLocation As System.Windows.Forms.CheckBox
    Friend WithEvents LabelSettingTab4_1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTab4Style As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxTab1Dimension As System.Windows.Forms.CheckBox
    Friend WithEvents RadioButtonTab4CsvOutput As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab4TextOutput As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonTab4HtmlOutput As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxTab4LinkAbsoluteURL As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1SHA256 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab1SHA1 As System.Windows.Forms.CheckBox
    Friend WithEvents LabelTab5_2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTab5HierarchyLimit As System.Windows.Forms.TextBox
    Friend WithEvents LabelTab5_1 As System.Windows.Forms.Label
    Friend WithEvents PanelTab5_1 As System.Windows.Forms.Panel
    Friend WithEvents CheckBoxTab5EnableFileNameCopy As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxTab5EnableSendTo As System.Windows.Forms.CheckBox
End Class
