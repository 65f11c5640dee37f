''' <summary>
''' A dialog for editing two sets of five tree-drawing pieces (vertical, space, branch, border,
''' tip), one set per tab, with a live sample tree for each set. A caller loads both sets with
''' setItem, and the Shown handler builds the first previews. After that, every TextChanged on a
''' tab's five boxes rebuilds that tab's RichTextBox through Example_Create. ButtonInit restores the
''' default sets, and OK or Cancel only sets DialogResult and closes, so the edited values stay in
''' the text boxes. Handlers are detached around bulk assignments so each of the ten writes does not
''' rebuild a preview.
''' </summary>
Public Class FormBorder

    ''''------------------------------------------------------------------------
    Public Sub setItem(ByVal halfVertical As String, _
                       ByVal halfSpace As String, _
                       ByVal halfBranch As String, _
                       ByVal halfBorder As String, _
                       ByVal halfTip As String, _
                       ByVal fullVertical As String, _
                       ByVal fullSpace As String, _
                       ByVal fullBranch As String, _
                       ByVal fullBorder As String, _
                       ByVal fullTip As String)

        ' Detach every TextChanged handler first, so the ten assignments below do not each rebuild
        ' a preview through Example_Create.
        RemoveHandler TextBoxTab1Vertical.TextChanged, AddressOf TextBoxTab1Vertical_TextChanged
        RemoveHandler TextBoxTab1Space.TextChanged, AddressOf TextBoxTab1Space_TextChanged
        RemoveHandler TextBoxTab1Branch.TextChanged, AddressOf TextBoxTab1Branch_TextChanged
        RemoveHandler TextBoxTab1Border.TextChanged, AddressOf TextBoxTab1Border_TextChanged
        RemoveHandler TextBoxTab1Tip.TextChanged, AddressOf TextBoxTab1Tip_TextChanged

        RemoveHandler TextBoxTab2Vertical.TextChanged, AddressOf TextBoxTab2Vertical_TextChanged
        RemoveHandler TextBoxTab2Space.TextChanged, AddressOf TextBoxTab2Space_TextChanged
        RemoveHandler TextBoxTab2Branch.TextChanged, AddressOf TextBoxTab2Branch_TextChanged
        RemoveHandler TextBoxTab2Border.TextChanged, AddressOf TextBoxTab2Border_TextChanged
        RemoveHandler TextBoxTab2Tip.TextChanged, AddressOf TextBoxTab2Tip_TextChanged

        ' The five half-width parameters go to the tab 1 boxes and the five full-width parameters
        ' to the tab 2 boxes. setItem itself does not refresh the previews; they show these values
        ' only once the Shown handler or a later text change runs Example_Create.
        TextBoxTab1Vertical.Text = halfVertical
        TextBoxTab1Space.Text = halfSpace
        TextBoxTab1Branch.Text = halfBranch
        TextBoxTab1Border.Text = halfBorder
        TextBoxTab1Tip.Text = halfTip

        TextBoxTab2Vertical.Text = fullVertical
        TextBoxTab2Space.Text = fullSpace
        TextBoxTab2Branch.Text = fullBranch
        TextBoxTab2Border.Text = fullBorder
        TextBoxTab2Tip.Text = fullTip

        ' These handlers are also wired by the Handles clauses, so re-adding each one after its
        ' removal leaves exactly one subscription per box.
        AddHandler TextBoxTab1Vertical.TextChanged, AddressOf TextBoxTab1Vertical_TextChanged
        AddHandler TextBoxTab1Space.TextChanged, AddressOf TextBoxTab1Space_TextChanged
        AddHandler TextBoxTab1Branch.TextChanged, AddressOf TextBoxTab1Branch_TextChanged
        AddHandler TextBoxTab1Border.TextChanged, AddressOf TextBoxTab1Border_TextChanged
        AddHandler TextBoxTab1Tip.TextChanged, AddressOf TextBoxTab1Tip_TextChanged

        AddHandler TextBoxTab2Vertical.TextChanged, AddressOf TextBoxTab2Vertical_TextChanged
        AddHandler TextBoxTab2Space.TextChanged, AddressOf TextBoxTab2Space_TextChanged
        AddHandler TextBoxTab2Branch.TextChanged, AddressOf TextBoxTab2Branch_TextChanged
        AddHandler TextBoxTab2Border.TextChanged, AddressOf TextBoxTab2Border_TextChanged
        AddHandler TextBoxTab2Tip.TextChanged, AddressOf TextBoxTab2Tip_TextChanged
    End Sub
    ''''------------------------------------------------------------------------
    Private Sub FormBorder_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        
        ' The language option is set on both sample boxes before their first Text assignment, so
        ' every preview is drawn with the UI-font setting.
        RichTextBoxTab1Example.LanguageOption = RichTextBoxLanguageOptions.UIFonts
        RichTextBoxTab2Example.LanguageOption = RichTextBoxLanguageOptions.UIFonts

        ' Builds both previews from whatever the boxes hold at display time, which is the values
        ' from setItem when it was called first.
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)

    End Sub
    ''''------------------------------------------------------------------------
    Private Sub ButtonInit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInit.Click
        ' Detached for the same reason as in setItem: the defaults are written in bulk and the
        ' previews are rebuilt once at the end.
        RemoveHandler TextBoxTab1Vertical.TextChanged, AddressOf TextBoxTab1Vertical_TextChanged
        RemoveHandler TextBoxTab1Space.TextChanged, AddressOf TextBoxTab1Space_TextChanged
        RemoveHandler TextBoxTab1Branch.TextChanged, AddressOf TextBoxTab1Branch_TextChanged
        RemoveHandler TextBoxTab1Border.TextChanged, AddressOf TextBoxTab1Border_TextChanged
        RemoveHandler TextBoxTab1Tip.TextChanged, AddressOf TextBoxTab1Tip_TextChanged

        RemoveHandler TextBoxTab2Vertical.TextChanged, AddressOf TextBoxTab2Vertical_TextChanged
        RemoveHandler TextBoxTab2Space.TextChanged, AddressOf TextBoxTab2Space_TextChanged
        RemoveHandler TextBoxTab2Branch.TextChanged, AddressOf TextBoxTab2Branch_TextChanged
        RemoveHandler TextBoxTab2Border.TextChanged, AddressOf TextBoxTab2Border_TextChanged
        RemoveHandler TextBoxTab2Tip.TextChanged, AddressOf TextBoxTab2Tip_TextChanged

        ' Tab 1 defaults are plain ASCII, three bytes per indent piece and a one-byte dash border.
        ' Tab 2 uses box-drawing characters, which take two bytes in Shift-JIS, so "│ " is 3 bytes
        ' and lines up with the 3-byte "   " space piece.
        TextBoxTab1Vertical.Text = "|  "
        TextBoxTab1Space.Text = "   "
        TextBoxTab1Branch.Text = "|- "
        TextBoxTab1Border.Text = "-"
        TextBoxTab1Tip.Text = "+- "
        TextBoxTab2Vertical.Text = "│ "
        TextBoxTab2Space.Text = "   "
        TextBoxTab2Branch.Text = "├ "
        TextBoxTab2Border.Text = "─"
        TextBoxTab2Tip.Text = "└ "

        AddHandler TextBoxTab1Vertical.TextChanged, AddressOf TextBoxTab1Vertical_TextChanged
        AddHandler TextBoxTab1Space.TextChanged, AddressOf TextBoxTab1Space_TextChanged
        AddHandler TextBoxTab1Branch.TextChanged, AddressOf TextBoxTab1Branch_TextChanged
        AddHandler TextBoxTab1Border.TextChanged, AddressOf TextBoxTab1Border_TextChanged
        AddHandler TextBoxTab1Tip.TextChanged, AddressOf TextBoxTab1Tip_TextChanged

        AddHandler TextBoxTab2Vertical.TextChanged, AddressOf TextBoxTab2Vertical_TextChanged
        AddHandler TextBoxTab2Space.TextChanged, AddressOf TextBoxTab2Space_TextChanged
        AddHandler TextBoxTab2Branch.TextChanged, AddressOf TextBoxTab2Branch_TextChanged
        AddHandler TextBoxTab2Border.TextChanged, AddressOf TextBoxTab2Border_TextChanged
        AddHandler TextBoxTab2Tip.TextChanged, AddressOf TextBoxTab2Tip_TextChanged

        ' Rebuilt explicitly, since no TextChanged handler was attached while the defaults were
        ' written.
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)

    End Sub
    ''''------------------------------------------------------------------------
    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        ' DialogResult is set before Close, so a caller using ShowDialog receives Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click
        ' Same sequence as Cancel but returns OK. Nothing is copied out here; the values remain
        ' readable from the text boxes.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab1Vertical_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab1Vertical.TextChanged
        ' Each tab 1 handler rebuilds the whole preview from all five tab 1 boxes, not only the
        ' box that changed.
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab1Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab1Space.TextChanged
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab1Branch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab1Branch.TextChanged
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab1Border_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab1Border.TextChanged
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab1Tip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab1Tip.TextChanged
        RichTextBoxTab1Example.Text = Example_Create(TextBoxTab1Vertical.Text, TextBoxTab1Space.Text, TextBoxTab1Branch.Text, TextBoxTab1Border.Text, TextBoxTab1Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab2Vertical_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab2Vertical.TextChanged
        ' Tab 2 handlers mirror tab 1 but read only the tab 2 boxes and write only
        ' RichTextBoxTab2Example.
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab2Space_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab2Space.TextChanged
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab2Branch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab2Branch.TextChanged
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab2Border_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab2Border.TextChanged
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Sub TextBoxTab2Tip_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTab2Tip.TextChanged
        RichTextBoxTab2Example.Text = Example_Create(TextBoxTab2Vertical.Text, TextBoxTab2Space.Text, TextBoxTab2Branch.Text, TextBoxTab2Border.Text, TextBoxTab2Tip.Text)
    End Sub

    ''''------------------------------------------------------------------------
    Private Function Example_Create(ByVal vertical As String, ByVal space As String, ByVal branch As String, ByVal border As String, ByVal tip As String) As String

        ' Shift-JIS byte counts serve as display width: ASCII characters count 1 and full-width or
        ' box-drawing characters count 2.
        Dim sjisEnc As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift-JIS")
        Dim result As String = ""
        Dim ex_root As String = "Root"
        ' The sample has three levels. Directory is a top-level branch, and Sub Directory sits
        ' under it as vertical plus tip. The two File lines go one level deeper as vertical plus
        ' space plus branch or tip, and the final top-level File closes with the tip alone.
        Dim ex_dir As String = branch & "Directory"
        Dim ex_subdir As String = vertical & tip & "Sub Directory"
        Dim ex_file As String = vertical & space & branch & "File"
        Dim ex_subfile As String = vertical & space & tip & "File"
        Dim ex_tail As String = tip & "File"
        ' Holds the largest Shift-JIS byte count among the six sample lines, which becomes the
        ' width of the border rule.
        Dim length As Integer = 0
        Dim cnt As Integer

        '''最長の文字列を求める
        length = sjisEnc.GetByteCount(ex_root)
        ' With the tab 1 defaults, ex_subdir is "|  " + "+- " + "Sub Directory" = 3 + 3 + 13 = 19
        ' bytes, the longest line. ex_file is only 3 + 3 + 3 + 4 = 13 bytes. The tab 2 defaults
        ' also give 19.
        If length < sjisEnc.GetByteCount(ex_dir) Then
            length = sjisEnc.GetByteCount(ex_dir)
        End If
        If length < sjisEnc.GetByteCount(ex_subdir) Then
            length = sjisEnc.GetByteCount(ex_subdir)
        End If
        If length < sjisEnc.GetByteCount(ex_file) Then
            length = sjisEnc.GetByteCount(ex_file)
        End If
        If length < sjisEnc.GetByteCount(ex_subfile) Then
            length = sjisEnc.GetByteCount(ex_subfile)
        End If
        If length < sjisEnc.GetByteCount(ex_tail) Then
            length = sjisEnc.GetByteCount(ex_tail)
        End If

        '''罫線
        Dim buf As Integer
        ' An empty or Nothing border skips the rule entirely. This also keeps the loop step below
        ' from being zero, and the result still begins with a newline, so the first preview line
        ' is blank.
        If Not (String.IsNullOrEmpty(border)) Then
            buf = sjisEnc.GetByteCount(border)
            ' The loop adds one border copy per step of its byte width until the rule covers
            ' length. With "-" and length 19, cnt runs 0 to 18, giving 19 dashes. With the 2-byte
            ' "─", cnt runs 0, 2 … 18, giving 10 copies, 20 bytes, one past an odd length.
            For cnt = 0 To length - 1 Step buf
                result = result & border
            Next
        End If


        ' The rule line comes first, followed by the six sample lines in tree order, joined with
        ' Environment.NewLine and with no trailing newline.
        Return result + Environment.NewLine + ex_root + Environment.NewLine + _
                        ex_dir + Environment.NewLine + ex_subdir + Environment.NewLine + _
                        ex_file + Environment.NewLine + ex_subfile + Environment.NewLine + _
                        ex_tail
    End Function
End Class
