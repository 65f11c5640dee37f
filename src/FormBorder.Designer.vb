<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormBorder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormBorder))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.RichTextBoxTab1Example = New System.Windows.Forms.RichTextBox()
        Me.TextBoxTab1Border = New System.Windows.Forms.TextBox()
        Me.TextBoxTab1Space = New System.Windows.Forms.TextBox()
        Me.TextBoxTab1Tip = New System.Windows.Forms.TextBox()
        Me.TextBoxTab1Branch = New System.Windows.Forms.TextBox()
        Me.TextBoxTab1Vertical = New System.Windows.Forms.TextBox()
        Me.LabelTab1_4 = New System.Windows.Forms.Label()
        Me.LabelTab1_2 = New System.Windows.Forms.Label()
        Me.LabelTab1_5 = New System.Windows.Forms.Label()
        Me.LabelTab1_3 = New System.Windows.Forms.Label()
        Me.LabelTab1_1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.RichTextBoxTab2Example = New System.Windows.Forms.RichTextBox()
        Me.TextBoxTab2Border = New System.Windows.Forms.TextBox()
        Me.TextBoxTab2Space = New System.Windows.Forms.TextBox()
        Me.TextBoxTab2Tip = New System.Windows.Forms.TextBox()
        Me.TextBoxTab2Branch = New System.Windows.Forms.TextBox()
        Me.TextBoxTab2Vertical = New System.Windows.Forms.TextBox()
        Me.LabelTab2_4 = New System.Windows.Forms.Label()
        Me.LabelTab2_2 = New System.Windows.Forms.Label()
        Me.LabelTab2_5 = New System.Windows.Forms.Label()
        Me.LabelTab2_3 = New System.Windows.Forms.Label()
        Me.LabelTab2_1 = New System.Windows.Forms.Label()
        Me.ButtonInit = New System.Windows.Forms.Button()
        Me.ButtonCancel = New System.Windows.Forms.Button()
        Me.ButtonOK = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.ItemSize = New System.Drawing.Size(70, 20)
        Me.TabControl1.Location = New System.Drawing.Point(1, 2)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(254, 258)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.RichTextBoxTab1Example)
        Me.TabPage1.Controls.Add(Me.TextBoxTab1Border)
        Me.TabPage1.Controls.Add(Me.TextBoxTab1Space)
        Me.TabPage1.Controls.Add(Me.TextBoxTab1Tip)
        Me.TabPage1.Controls.Add(Me.TextBoxTab1Branch)
        Me.TabPage1.Controls.Add(Me.TextBoxTab1Vertical)
        Me.TabPage1.Controls.Add(Me.LabelTab1_4)
        Me.TabPage1.Controls.Add(Me.LabelTab1_2)
        Me.TabPage1.Controls.Add(Me.LabelTab1_5)
        Me.TabPage1.Controls.Add(Me.LabelTab1_3)
        Me.TabPage1.Controls.Add(Me.LabelTab1_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage1.Size = New System.Drawing.Size(246, 230)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "半角"
        '
        'RichTextBoxTab1Example
        '
        Me.RichTextBoxTab1Example.BackColor = System.Drawing.SystemColors.ControlLight
        Me.RichTextBoxTab1Example.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBoxTab1Example.Location = New System.Drawing.Point(3, 103)
        Me.RichTextBoxTab1Example.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RichTextBoxTab1Example.Name = "RichTextBoxTab1Example"
        Me.RichTextBoxTab1Example.ReadOnly = True
        Me.RichTextBoxTab1Example.Size = New System.Drawing.Size(239, 120)
        Me.RichTextBoxTab1Example.TabIndex = 6
        Me.RichTextBoxTab1Example.TabStop = False
        Me.RichTextBoxTab1Example.Text = ""
        '
        'TextBoxTab1Border
        '
        Me.TextBoxTab1Border.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab1Border.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBoxTab1Border.Location = New System.Drawing.Point(152, 40)
        Me.TextBoxTab1Border.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab1Border.MaxLength = 6
        Me.TextBoxTab1Border.Name = "TextBoxTab1Border"
        Me.TextBoxTab1Border.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab1Border.TabIndex = 4
        Me.TextBoxTab1Border.WordWrap = False
        '
        'TextBoxTab1Space
        '
        Me.TextBoxTab1Space.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab1Space.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBoxTab1Space.Location = New System.Drawing.Point(152, 10)
        Me.TextBoxTab1Space.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab1Space.MaxLength = 6
        Me.TextBoxTab1Space.Name = "TextBoxTab1Space"
        Me.TextBoxTab1Space.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab1Space.TabIndex = 3
        Me.TextBoxTab1Space.WordWrap = False
        '
        'TextBoxTab1Tip
        '
        Me.TextBoxTab1Tip.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab1Tip.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBoxTab1Tip.Location = New System.Drawing.Point(47, 70)
        Me.TextBoxTab1Tip.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab1Tip.MaxLength = 6
        Me.TextBoxTab1Tip.Name = "TextBoxTab1Tip"
        Me.TextBoxTab1Tip.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab1Tip.TabIndex = 2
        Me.TextBoxTab1Tip.WordWrap = False
        '
        'TextBoxTab1Branch
        '
        Me.TextBoxTab1Branch.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab1Branch.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBoxTab1Branch.Location = New System.Drawing.Point(47, 40)
        Me.TextBoxTab1Branch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab1Branch.MaxLength = 6
        Me.TextBoxTab1Branch.Name = "TextBoxTab1Branch"
        Me.TextBoxTab1Branch.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab1Branch.TabIndex = 1
        Me.TextBoxTab1Branch.WordWrap = False
        '
        'TextBoxTab1Vertical
        '
        Me.TextBoxTab1Vertical.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab1Vertical.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.TextBoxTab1Vertical.Location = New System.Drawing.Point(47, 10)
        Me.TextBoxTab1Vertical.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab1Vertical.MaxLength = 6
        Me.TextBoxTab1Vertical.Name = "TextBoxTab1Vertical"
        Me.TextBoxTab1Vertical.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab1Vertical.TabIndex = 0
        Me.TextBoxTab1Vertical.WordWrap = False
        '
        'LabelTab1_4
        '
        Me.LabelTab1_4.AutoSize = True
        Me.LabelTab1_4.Location = New System.Drawing.Point(111, 43)
        Me.LabelTab1_4.Name = "LabelTab1_4"
        Me.LabelTab1_4.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab1_4.TabIndex = 4
        Me.LabelTab1_4.Text = "罫線："
        '
        'LabelTab1_2
        '
        Me.LabelTab1_2.AutoSize = True
        Me.LabelTab1_2.Location = New System.Drawing.Point(111, 13)
        Me.LabelTab1_2.Name = "LabelTab1_2"
        Me.LabelTab1_2.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab1_2.TabIndex = 3
        Me.LabelTab1_2.Text = "空白："
        '
        'LabelTab1_5
        '
        Me.LabelTab1_5.AutoSize = True
        Me.LabelTab1_5.Location = New System.Drawing.Point(6, 73)
        Me.LabelTab1_5.Name = "LabelTab1_5"
        Me.LabelTab1_5.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab1_5.TabIndex = 2
        Me.LabelTab1_5.Text = "先端："
        '
        'LabelTab1_3
        '
        Me.LabelTab1_3.AutoSize = True
        Me.LabelTab1_3.Location = New System.Drawing.Point(6, 43)
        Me.LabelTab1_3.Name = "LabelTab1_3"
        Me.LabelTab1_3.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab1_3.TabIndex = 1
        Me.LabelTab1_3.Text = "分岐："
        '
        'LabelTab1_1
        '
        Me.LabelTab1_1.AutoSize = True
        Me.LabelTab1_1.Location = New System.Drawing.Point(6, 13)
        Me.LabelTab1_1.Name = "LabelTab1_1"
        Me.LabelTab1_1.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab1_1.TabIndex = 0
        Me.LabelTab1_1.Text = "縦線："
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.RichTextBoxTab2Example)
        Me.TabPage2.Controls.Add(Me.TextBoxTab2Border)
        Me.TabPage2.Controls.Add(Me.TextBoxTab2Space)
        Me.TabPage2.Controls.Add(Me.TextBoxTab2Tip)
        Me.TabPage2.Controls.Add(Me.TextBoxTab2Branch)
        Me.TabPage2.Controls.Add(Me.TextBoxTab2Vertical)
        Me.TabPage2.Controls.Add(Me.LabelTab2_4)
        Me.TabPage2.Controls.Add(Me.LabelTab2_2)
        Me.TabPage2.Controls.Add(Me.LabelTab2_5)
        Me.TabPage2.Controls.Add(Me.LabelTab2_3)
        Me.TabPage2.Controls.Add(Me.LabelTab2_1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TabPage2.Size = New System.Drawing.Size(246, 230)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "全角"
        '
        'RichTextBoxTab2Example
        '
        Me.RichTextBoxTab2Example.BackColor = System.Drawing.SystemColors.ControlLight
        Me.RichTextBoxTab2Example.Font = New System.Drawing.Font("ＭＳ ゴシック", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RichTextBoxTab2Example.Location = New System.Drawing.Point(3, 103)
        Me.RichTextBoxTab2Example.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.RichTextBoxTab2Example.Name = "RichTextBoxTab2Example"
        Me.RichTextBoxTab2Example.ReadOnly = True
        Me.RichTextBoxTab2Example.Size = New System.Drawing.Size(239, 120)
        Me.RichTextBoxTab2Example.TabIndex = 6
        Me.RichTextBoxTab2Example.TabStop = False
        Me.RichTextBoxTab2Example.Text = ""
        '
        'TextBoxTab2Border
        '
        Me.TextBoxTab2Border.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab2Border.Location = New System.Drawing.Point(152, 40)
        Me.TextBoxTab2Border.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab2Border.MaxLength = 6
        Me.TextBoxTab2Border.Name = "TextBoxTab2Border"
        Me.TextBoxTab2Border.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab2Border.TabIndex = 4
        Me.TextBoxTab2Border.WordWrap = False
        '
        'TextBoxTab2Space
        '
        Me.TextBoxTab2Space.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab2Space.Location = New System.Drawing.Point(152, 10)
        Me.TextBoxTab2Space.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab2Space.MaxLength = 6
        Me.TextBoxTab2Space.Name = "TextBoxTab2Space"
        Me.TextBoxTab2Space.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab2Space.TabIndex = 3
        Me.TextBoxTab2Space.WordWrap = False
        '
        'TextBoxTab2Tip
        '
        Me.TextBoxTab2Tip.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab2Tip.Location = New System.Drawing.Point(47, 70)
        Me.TextBoxTab2Tip.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab2Tip.MaxLength = 6
        Me.TextBoxTab2Tip.Name = "TextBoxTab2Tip"
        Me.TextBoxTab2Tip.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab2Tip.TabIndex = 2
        Me.TextBoxTab2Tip.WordWrap = False
        '
        'TextBoxTab2Branch
        '
        Me.TextBoxTab2Branch.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab2Branch.Location = New System.Drawing.Point(47, 40)
        Me.TextBoxTab2Branch.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab2Branch.MaxLength = 6
        Me.TextBoxTab2Branch.Name = "TextBoxTab2Branch"
        Me.TextBoxTab2Branch.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab2Branch.TabIndex = 1
        Me.TextBoxTab2Branch.WordWrap = False
        '
        'TextBoxTab2Vertical
        '
        Me.TextBoxTab2Vertical.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.TextBoxTab2Vertical.Location = New System.Drawing.Point(47, 10)
        Me.TextBoxTab2Vertical.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TextBoxTab2Vertical.MaxLength = 6
        Me.TextBoxTab2Vertical.Name = "TextBoxTab2Vertical"
        Me.TextBoxTab2Vertical.Size = New System.Drawing.Size(58, 25)
        Me.TextBoxTab2Vertical.TabIndex = 0
        Me.TextBoxTab2Vertical.WordWrap = False
        '
        'LabelTab2_4
        '
        Me.LabelTab2_4.AutoSize = True
        Me.LabelTab2_4.Location = New System.Drawing.Point(111, 43)
        Me.LabelTab2_4.Name = "LabelTab2_4"
        Me.LabelTab2_4.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab2_4.TabIndex = 14
        Me.LabelTab2_4.Text = "罫線："
        '
        'LabelTab2_2
        '
        Me.LabelTab2_2.AutoSize = True
        Me.LabelTab2_2.Location = New System.Drawing.Point(111, 13)
        Me.LabelTab2_2.Name = "LabelTab2_2"
        Me.LabelTab2_2.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab2_2.TabIndex = 13
        Me.LabelTab2_2.Text = "空白："
        '
        'LabelTab2_5
        '
        Me.LabelTab2_5.AutoSize = True
        Me.LabelTab2_5.Location = New System.Drawing.Point(6, 73)
        Me.LabelTab2_5.Name = "LabelTab2_5"
        Me.LabelTab2_5.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab2_5.TabIndex = 12
        Me.LabelTab2_5.Text = "先端："
        '
        'LabelTab2_3
        '
        Me.LabelTab2_3.AutoSize = True
        Me.LabelTab2_3.Location = New System.Drawing.Point(6, 43)
        Me.LabelTab2_3.Name = "LabelTab2_3"
        Me.LabelTab2_3.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab2_3.TabIndex = 11
        Me.LabelTab2_3.Text = "分岐："
        '
        'LabelTab2_1
        '
        Me.LabelTab2_1.AutoSize = True
        Me.LabelTab2_1.Location = New System.Drawing.Point(6, 13)
        Me.LabelTab2_1.Name = "LabelTab2_1"
        Me.LabelTab2_1.Size = New System.Drawing.Size(44, 18)
        Me.LabelTab2_1.TabIndex = 10
        Me.LabelTab2_1.Text = "縦線："
        '
        'ButtonInit
        '
        Me.ButtonInit.Location = New System.Drawing.Point(7, 267)
        Me.ButtonInit.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonInit.Name = "ButtonInit"
        Me.ButtonInit.Size = New System.Drawing.Size(76, 25)
        Me.ButtonInit.TabIndex = 7
        Me.ButtonInit.Text = "初期化"
        Me.ButtonInit.UseVisualStyleBackColor = True
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Location = New System.Drawing.Point(89, 267)
        Me.ButtonCancel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(76, 25)
        Me.ButtonCancel.TabIndex = 8
        Me.ButtonCancel.Text = "キャンセル"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOK
        '
        Me.ButtonOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonOK.Location = New System.Drawing.Point(171, 267)
        Me.ButtonOK.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ButtonOK.Name = "ButtonOK"
        Me.ButtonOK.Size = New System.Drawing.Size(76, 25)
        Me.ButtonOK.TabIndex = 9
        Me.ButtonOK.Text = "OK"
        Me.ButtonOK.UseVisualStyleBackColor = True
        '
        'FormBorder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 18.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(254, 301)
        Me.Controls.Add(Me.ButtonOK)
        Me.Controls.Add(Me.ButtonCancel)
        Me.Controls.Add(Me.ButtonInit)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "FormBorder"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "罫線の設定"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ButtonInit As System.Windows.Forms.Button
    Friend WithEvents ButtonCancel As System.Windows.Forms.Button
    Friend WithEvents ButtonOK As System.Windows.Forms.Button
    Friend WithEvents RichTextBoxTab1Example As System.Windows.Forms.RichTextBox
    Friend WithEvents LabelTab1_1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTab1Border As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab1Space As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab1Tip As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab1Branch As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab1Vertical As System.Windows.Forms.TextBox
    Friend WithEvents LabelTab1_4 As System.Windows.Forms.Label
    Friend WithEvents LabelTab1_2 As System.Windows.Forms.Label
    Friend WithEvents LabelTab1_5 As System.Windows.Forms.Label
    Friend WithEvents LabelTab1_3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxTab2Border As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab2Space As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab2Tip As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab2Branch As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTab2Vertical As System.Windows.Forms.TextBox
    Friend WithEvents LabelTab2_4 As System.Windows.Forms.Label
    Friend WithEvents LabelTab2_2 As System.Windows.Forms.Label
    Friend WithEvents LabelTab2_5 As System.Windows.Forms.Label
    Friend WithEvents LabelTab2_3 As System.Windows.Forms.Label
    Friend WithEvents LabelTab2_1 As System.Windows.Forms.Label
    Friend WithEvents RichTextBoxTab2Example As System.Windows.Forms.RichTextBox
End Class
