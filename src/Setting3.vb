''' <summary>
''' Switches Form1 from Setting2's starting state to a working state. It enables navigation, save,
''' edit, search, font and map commands, disables the New commands, and shows optional family fields
''' and Label104 based on what the form currently holds. Because it reads text boxes and CheckBox12
''' and CheckBox13 as they are, it gives the right result only after those have been filled.
''' </summary>
Public Class Setting3
    Public Shared Sub SetDefault()

        With Form1
            .ContextMenuStrip2.Enabled = True
            .最初ToolStripButton.Enabled = True
            .最後ToolStripButton.Enabled = True
            .戻るToolStripButton.Enabled = True
            .進むToolStripButton.Enabled = True
            .連続戻ToolStripButton.Enabled = True
            .連続進ToolStripButton.Enabled = True
            .上書き保存SToolStripButton.Enabled = True
            .印刷ToolStripSplitButton1.Enabled = True
            .最新の情報に更新RToolStripMenuItem.Enabled = True
            .名前を付けて保存AToolStripMenuItem.Enabled = True
            .検索Button.Enabled = True
            .修正ToolStripButton.Enabled = True
            .修正ToolStripMenuItem.Enabled = True
            .追加ToolStripButton.Enabled = True
            .追加AToolStripMenuItem1.Enabled = True
            .追加ToolStripMenuItem.Enabled = True
            .削除DToolStripButton.Enabled = True
            .削除DToolStripMenuItem1.Enabled = True
            .フォントの変更FToolStripMenuItem.Enabled = True
            .フォントカラーCToolStripMenuItem.Enabled = True
            .地図Button.Enabled = True
            .ToolStripTextBox1.Enabled = True
            ' Button1 and Button2 stay disabled in this state too.
            .Button1.Enabled = False
            .Button2.Enabled = False
            .TabControl1.Enabled = True
            .CheckBox15.Enabled = True

            ' This is the reverse of Setting2: New is turned off once the working commands are on.
            .新規NToolStripButton.Enabled = False
            .新規NToolStripMenuItem1.Enabled = False
            .新規作成NToolStripMenuItem.Enabled = False
            .ToolStripButton4.Enabled = True
            ' The same weekend rule as in Setting2: 土 gives blue, 日 gives red, and anything else
            ' gives LabelText.
            With .Label153
                If .Text = "土" Then
                    .ForeColor = Color.Blue
                ElseIf .Text = "日" Then
                    .ForeColor = Color.Red
                Else
                    .ForeColor = My.Settings.LabelText
                End If
            End With
            ' Only an exactly empty string hides a field. A box holding a single space counts as
            ' filled and is shown with its label.
            If .配偶者TextBox.Text = "" Then
                .配偶者TextBox.Visible = False
                .Label21.Visible = False
            Else
                .配偶者TextBox.Visible = True
                .Label21.Visible = True
            End If

            If .子供1TextBox.Text = "" Then
                .子供1TextBox.Visible = False
                .Label27.Visible = False
            Else
                .子供1TextBox.Visible = True
                .Label27.Visible = True
            End If

            ' Children 2 and 3 have no paired label, so only the text box is toggled.
            If .子供2TextBox.Text = "" Then
                .子供2TextBox.Visible = False
            Else
                .子供2TextBox.Visible = True
            End If

            If .子供3TextBox.Text = "" Then
                .子供3TextBox.Visible = False
            Else
                .子供3TextBox.Visible = True
            End If
            ' Label104 is shown exactly when CheckBox12 is checked. Set2 saves that box, and its
            ' default there is checked.
            If .CheckBox12.Checked = True Then
                .Label104.Visible = True
            Else
                .Label104.Visible = False
            End If

            ' When CheckBox13 is checked, both print captions get a preview suffix. Set2 also
            ' saves this box, with checked as its default.
            If .CheckBox13.Checked = True Then
                .宛名通信面印刷BToolStripMenuItem.Text = "宛名・通信面印刷(&B)...（プレビュー）"
                .宛名連続印刷TToolStripMenuItem.Text = "宛名連続印刷(&T)...（プレビュー）"
            Else
                .宛名通信面印刷BToolStripMenuItem.Text = "宛名・通信面印刷(&B)..."
                .宛名連続印刷TToolStripMenuItem.Text = "宛名連続印刷(&T)..."
            End If

        End With
    End Sub
End Class
