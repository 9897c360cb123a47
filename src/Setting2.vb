''' <summary>
''' Puts Form1 into its starting look and state. It copies fonts and colors from My.Settings onto
''' the address fields, labels, menus and strips, then disables or hides the commands and fields
''' that Setting3.SetDefault later turns back on. Everything runs in one With block on the default
''' Form1 instance, and later assignments override earlier ones on the same control. Running this
''' after Setting3 would disable those commands again.
''' </summary>
Public Class Setting2
    Public Shared Sub SetDefault()
        With Form1
            ' Each address field takes its font from the setting of matching name, so adding a
            ' field means adding both a control and a setting.
            .名前TextBox.Font = My.Settings.名前TextBox
            .配偶者TextBox.Font = My.Settings.配偶者TextBox
            .子供1TextBox.Font = My.Settings.子供1TextBox
            .子供2TextBox.Font = My.Settings.子供2TextBox
            .子供3TextBox.Font = My.Settings.子供3TextBox
            ' 分類ComboBox, カナTextBox and ComboBox8 all read the カナTextBox font setting, so changing
            ' that one setting restyles all three.
            .分類ComboBox.Font = My.Settings.カナTextBox
            .カナTextBox.Font = My.Settings.カナTextBox
            .ComboBox8.Font = My.Settings.カナTextBox
            .郵便番号1TextBox.Font = My.Settings.郵便番号1TextBox
            .郵便番号2TextBox.Font = My.Settings.郵便番号2TextBox
            .都道府県ComboBox.Font = My.Settings.都道府県ComboBox
            .市町村TextBox.Font = My.Settings.市町村TextBox
            .電話番号TextBox.Font = My.Settings.電話番号TextBox
            .携帯番号TextBox.Font = My.Settings.携帯番号TextBox
            .FAXTextBox.Font = My.Settings.FAXTextBox
            .備考TextBox.Font = My.Settings.備考TextBox
            .PCメールTextBox.Font = My.Settings.PCメールTextBox
            .URLTextBox.Font = My.Settings.URLTextBox
            .携帯メールTextBox.Font = My.Settings.携帯メールTextBox
            ' The MenuBar setting colors MenuStrip2, StatusStrip1 and Panel3, and the Panel
            ' setting colors Panel1, TabPage2 and, further down, ToolStripTextBox1. Those controls
            ' change together.
            .BackColor = My.Settings.Form
            .MenuStrip2.BackColor = My.Settings.MenuBar
            .StatusStrip1.BackColor = My.Settings.MenuBar
            .Panel1.BackColor = My.Settings.Panel
            .TabPage2.BackColor = My.Settings.Panel
            .Panel3.BackColor = My.Settings.MenuBar
            .Panel3.ForeColor = My.Settings.MenuText
            ' The text colors follow the same field-to-setting pairing as the fonts above, with
            ' the same three controls sharing the カナText setting.
            .名前TextBox.ForeColor = My.Settings.名前Text
            .配偶者TextBox.ForeColor = My.Settings.配偶者Text
            .子供1TextBox.ForeColor = My.Settings.子供1Text
            .子供2TextBox.ForeColor = My.Settings.子供2Text
            .子供3TextBox.ForeColor = My.Settings.子供3Text
            .分類ComboBox.ForeColor = My.Settings.カナText
            .ComboBox8.ForeColor = My.Settings.カナText
            .カナTextBox.ForeColor = My.Settings.カナText
            .郵便番号1TextBox.ForeColor = My.Settings.郵便番号1Text
            .郵便番号2TextBox.ForeColor = My.Settings.郵便番号2Text
            .都道府県ComboBox.ForeColor = My.Settings.都道府県Text
            .市町村TextBox.ForeColor = My.Settings.市町村Text
            .電話番号TextBox.ForeColor = My.Settings.電話番号Text
            .携帯番号TextBox.ForeColor = My.Settings.携帯番号Text
            .FAXTextBox.ForeColor = My.Settings.FAXText
            .備考TextBox.ForeColor = My.Settings.備考Text
            .PCメールTextBox.ForeColor = My.Settings.PCメールText
            .URLTextBox.ForeColor = My.Settings.URLText
            .携帯メールTextBox.ForeColor = My.Settings.携帯メールText
            .ToolStripTextBox1.ForeColor = My.Settings.LabelText
            ' Some background settings are named differently from their controls: FAXTextBox uses
            ' FAX番号Box and URLTextBox uses HPアドレスBox. Search by setting name when renaming either
            ' side.
            .分類ComboBox.BackColor = My.Settings.カナBox
            .ComboBox8.BackColor = My.Settings.カナBox
            .カナTextBox.BackColor = My.Settings.カナBox
            .名前TextBox.BackColor = My.Settings.名前Box
            .配偶者TextBox.BackColor = My.Settings.配偶者Box
            .子供1TextBox.BackColor = My.Settings.子供1Box
            .子供2TextBox.BackColor = My.Settings.子供2Box
            .子供3TextBox.BackColor = My.Settings.子供3Box
            .郵便番号1TextBox.BackColor = My.Settings.郵便番号1Box
            .郵便番号2TextBox.BackColor = My.Settings.郵便番号2Box
            .都道府県ComboBox.BackColor = My.Settings.都道府県Box
            .市町村TextBox.BackColor = My.Settings.市町村Box
            .電話番号TextBox.BackColor = My.Settings.電話番号Box
            .携帯番号TextBox.BackColor = My.Settings.携帯番号Box
            .FAXTextBox.BackColor = My.Settings.FAX番号Box
            .備考TextBox.BackColor = My.Settings.備考Box
            .携帯メールTextBox.BackColor = My.Settings.携帯メールBox
            .PCメールTextBox.BackColor = My.Settings.PCメールBox
            .URLTextBox.BackColor = My.Settings.HPアドレスBox
            .ToolStripTextBox1.BackColor = My.Settings.Panel
            ' These eight labels form a set. They take their background from 住所録ToolBar下部 here and
            ' their text color from リストボックス背景1 below, so the two settings should stay readable
            ' against each other.
            .Label101.BackColor = My.Settings.住所録ToolBar下部
            .Label102.BackColor = My.Settings.住所録ToolBar下部
            .Label103.BackColor = My.Settings.住所録ToolBar下部
            .Label105.BackColor = My.Settings.住所録ToolBar下部
            .Label106.BackColor = My.Settings.住所録ToolBar下部
            .Label107.BackColor = My.Settings.住所録ToolBar下部
            .Label128.BackColor = My.Settings.住所録ToolBar下部
            .Label131.BackColor = My.Settings.住所録ToolBar下部
            ' Most captions share the LabelText setting. Label1 and several others also get this
            ' color even though they are hidden further down, so the color is already in place if
            ' other code shows them.
            .Label1.ForeColor = My.Settings.LabelText
            .Label2.ForeColor = My.Settings.LabelText
            .Label3.ForeColor = My.Settings.LabelText
            .Label4.ForeColor = My.Settings.LabelText
            .Label5.ForeColor = My.Settings.LabelText
            .Label6.ForeColor = My.Settings.LabelText
            .Label7.ForeColor = My.Settings.LabelText
            .Label8.ForeColor = My.Settings.LabelText
            .Label9.ForeColor = My.Settings.LabelText
            .Label10.ForeColor = My.Settings.LabelText
            .Label11.ForeColor = My.Settings.LabelText
            .Label12.ForeColor = My.Settings.LabelText
            .Label20.ForeColor = My.Settings.LabelText
            .Label21.ForeColor = My.Settings.LabelText
            .Label24.ForeColor = My.Settings.LabelText
            .Label27.ForeColor = My.Settings.LabelText
            ' The same eight labels as the background block above get their text color here. A
            ' label added to one block needs adding to the other.
            .Label101.ForeColor = My.Settings.リストボックス背景1
            .Label102.ForeColor = My.Settings.リストボックス背景1
            .Label103.ForeColor = My.Settings.リストボックス背景1
            .Label105.ForeColor = My.Settings.リストボックス背景1
            .Label106.ForeColor = My.Settings.リストボックス背景1
            .Label107.ForeColor = My.Settings.リストボックス背景1
            .Label128.ForeColor = My.Settings.リストボックス背景1
            .Label131.ForeColor = My.Settings.リストボックス背景1
            .Label135.ForeColor = My.Settings.LabelText
            .Label143.ForeColor = My.Settings.LabelText
            .Label144.ForeColor = My.Settings.LabelText
            .Label145.ForeColor = My.Settings.LabelText
            .Label146.ForeColor = My.Settings.LabelText
            .Label147.ForeColor = My.Settings.LabelText
            .Label148.ForeColor = My.Settings.LabelText
            .Label151.ForeColor = My.Settings.LabelText
            .Label152.ForeColor = My.Settings.LabelText
            ' Weekend coloring: if Label153 holds exactly 土 it turns blue, if 日 it turns red,
            ' otherwise it uses LabelText. For example, the text 日 gives red whatever LabelText is
            ' set to. Setting3 repeats this test, so the two copies must change together.
            With .Label153
                If .Text = "土" Then
                    .ForeColor = Color.Blue
                ElseIf .Text = "日" Then
                    .ForeColor = Color.Red
                Else
                    .ForeColor = My.Settings.LabelText
                End If
            End With
            .Label154.ForeColor = My.Settings.LabelText
            .Label155.ForeColor = My.Settings.LabelText
            .Label157.ForeColor = My.Settings.LabelText
            .Label158.ForeColor = My.Settings.LabelText
            .Label159.ForeColor = My.Settings.LabelText
            .Label160.ForeColor = My.Settings.LabelText
            .Label161.ForeColor = My.Settings.LabelText
            .Label162.ForeColor = My.Settings.LabelText
            .Label163.ForeColor = My.Settings.LabelText
            .Label164.ForeColor = My.Settings.LabelText
            .Label165.ForeColor = My.Settings.LabelText
            .Label166.ForeColor = My.Settings.LabelText
            .Label168.ForeColor = My.Settings.LabelText
            ' CheckBox15 gets LabelText here but is grayed again below. The later line wins, so
            ' this color shows only after other code resets it.
            .CheckBox13.ForeColor = My.Settings.LabelText
            .CheckBox15.ForeColor = My.Settings.LabelText
            .GroupBox20.ForeColor = My.Settings.LabelText
            .MenuStrip2.ForeColor = My.Settings.MenuText
            .フォントの変更FToolStripMenuItem.ForeColor = My.Settings.MenuText
            .ToolStripStatusLabel1.ForeColor = My.Settings.MenuText
            .ToolStripStatusLabel3.ForeColor = My.Settings.MenuText
            .ToolStripStatusLabel4.ForeColor = My.Settings.MenuText

            ' From here on the method sets what the user can do. These two print items stay
            ' disabled, because Setting3 changes their captions but does not enable them.
            .宛名通信面印刷BToolStripMenuItem.Enabled = False
            .宛名連続印刷TToolStripMenuItem.Enabled = False

            ' In the starting state only the New commands are usable. Nearly every navigation,
            ' save, edit, print and search command is disabled, and Setting3 enables them again
            ' while disabling New.
            .ContextMenuStrip2.Enabled = False
            .ToolStrip1.TabStop = True
            .Button1.Enabled = False
            .Button1.TabStop = False
            .Button2.Enabled = False
            .Button2.TabStop = False
            .新規NToolStripButton.Enabled = True
            .新規NToolStripMenuItem1.Enabled = True
            .最初ToolStripButton.Enabled = False
            .最後ToolStripButton.Enabled = False
            .戻るToolStripButton.Enabled = False
            .進むToolStripButton.Enabled = False
            .連続戻ToolStripButton.Enabled = False
            .連続進ToolStripButton.Enabled = False
            .上書き保存SToolStripButton.Enabled = False
            .印刷ToolStripSplitButton1.Enabled = False
            .最新の情報に更新RToolStripMenuItem.Enabled = False
            .名前を付けて保存AToolStripMenuItem.Enabled = False
            .切り取りToolStripMenuItem.Enabled = False
            .切り取りTToolStripButton.Enabled = False
            .切り取りTToolStripMenuItem.Enabled = False
            .コピーCToolStripButton.Enabled = False
            .コピーCToolStripMenuItem1.Enabled = False
            .コピーCToolStripMenuItem.Enabled = False
            .貼り付けPToolStripButton.Enabled = False
            .貼り付けPToolStripMenuItem1.Enabled = False
            .貼り付けPToolStripMenuItem.Enabled = False
            .元に戻すUToolStripButton.Enabled = False
            .元に戻すToolStripMenuItem.Enabled = False
            .元に戻すToolStripMenuItem1.Enabled = False
            .追加ToolStripButton.Enabled = False
            .追加AToolStripMenuItem1.Enabled = False
            .追加ToolStripMenuItem.Enabled = False
            .削除DToolStripButton.Enabled = False
            .削除DToolStripMenuItem1.Enabled = False
            .検索Button.Enabled = False
            .宛名印刷ToolStripButton.Enabled = False
            .宛名印刷HToolStripMenuItem1.Enabled = False
            .修正ToolStripButton.Enabled = False
            .修正ToolStripMenuItem.Enabled = False
            .フォントの変更FToolStripMenuItem.Enabled = False
            .フォントカラーCToolStripMenuItem.Enabled = False
            .地図Button.Enabled = False
            ' ListBox1 and Buttons 3 to 5 are disabled here. Setting3 leaves them alone, so they
            ' stay off until other code enables them.
            .ListBox1.Enabled = False
            .Button3.Enabled = False
            .Button4.Enabled = False
            .Button5.Enabled = False
            ' These buttons are hidden rather than disabled, and nothing in Setting3 shows them
            ' again.
            .Button8.Visible = False
            .Button11.Visible = False
            .Button13.Visible = False
            .Button15.Visible = False
            .Button16.Visible = False
            .Button17.Visible = False
            .Button19.Visible = False
            .Button20.Visible = False
            .Button21.Visible = False
            .Button22.Visible = False
            .Button23.Visible = False
            .Button24.Visible = False
            .Button25.Visible = False
            .Button26.Visible = False
            .Button27.Visible = False
            .ToolStripButton2.Enabled = False
            .ToolStripButton3.Enabled = False
            .ToolStripButton4.Enabled = False
            .ToolStripTextBox1.Enabled = False
            ' The print-layout menu items for the address and message faces are all disabled
            ' together in this starting state.
            .郵便番号PToolStripMenuItem.Enabled = False
            .住所AToolStripMenuItem.Enabled = False
            .宛名NToolStripMenuItem.Enabled = False
            .差出人名MToolStripMenuItem.Enabled = False
            .表面添字RToolStripMenuItem.Enabled = False
            .裏面文面SToolStripMenuItem.Enabled = False
            .裏面文面2JToolStripMenuItem.Enabled = False
            .裏面文面3GToolStripMenuItem.Enabled = False
            .裏面差出人郵便番号OToolStripMenuItem.Enabled = False
            .裏面差出人住所NToolStripMenuItem.Enabled = False
            .裏面差出人名QToolStripMenuItem.Enabled = False
            .裏面電話番号TToolStripMenuItem.Enabled = False
            .PictureBox2.Visible = False
            .上書き保存_2ToolStripButton4.Visible = False
            .最新の情報に更新_3ToolStripMenuItem1.Visible = False
            .通常表示NToolStripMenuItem.Enabled = False
            ' The spouse and child fields and their labels start hidden. Setting3 shows each one
            ' only when its text box holds text, so empty fields stay out of view.
            .Label1.Visible = False
            .Label15.Visible = False
            .Label16.Visible = False
            .Label17.Visible = False
            .Label18.Visible = False
            .Label19.Visible = False
            .Label143.Visible = False
            .Label144.Visible = False
            .Label145.Visible = False
            .Label146.Visible = False
            .Label150.Visible = False
            .Label152.Visible = False
            .Label156.Visible = False
            .Label157.Visible = False
            .Label158.Visible = False
            .備考TextBox.Visible = False
            .Label8.Visible = False
            .配偶者TextBox.Visible = False
            .Label21.Visible = False
            .子供1TextBox.Visible = False
            .Label27.Visible = False
            .子供2TextBox.Visible = False
            .子供3TextBox.Visible = False
            .ComboBox8.Visible = False

            ' Label148 gets a fixed caption, replacing whatever text the designer set.
            .Label148.Text = "ｸﾞﾙｰﾌﾟ :"



            ' Label12 and CheckBox15 were given LabelText above. Gray is assigned afterwards and
            ' wins, marking them as inactive alongside the disabled TabControl1. Setting3
            ' re-enables both controls but does not restore these colors.
            .TabControl1.Enabled = False
            .Label12.ForeColor = Color.Gray
            .CheckBox15.Enabled = False
            .CheckBox15.ForeColor = Color.Gray
            ' The folder tree, folder list and progress bar start hidden.
            .tvFolders.Visible = False
            .lvFolder.Visible = False
            .ToolStripProgressBar1.Visible = False

        End With
    End Sub
End Class
