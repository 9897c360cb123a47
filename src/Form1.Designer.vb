<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 携帯番号TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 電話番号TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 市町村TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 郵便番号2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 郵便番号1TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 名前TextBox As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents URLTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PCメールTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents SaveFileDialog2 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents 検索Button As System.Windows.Forms.Button
    Friend WithEvents 地図Button As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 新規NToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents コピーCToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切り取りToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けPToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 修正ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 削除DToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 元に戻すToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 印刷PToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 最新の情報に更新RToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer

    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents 分類ComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown42 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown43 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tvFolders As System.Windows.Forms.TreeView
    Friend WithEvents lvFolder As System.Windows.Forms.ListView
    Friend WithEvents 上書き保存_2ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents 全項目印刷ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 選択項目印刷SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 印刷ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents 宛名印刷ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents 最新の情報に更新_3ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 追加AToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 追加ToolStripButton As System.Windows.Forms.ToolStripButton

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。Timer1～Timer7 は作りません。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        ' 各コントロールは With { } で設定してからフィールドに入れるので、ここで変えた値ではイベント ハンドラーが動かない。
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New ToolTip(Me.components)
        Me.ImageList1 = New ImageList(Me.components)
        Me.ImageList1.Images.Add(New Bitmap(16, 16))
        Me.ImageList1.Images.Add(New Bitmap(16, 16))
        Me.ImageList1.Images.Add(New Bitmap(16, 16))
        Me.OpenFileDialog1 = New OpenFileDialog With {.Filter = "住所録 (*.xml)|*.xml|すべてのファイル (*.*)|*.*"}
        Me.SaveFileDialog1 = New SaveFileDialog With {.Filter = Me.OpenFileDialog1.Filter}
        Me.SaveFileDialog2 = New SaveFileDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintPreviewDialog1 = New PrintPreviewDialog With {.Document = Me.PrintDocument1}
        Me.TabControl1 = New TabControl With {.Dock = DockStyle.Fill}
        Me.TabPage1 = New TabPage With {.Text = "リスト表示"}
        Me.TabPage2 = New TabPage With {.Text = "宛名印刷"}
        Me.Panel3 = New Panel With {.Location = New Point(3, 3), .Size = New Size(986, 22)}
        Me.Label147 = New Label With {.Location = New Point(8, 4), .Size = New Size(56, 16), .Text = "登録日 :"}
        Me.Label151 = New Label With {.Location = New Point(66, 4), .Size = New Size(80, 16)}
        Me.Label153 = New Label With {.Location = New Point(148, 4), .Size = New Size(20, 16)}
        Me.Label152 = New Label With {.Location = New Point(170, 4), .Size = New Size(60, 16), .Visible = False}
        Me.Label154 = New Label With {.Location = New Point(240, 4), .Size = New Size(56, 16), .Text = "更新日 :"}
        Me.Label155 = New Label With {.Location = New Point(298, 4), .Size = New Size(80, 16)}
        Me.Label156 = New Label With {.Location = New Point(380, 4), .Size = New Size(20, 16), .Visible = False}
        Me.Label157 = New Label With {.Location = New Point(420, 4), .Size = New Size(50, 16), .Text = "件数 :", .Visible = False}
        Me.Label158 = New Label With {.Location = New Point(472, 4), .Size = New Size(60, 16), .Visible = False}
        Me.Label144 = New Label With {.Location = New Point(540, 4), .Size = New Size(60, 16), .Visible = False}
        Me.Label146 = New Label With {.Location = New Point(602, 4), .Size = New Size(60, 16), .Visible = False}
        Me.Label150 = New Label With {.Location = New Point(664, 4), .Size = New Size(60, 16), .Visible = False}
        Me.ProgressBar1 = New ProgressBar With {.Location = New Point(780, 3), .Size = New Size(200, 16)}
        Me.SplitContainer1 = New SplitContainer With {.Location = New Point(3, 27), .Size = New Size(300, 553), .SplitterDistance = 200}
        Me.ListBox1 = New ListBox With {.Dock = DockStyle.Fill}
        Me.ListBox2 = New ListBox With {.Dock = DockStyle.Fill}
        Me.ListBox3 = New ListBox With {.Dock = DockStyle.Bottom, .Height = 160}
        Me.Panel1 = New Panel With {.Location = New Point(307, 27), .Size = New Size(682, 553)}
        Me.Label148 = New Label With {.Location = New Point(16, 13), .Size = New Size(80, 16), .Text = "ｸﾞﾙｰﾌﾟ :"}
        Me.分類ComboBox = New ComboBox With {.Location = New Point(100, 10), .Width = 160}
        Me.ComboBox8 = New ComboBox With {.Location = New Point(472, 40), .Width = 170, .Visible = False}
        Me.Label2 = New Label With {.Location = New Point(16, 44), .Size = New Size(80, 16), .Text = "ﾌﾘｶﾞﾅ"}
        Me.カナTextBox = New TextBox With {.Location = New Point(100, 40), .Width = 300, .ImeMode = ImeMode.Katakana}
        Me.Button7 = New Button With {.Location = New Point(406, 40), .Size = New Size(60, 23), .Text = "カナ"}
        Me.Label143 = New Label With {.Location = New Point(266, 13), .Size = New Size(200, 16), .Visible = False}
        Me.Label5 = New Label With {.Location = New Point(16, 70), .Size = New Size(66, 16), .Text = "名前"}
        Me.Label1 = New Label With {.Location = New Point(84, 70), .Size = New Size(14, 16), .Text = "※", .Visible = False}
        Me.名前TextBox = New TextBox With {.Location = New Point(100, 64), .Width = 300, .ImeMode = ImeMode.Hiragana, .Multiline = True, .WordWrap = False}
        Me.検索Button = New Button With {.Location = New Point(406, 67), .Size = New Size(60, 23), .Text = "検索"}
        Me.Label145 = New Label With {.Location = New Point(472, 70), .Size = New Size(170, 16), .Visible = False}
        Me.Label54 = New Label With {.Location = New Point(0, 75), .Size = New Size(4, 4)}
        Me.Label21 = New Label With {.Location = New Point(52, 98), .Size = New Size(48, 16), .Text = "配偶者"}
        Me.配偶者TextBox = New TextBox With {.Location = New Point(100, 94), .Width = 120, .ImeMode = ImeMode.Hiragana}
        Me.Label64 = New Label With {.Location = New Point(224, 85), .Size = New Size(4, 4)}
        Me.Label75 = New Label With {.Location = New Point(228, 94), .Size = New Size(4, 4)}
        Me.Label27 = New Label With {.Location = New Point(236, 98), .Size = New Size(42, 16), .Text = "子供"}
        Me.子供1TextBox = New TextBox With {.Location = New Point(280, 94), .Width = 120, .ImeMode = ImeMode.Hiragana}
        Me.子供2TextBox = New TextBox With {.Location = New Point(406, 94), .Width = 120, .ImeMode = ImeMode.Hiragana}
        Me.子供3TextBox = New TextBox With {.Location = New Point(532, 94), .Width = 114, .ImeMode = ImeMode.Hiragana}
        Me.Label3 = New Label With {.Location = New Point(16, 148), .Size = New Size(80, 16), .Text = "郵便番号"}
        Me.郵便番号1TextBox = New TextBox With {.Location = New Point(100, 144), .Width = 40, .ImeMode = ImeMode.Disable}
        Me.郵便番号2TextBox = New TextBox With {.Location = New Point(146, 144), .Width = 50, .ImeMode = ImeMode.Disable}
        Me.Label15 = New Label With {.Location = New Point(204, 148), .Size = New Size(200, 16), .Visible = False}
        Me.Label4 = New Label With {.Location = New Point(16, 176), .Size = New Size(80, 16), .Text = "都道府県"}
        Me.都道府県ComboBox = New ComboBox With {.Location = New Point(100, 172), .Width = 120, .ImeMode = ImeMode.Hiragana}
        Me.Label11 = New Label With {.Location = New Point(16, 204), .Size = New Size(80, 16), .Text = "市町村"}
        Me.市町村TextBox = New TextBox With {.Location = New Point(100, 200), .Width = 400, .ImeMode = ImeMode.Hiragana, .Multiline = True, .WordWrap = False}
        Me.地図Button = New Button With {.Location = New Point(506, 200), .Size = New Size(60, 23), .Text = "地図"}
        Me.Label6 = New Label With {.Location = New Point(16, 254), .Size = New Size(80, 16), .Text = "電話番号"}
        Me.電話番号TextBox = New TextBox With {.Location = New Point(100, 250), .Width = 150, .ImeMode = ImeMode.Disable}
        Me.Label16 = New Label With {.Location = New Point(256, 254), .Size = New Size(200, 16), .Visible = False}
        Me.Label7 = New Label With {.Location = New Point(16, 282), .Size = New Size(80, 16), .Text = "携帯番号"}
        Me.携帯番号TextBox = New TextBox With {.Location = New Point(100, 278), .Width = 150, .ImeMode = ImeMode.Disable}
        Me.Label17 = New Label With {.Location = New Point(256, 282), .Size = New Size(200, 16), .Visible = False}
        Me.Label24 = New Label With {.Location = New Point(16, 310), .Size = New Size(80, 16), .Text = "FAX"}
        Me.FAXTextBox = New TextBox With {.Location = New Point(100, 306), .Width = 150, .ImeMode = ImeMode.Disable}
        Me.Label18 = New Label With {.Location = New Point(256, 310), .Size = New Size(200, 16), .Visible = False}
        Me.Label20 = New Label With {.Location = New Point(16, 338), .Size = New Size(80, 16), .Text = "携帯メール"}
        Me.携帯メールTextBox = New TextBox With {.Location = New Point(100, 334), .Width = 300, .ImeMode = ImeMode.Disable}
        Me.Button27 = New Button With {.Location = New Point(406, 332), .Size = New Size(60, 23), .Text = "メール", .Visible = False}
        Me.Label19 = New Label With {.Location = New Point(472, 338), .Size = New Size(44, 16), .Visible = False}
        Me.Label9 = New Label With {.Location = New Point(16, 366), .Size = New Size(80, 16), .Text = "PCメール"}
        Me.PCメールTextBox = New TextBox With {.Location = New Point(100, 362), .Width = 300, .ImeMode = ImeMode.Disable}
        Me.Button3 = New Button With {.Location = New Point(406, 360), .Size = New Size(60, 23), .Text = "メール"}
        Me.Label10 = New Label With {.Location = New Point(16, 394), .Size = New Size(80, 16), .Text = "URL"}
        Me.URLTextBox = New TextBox With {.Location = New Point(100, 390), .Width = 300, .ImeMode = ImeMode.Disable}
        Me.Button4 = New Button With {.Location = New Point(406, 388), .Size = New Size(60, 23), .Text = "開く"}
        Me.Label8 = New Label With {.Location = New Point(16, 422), .Size = New Size(80, 16), .Text = "備考", .Visible = False}
        Me.備考TextBox = New TextBox With {.Location = New Point(100, 418), .Size = New Size(400, 60), .Multiline = True, .ScrollBars = ScrollBars.Vertical, .Visible = False, .ImeMode = ImeMode.Hiragana}
        Me.Button5 = New Button With {.Location = New Point(506, 418), .Size = New Size(60, 23), .Text = "備考"}
        Me.PictureBox2 = New PictureBox With {.Location = New Point(520, 250), .Size = New Size(120, 150), .SizeMode = PictureBoxSizeMode.Zoom, .Visible = False}
        Me.Button1 = New Button With {.Location = New Point(100, 514), .Size = New Size(90, 28), .Text = "登録"}
        Me.Button2 = New Button With {.Location = New Point(196, 514), .Size = New Size(90, 28), .Text = "キャンセル"}
        Me.Button8 = New Button With {.Location = New Point(652, 10), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button11 = New Button With {.Location = New Point(652, 40), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button15 = New Button With {.Location = New Point(652, 65), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button16 = New Button With {.Location = New Point(652, 94), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button17 = New Button With {.Location = New Point(652, 144), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button19 = New Button With {.Location = New Point(652, 172), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button20 = New Button With {.Location = New Point(652, 200), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button21 = New Button With {.Location = New Point(652, 250), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button22 = New Button With {.Location = New Point(652, 278), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button23 = New Button With {.Location = New Point(652, 306), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button24 = New Button With {.Location = New Point(652, 362), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button25 = New Button With {.Location = New Point(652, 390), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.Button26 = New Button With {.Location = New Point(652, 418), .Size = New Size(24, 22), .Text = "×", .Visible = False}
        Me.SplitContainer2 = New SplitContainer With {.Location = New Point(3, 27), .Size = New Size(300, 553), .Orientation = Orientation.Horizontal, .SplitterDistance = 260, .Visible = False}
        Me.tvFolders = New TreeView With {.Dock = DockStyle.Fill, .ImageList = Me.ImageList1}
        Me.lvFolder = New ListView With {.Dock = DockStyle.Fill, .View = View.List, .SmallImageList = Me.ImageList1}
        Me.Button18 = New Button With {.Location = New Point(307, 26), .Size = New Size(70, 23)}
        Me.Label135 = New Label With {.Location = New Point(415, 30), .Size = New Size(40, 16), .Text = "用紙 :"}
        Me.ComboBox6 = New ComboBox With {.Location = New Point(457, 27), .Size = New Size(110, 21), .DropDownStyle = ComboBoxStyle.DropDownList}
        Me.Panel6 = New Panel With {.Location = New Point(307, 52), .Size = New Size(260, 384), .BorderStyle = BorderStyle.FixedSingle}
        Me.PictureBox1 = New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.White}
        Me.Panel4 = New Panel With {.Location = New Point(307, 52), .Size = New Size(260, 384), .BorderStyle = BorderStyle.FixedSingle, .Visible = False}
        Me.PictureBox3 = New PictureBox With {.Dock = DockStyle.Fill, .BackColor = Color.White, .Visible = False}
        Me.Label101 = New Label With {.Location = New Point(307, 440), .Size = New Size(128, 16), .Text = "（宛名）郵便番号"}
        Me.Label159 = New Label With {.Location = New Point(437, 440), .Size = New Size(130, 16)}
        Me.Label102 = New Label With {.Location = New Point(307, 457), .Size = New Size(128, 16), .Text = "（宛名）住所"}
        Me.Label160 = New Label With {.Location = New Point(437, 457), .Size = New Size(130, 16)}
        Me.Label103 = New Label With {.Location = New Point(307, 474), .Size = New Size(128, 16), .Text = "（宛名）名前"}
        Me.Label161 = New Label With {.Location = New Point(437, 474), .Size = New Size(130, 16)}
        Me.Label105 = New Label With {.Location = New Point(307, 491), .Size = New Size(128, 16), .Text = "（差出人）郵便番号"}
        Me.Label162 = New Label With {.Location = New Point(437, 491), .Size = New Size(130, 16)}
        Me.Label106 = New Label With {.Location = New Point(307, 508), .Size = New Size(128, 16), .Text = "（差出人）住所"}
        Me.Label163 = New Label With {.Location = New Point(437, 508), .Size = New Size(130, 16)}
        Me.Label107 = New Label With {.Location = New Point(307, 525), .Size = New Size(128, 16), .Text = "（差出人）名前"}
        Me.Label164 = New Label With {.Location = New Point(437, 525), .Size = New Size(130, 16)}
        Me.Label128 = New Label With {.Location = New Point(307, 542), .Size = New Size(128, 16), .Text = "（封筒）添字", .Visible = False}
        Me.Label165 = New Label With {.Location = New Point(437, 542), .Size = New Size(130, 16), .Visible = False}
        Me.Label131 = New Label With {.Location = New Point(307, 559), .Size = New Size(128, 16), .Text = "（裏面）電話 横書き", .Visible = False}
        Me.Label166 = New Label With {.Location = New Point(437, 559), .Size = New Size(130, 16), .Visible = False}
        Me.TabControl2 = New TabControl With {.Location = New Point(571, 27), .Size = New Size(418, 430)}
        Me.TabPage3 = New TabPage With {.Text = "宛名"}
        Me.TabPage4 = New TabPage With {.Text = "差出人"}
        Me.TabPage5 = New TabPage With {.Text = "裏面"}
        Me.GroupBox20 = New GroupBox With {.Location = New Point(779, 460), .Size = New Size(210, 56), .Text = "インフォメーション : 位置は用紙の左上からの mm です"}
        Me.TextBox10 = New TextBox With {.Location = New Point(6, 16), .Size = New Size(198, 34), .Multiline = True, .ReadOnly = True}
        Me.CheckBox13 = New CheckBox With {.Location = New Point(575, 520), .Size = New Size(100, 20), .Text = "プレビュー"}
        Me.CheckBox15 = New CheckBox With {.Location = New Point(680, 520), .Size = New Size(90, 20), .Text = "連続印刷"}
        Me.Label12 = New Label With {.Location = New Point(772, 523), .Size = New Size(210, 16), .Text = "（表示中のリストを順に印刷）"}
        Me.CheckBox6 = New CheckBox With {.Location = New Point(575, 542), .Size = New Size(120, 20), .Text = "差出人を印刷"}
        Me.CheckBox14 = New CheckBox With {.Location = New Point(700, 542), .Size = New Size(130, 20), .Text = "裏面に枠を表示"}
        Me.CheckBox16 = New CheckBox With {.Location = New Point(835, 542), .Size = New Size(150, 20), .Text = "裏面に画像を表示"}
        Me.Label168 = New Label With {.Location = New Point(575, 564), .Size = New Size(80, 16), .Text = "プリンター :"}
        Me.Label169 = New Label With {.Location = New Point(657, 564), .Size = New Size(330, 16)}
        Me.GroupBox6 = New GroupBox With {.Location = New Point(3, 3), .Size = New Size(404, 104), .Text = "宛名 郵便番号 X・Y / 住所 X・Y (mm)"}
        Me.NumericUpDown1 = New NumericUpDown With {.Location = New Point(8, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown2 = New NumericUpDown With {.Location = New Point(68, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown3 = New NumericUpDown With {.Location = New Point(140, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown4 = New NumericUpDown With {.Location = New Point(200, 20), .Width = 56, .Maximum = 235}
        Me.TextBox1 = New TextBox With {.Location = New Point(8, 48), .Width = 56}
        Me.Label34 = New Label With {.Location = New Point(68, 51), .Size = New Size(46, 16), .Text = "字下げ"}
        Me.NumericUpDown7 = New NumericUpDown With {.Location = New Point(116, 48), .Width = 48, .Minimum = -30, .Maximum = 0}
        Me.Label35 = New Label With {.Location = New Point(174, 51), .Size = New Size(50, 16), .Text = "改行 2"}
        Me.TextBox2 = New TextBox With {.Location = New Point(226, 48), .Width = 56}
        Me.Label36 = New Label With {.Location = New Point(288, 51), .Size = New Size(46, 16), .Text = "字下げ"}
        Me.NumericUpDown8 = New NumericUpDown With {.Location = New Point(336, 48), .Width = 48, .Minimum = -30, .Maximum = 30}
        Me.RadioButton11 = New RadioButton With {.Location = New Point(8, 76), .Size = New Size(80, 20), .Text = "漢数字", .Checked = True}
        Me.RadioButton12 = New RadioButton With {.Location = New Point(92, 76), .Size = New Size(80, 20), .Text = "算用数字"}
        Me.CheckBox1 = New CheckBox With {.Location = New Point(180, 76), .Size = New Size(210, 20), .Text = "郵便番号枠に合わせる"}
        Me.GroupBox22 = New GroupBox With {.Location = New Point(3, 110), .Size = New Size(404, 76), .Text = "宛名 名前 X・Y (mm) / 敬称"}
        Me.NumericUpDown5 = New NumericUpDown With {.Location = New Point(8, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown6 = New NumericUpDown With {.Location = New Point(68, 20), .Width = 56, .Maximum = 235}
        Me.ComboBox7 = New ComboBox With {.Location = New Point(140, 20), .Width = 80}
        Me.TextBox8 = New TextBox With {.Location = New Point(8, 48), .Width = 56}
        Me.Label136 = New Label With {.Location = New Point(68, 51), .Size = New Size(46, 16), .Text = "字下げ"}
        Me.NumericUpDown42 = New NumericUpDown With {.Location = New Point(116, 48), .Width = 48, .Minimum = -30, .Maximum = 0}
        Me.GroupBox23 = New GroupBox With {.Location = New Point(3, 189), .Size = New Size(200, 76), .Text = "連名 X・Y / 敬称 X・Y (mm)"}
        Me.NumericUpDown9 = New NumericUpDown With {.Location = New Point(8, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown10 = New NumericUpDown With {.Location = New Point(68, 20), .Width = 56, .Maximum = 235}
        Me.NumericUpDown11 = New NumericUpDown With {.Location = New Point(8, 48), .Width = 56, .Maximum = 235}
        Me.NumericUpDown12 = New NumericUpDown With {.Location = New Point(68, 48), .Width = 56, .Maximum = 235}
        Me.CheckBox17 = New CheckBox With {.Location = New Point(212, 194), .Size = New Size(60, 20), .Text = "添字"}
        Me.TextBox9 = New TextBox With {.Location = New Point(274, 194), .Width = 130}
        Me.Label139 = New Label With {.Location = New Point(212, 225), .Size = New Size(60, 16), .Text = "X・Y"}
        Me.NumericUpDown43 = New NumericUpDown With {.Location = New Point(274, 222), .Width = 60, .Maximum = 235}
        Me.NumericUpDown44 = New NumericUpDown With {.Location = New Point(338, 222), .Width = 60, .Maximum = 235}
        Me.GroupBox21 = New GroupBox With {.Location = New Point(3, 268), .Size = New Size(404, 76), .Text = "連名"}
        Me.CheckBox2 = New CheckBox With {.Location = New Point(8, 20), .Size = New Size(70, 20), .Text = "配偶者"}
        Me.ComboBox1 = New ComboBox With {.Location = New Point(80, 20), .Width = 60}
        Me.CheckBox3 = New CheckBox With {.Location = New Point(150, 20), .Size = New Size(70, 20), .Text = "子供1"}
        Me.ComboBox2 = New ComboBox With {.Location = New Point(222, 20), .Width = 60}
        Me.CheckBox4 = New CheckBox With {.Location = New Point(8, 48), .Size = New Size(70, 20), .Text = "子供2"}
        Me.CheckBox5 = New CheckBox With {.Location = New Point(80, 48), .Size = New Size(70, 20), .Text = "子供3"}
        Me.ComboBox3 = New ComboBox With {.Location = New Point(150, 48), .Width = 60}
        Me.GroupBox7 = New GroupBox With {.Location = New Point(3, 3), .Size = New Size(200, 74), .Text = "差出人 郵便番号 (mm)"}
        Me.Label52 = New Label With {.Location = New Point(8, 23), .Size = New Size(16, 16), .Text = "X"}
        Me.NumericUpDown13 = New NumericUpDown With {.Location = New Point(26, 20), .Width = 60, .Maximum = 235}
        Me.Label53 = New Label With {.Location = New Point(94, 23), .Size = New Size(16, 16), .Text = "Y"}
        Me.NumericUpDown14 = New NumericUpDown With {.Location = New Point(112, 20), .Width = 60, .Maximum = 235}
        Me.CheckBox12 = New CheckBox With {.Location = New Point(8, 46), .Size = New Size(90, 20), .Text = "会社名等"}
        Me.CheckBox11 = New CheckBox With {.Location = New Point(100, 46), .Size = New Size(94, 20), .Text = "縦書き"}
        Me.GroupBox11 = New GroupBox With {.Location = New Point(207, 3), .Size = New Size(200, 74), .Text = "差出人 名前 (mm)"}
        Me.Label44 = New Label With {.Location = New Point(8, 23), .Size = New Size(16, 16), .Text = "X"}
        Me.NumericUpDown21 = New NumericUpDown With {.Location = New Point(26, 20), .Width = 60, .Maximum = 235}
        Me.Label45 = New Label With {.Location = New Point(94, 23), .Size = New Size(16, 16), .Text = "Y"}
        Me.NumericUpDown22 = New NumericUpDown With {.Location = New Point(112, 20), .Width = 60, .Maximum = 235}
        Me.GroupBox8 = New GroupBox With {.Location = New Point(3, 80), .Size = New Size(404, 74), .Text = "差出人 住所・会社名など (mm)"}
        Me.Label142 = New Label With {.Location = New Point(8, 23), .Size = New Size(36, 16), .Text = "項目"}
        Me.ComboBox4 = New ComboBox With {.Location = New Point(46, 20), .Width = 200}
        Me.Button10 = New Button With {.Location = New Point(252, 19), .Size = New Size(50, 23), .Text = "選択"}
        Me.Label104 = New Label With {.Location = New Point(308, 23), .Size = New Size(90, 16)}
        Me.Label50 = New Label With {.Location = New Point(8, 49), .Size = New Size(16, 16), .Text = "X"}
        Me.NumericUpDown15 = New NumericUpDown With {.Location = New Point(26, 46), .Width = 60, .Maximum = 235}
        Me.Label51 = New Label With {.Location = New Point(94, 49), .Size = New Size(16, 16), .Text = "Y"}
        Me.NumericUpDown16 = New NumericUpDown With {.Location = New Point(112, 46), .Width = 60, .Maximum = 235}
        Me.GroupBox9 = New GroupBox With {.Location = New Point(3, 157), .Size = New Size(200, 74), .Text = "印刷する項目"}
        Me.CheckBox7 = New CheckBox With {.Location = New Point(8, 20), .Size = New Size(90, 20), .Text = "電話番号"}
        Me.CheckBox8 = New CheckBox With {.Location = New Point(100, 20), .Size = New Size(94, 20), .Text = "携帯番号"}
        Me.CheckBox9 = New CheckBox With {.Location = New Point(8, 46), .Size = New Size(90, 20), .Text = "FAX"}
        Me.CheckBox10 = New CheckBox With {.Location = New Point(100, 46), .Size = New Size(94, 20), .Text = "メール"}
        Me.GroupBox10 = New GroupBox With {.Location = New Point(207, 157), .Size = New Size(200, 74), .Text = "電話・FAX (mm)"}
        Me.Label46 = New Label With {.Location = New Point(6, 23), .Size = New Size(40, 16), .Text = "電話 X"}
        Me.NumericUpDown17 = New NumericUpDown With {.Location = New Point(48, 20), .Width = 60, .Maximum = 235}
        Me.Label47 = New Label With {.Location = New Point(112, 23), .Size = New Size(16, 16), .Text = "Y"}
        Me.NumericUpDown18 = New NumericUpDown With {.Location = New Point(130, 20), .Width = 60, .Maximum = 235}
        Me.Label48 = New Label With {.Location = New Point(6, 49), .Size = New Size(40, 16), .Text = "FAX X"}
        Me.NumericUpDown19 = New NumericUpDown With {.Location = New Point(48, 46), .Width = 60, .Maximum = 235}
        Me.Label49 = New Label With {.Location = New Point(112, 49), .Size = New Size(16, 16), .Text = "Y"}
        Me.NumericUpDown20 = New NumericUpDown With {.Location = New Point(130, 46), .Width = 60, .Maximum = 235}
        Me.GroupBox12 = New GroupBox With {.Location = New Point(3, 234), .Size = New Size(404, 96), .Text = "差出人住所の改行"}
        Me.Label133 = New Label With {.Location = New Point(8, 23), .Size = New Size(44, 16), .Text = "改行 1"}
        Me.TextBox3 = New TextBox With {.Location = New Point(54, 20), .Width = 60}
        Me.Label40 = New Label With {.Location = New Point(122, 23), .Size = New Size(46, 16), .Text = "字下げ"}
        Me.NumericUpDown23 = New NumericUpDown With {.Location = New Point(170, 20), .Width = 50, .Minimum = -30, .Maximum = 0}
        Me.Label41 = New Label With {.Location = New Point(8, 49), .Size = New Size(44, 16), .Text = "改行 2"}
        Me.TextBox4 = New TextBox With {.Location = New Point(54, 46), .Width = 60}
        Me.Label42 = New Label With {.Location = New Point(122, 49), .Size = New Size(46, 16), .Text = "字下げ"}
        Me.NumericUpDown24 = New NumericUpDown With {.Location = New Point(170, 46), .Width = 50, .Minimum = -30, .Maximum = 30}
        Me.Label43 = New Label With {.Location = New Point(8, 74), .Size = New Size(390, 16), .Text = "※ 入力した文字の後で改行し、次の行を字下げします"}
        Me.Label39 = New Label With {.Location = New Point(6, 336), .Size = New Size(400, 16), .Text = "※ 会社名などはオーナー情報から選びます"}
        Me.GroupBox14 = New GroupBox With {.Location = New Point(3, 3), .Size = New Size(200, 112), .Text = "文面 1"}
        Me.TextBox5 = New TextBox With {.Location = New Point(6, 16), .Size = New Size(188, 40), .Multiline = True}
        Me.Label111 = New Label With {.Location = New Point(6, 63), .Size = New Size(14, 16), .Text = "X"}
        Me.NumericUpDown25 = New NumericUpDown With {.Location = New Point(22, 60), .Width = 60, .Maximum = 235}
        Me.Label112 = New Label With {.Location = New Point(90, 63), .Size = New Size(14, 16), .Text = "Y"}
        Me.NumericUpDown26 = New NumericUpDown With {.Location = New Point(106, 60), .Width = 60, .Maximum = 235}
        Me.RadioButton3 = New RadioButton With {.Location = New Point(6, 86), .Size = New Size(56, 20), .Text = "左", .Checked = True}
        Me.RadioButton4 = New RadioButton With {.Location = New Point(64, 86), .Size = New Size(60, 20), .Text = "中央"}
        Me.RadioButton5 = New RadioButton With {.Location = New Point(126, 86), .Size = New Size(60, 20), .Text = "右"}
        Me.GroupBox15 = New GroupBox With {.Location = New Point(3, 118), .Size = New Size(200, 88), .Text = "文面 2"}
        Me.TextBox6 = New TextBox With {.Location = New Point(6, 16), .Size = New Size(188, 40), .Multiline = True}
        Me.Label113 = New Label With {.Location = New Point(6, 63), .Size = New Size(14, 16), .Text = "X"}
        Me.NumericUpDown27 = New NumericUpDown With {.Location = New Point(22, 60), .Width = 60, .Maximum = 235}
        Me.Label114 = New Label With {.Location = New Point(90, 63), .Size = New Size(14, 16), .Text = "Y"}
        Me.NumericUpDown28 = New NumericUpDown With {.Location = New Point(106, 60), .Width = 60, .Maximum = 235}
        Me.GroupBox16 = New GroupBox With {.Location = New Point(3, 209), .Size = New Size(200, 88), .Text = "文面 3"}
        Me.TextBox7 = New TextBox With {.Location = New Point(6, 16), .Size = New Size(188, 40), .Multiline = True}
        Me.Label115 = New Label With {.Location = New Point(6, 63), .Size = New Size(14, 16), .Text = "X"}
        Me.NumericUpDown29 = New NumericUpDown With {.Location = New Point(22, 60), .Width = 60, .Maximum = 235}
        Me.Label116 = New Label With {.Location = New Point(90, 63), .Size = New Size(14, 16), .Text = "Y"}
        Me.NumericUpDown30 = New NumericUpDown With {.Location = New Point(106, 60), .Width = 60, .Maximum = 235}
        Me.GroupBox24 = New GroupBox With {.Location = New Point(3, 300), .Size = New Size(200, 44), .Text = "電話番号の向き"}
        Me.RadioButton6 = New RadioButton With {.Location = New Point(8, 18), .Size = New Size(80, 20), .Text = "横書き", .Checked = True}
        Me.RadioButton7 = New RadioButton With {.Location = New Point(100, 18), .Size = New Size(80, 20), .Text = "縦書き"}
        Me.GroupBox19 = New GroupBox With {.Location = New Point(3, 347), .Size = New Size(200, 44), .Text = "印刷枚数"}
        Me.Label123 = New Label With {.Location = New Point(8, 21), .Size = New Size(40, 16), .Text = "枚数"}
        Me.NumericUpDown37 = New NumericUpDown With {.Location = New Point(50, 18), .Width = 60, .Minimum = 1, .Maximum = 99}
        Me.GroupBox17 = New GroupBox With {.Location = New Point(207, 3), .Size = New Size(200, 168), .Text = "差出人"}
        Me.Label130 = New Label With {.Location = New Point(6, 16), .Size = New Size(60, 16), .Text = "(mm)"}
        Me.Label121 = New Label With {.Location = New Point(70, 16), .Size = New Size(60, 16), .Text = "X"}
        Me.Label122 = New Label With {.Location = New Point(134, 16), .Size = New Size(60, 16), .Text = "Y"}
        Me.Label117 = New Label With {.Location = New Point(6, 37), .Size = New Size(62, 16), .Text = "郵便番号"}
        Me.NumericUpDown31 = New NumericUpDown With {.Location = New Point(70, 34), .Width = 60, .Maximum = 235}
        Me.NumericUpDown32 = New NumericUpDown With {.Location = New Point(134, 34), .Width = 60, .Maximum = 235}
        Me.Label118 = New Label With {.Location = New Point(6, 61), .Size = New Size(62, 16), .Text = "住所"}
        Me.NumericUpDown33 = New NumericUpDown With {.Location = New Point(70, 58), .Width = 60, .Maximum = 235}
        Me.NumericUpDown34 = New NumericUpDown With {.Location = New Point(134, 58), .Width = 60, .Maximum = 235}
        Me.Label119 = New Label With {.Location = New Point(6, 85), .Size = New Size(62, 16), .Text = "名前"}
        Me.NumericUpDown35 = New NumericUpDown With {.Location = New Point(70, 82), .Width = 60, .Maximum = 235}
        Me.NumericUpDown36 = New NumericUpDown With {.Location = New Point(134, 82), .Width = 60, .Maximum = 235}
        Me.Label120 = New Label With {.Location = New Point(6, 109), .Size = New Size(62, 16), .Text = "電話"}
        Me.NumericUpDown40 = New NumericUpDown With {.Location = New Point(70, 106), .Width = 60, .Maximum = 235}
        Me.NumericUpDown41 = New NumericUpDown With {.Location = New Point(134, 106), .Width = 60, .Maximum = 235}
        Me.Label129 = New Label With {.Location = New Point(6, 130), .Size = New Size(188, 16), .Text = "※ 位置は用紙の左上から"}
        Me.Label126 = New Label With {.Location = New Point(6, 148), .Size = New Size(90, 16)}
        Me.Label127 = New Label With {.Location = New Point(100, 148), .Size = New Size(94, 16)}
        Me.GroupBox13 = New GroupBox With {.Location = New Point(571, 460), .Size = New Size(204, 56), .Text = "縦書き・横書き（表面・裏面）"}
        Me.RadioButton1 = New RadioButton With {.Location = New Point(8, 24), .Size = New Size(80, 20), .Text = "縦書き", .Checked = True}
        Me.RadioButton2 = New RadioButton With {.Location = New Point(100, 24), .Size = New Size(80, 20), .Text = "横書き"}
        Me.GroupBox18 = New GroupBox With {.Location = New Point(207, 221), .Size = New Size(200, 176), .Text = "画像"}
        Me.Button12 = New Button With {.Location = New Point(6, 16), .Size = New Size(60, 23), .Text = "開く"}
        Me.Button14 = New Button With {.Location = New Point(70, 16), .Size = New Size(60, 23), .Text = "消去"}
        Me.Button13 = New Button With {.Location = New Point(134, 16), .Size = New Size(60, 23), .Text = "保存"}
        Me.ComboBox5 = New ComboBox With {.Location = New Point(6, 42), .Width = 188}
        Me.RadioButton8 = New RadioButton With {.Location = New Point(6, 66), .Size = New Size(60, 20), .Text = "原寸", .Checked = True}
        Me.RadioButton9 = New RadioButton With {.Location = New Point(66, 66), .Size = New Size(66, 20), .Text = "拡大"}
        Me.RadioButton10 = New RadioButton With {.Location = New Point(134, 66), .Size = New Size(60, 20), .Text = "全面"}
        Me.Panel7 = New Panel With {.Location = New Point(6, 88), .Size = New Size(188, 52)}
        Me.TrackBar1 = New TrackBar With {.Location = New Point(2, 2), .Size = New Size(120, 45), .Maximum = 400, .Minimum = 10, .Value = 100, .TickFrequency = 50}
        Me.Label124 = New Label With {.Location = New Point(126, 6), .Size = New Size(40, 16), .Text = "倍率"}
        Me.Label125 = New Label With {.Location = New Point(126, 26), .Size = New Size(36, 16)}
        Me.Label110 = New Label With {.Location = New Point(164, 26), .Size = New Size(20, 16), .Text = "%"}
        Me.Label108 = New Label With {.Location = New Point(6, 149), .Size = New Size(14, 16), .Text = "X"}
        Me.NumericUpDown38 = New NumericUpDown With {.Location = New Point(22, 146), .Width = 60, .Maximum = 235}
        Me.Label109 = New Label With {.Location = New Point(90, 149), .Size = New Size(14, 16), .Text = "Y"}
        Me.NumericUpDown39 = New NumericUpDown With {.Location = New Point(106, 146), .Width = 60, .Maximum = 235}
        Me.miniToolStrip = New MenuStrip
        Me.MenuStrip2 = New MenuStrip
        Me.ToolStrip1 = New ToolStrip With {.LayoutStyle = ToolStripLayoutStyle.Flow}
        Me.StatusStrip1 = New StatusStrip
        Me.ContextMenuStrip1 = New ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New ContextMenuStrip(Me.components)
        Me.ファイルFToolStripMenuItem1 = New ToolStripMenuItem("ファイル(&F)")
        Me.新規作成NToolStripMenuItem = New ToolStripMenuItem("新規作成(&N)")
        Me.開くOToolStripMenuItem = New ToolStripMenuItem("開く(&O)...")
        Me.ToolStripSeparator5 = New ToolStripSeparator()
        Me.名前を付けて保存AToolStripMenuItem = New ToolStripMenuItem("名前を付けて保存(&A)...")
        Me.ToolStripSeparator6 = New ToolStripSeparator()
        Me.宛名印刷HToolStripMenuItem1 = New ToolStripMenuItem("宛名印刷(&H)")
        Me.宛名通信面印刷BToolStripMenuItem = New ToolStripMenuItem("宛名・通信面印刷(&B)...")
        Me.宛名連続印刷TToolStripMenuItem = New ToolStripMenuItem("宛名連続印刷(&T)...")
        Me.ToolStripSeparator1 = New ToolStripSeparator()
        Me.終了XToolStripMenuItem = New ToolStripMenuItem("終了(&X)")
        Me.編集EToolStripMenuItem = New ToolStripMenuItem("編集(&E)")
        Me.元に戻すToolStripMenuItem1 = New ToolStripMenuItem("元に戻す(&U)")
        Me.ToolStripSeparator8 = New ToolStripSeparator()
        Me.切り取りTToolStripMenuItem = New ToolStripMenuItem("切り取り(&T)")
        Me.コピーCToolStripMenuItem = New ToolStripMenuItem("コピー(&C)")
        Me.貼り付けPToolStripMenuItem = New ToolStripMenuItem("貼り付け(&P)")
        Me.追加ToolStripMenuItem = New ToolStripMenuItem("追加(&A)")
        Me.書式OToolStripMenuItem1 = New ToolStripMenuItem("書式(&O)")
        Me.フォントカラーCToolStripMenuItem = New ToolStripMenuItem("フォントとカラー(&C)...")
        Me.表示VToolStripMenuItem = New ToolStripMenuItem("表示(&V)")
        Me.全画面表示UToolStripMenuItem = New ToolStripMenuItem("全画面表示(&U)")
        Me.通常表示NToolStripMenuItem = New ToolStripMenuItem("通常表示(&N)")
        Me.ToolStripSeparator7 = New ToolStripSeparator()
        Me.表示設定WToolStripMenuItem = New ToolStripMenuItem("表示設定(&W)...")
        Me.ヘルプHToolStripMenuItem = New ToolStripMenuItem("ヘルプ(&H)")
        Me.バージョン情報AToolStripMenuItem = New ToolStripMenuItem("バージョン情報(&A)...")
        Me.ファイルFToolStripMenuItem = New ToolStripMenuItem("ファイル(&F)")
        Me.画像ファイルを開くOToolStripMenuItem1 = New ToolStripMenuItem("画像ファイルを開く(&O)...")
        Me.ToolStripSeparator13 = New ToolStripSeparator()
        Me.画像消去DToolStripMenuItem = New ToolStripMenuItem("画像消去(&D)")
        Me.フォントの変更FToolStripMenuItem = New ToolStripMenuItem("フォントの変更(&F)")
        Me.郵便番号PToolStripMenuItem = New ToolStripMenuItem("郵便番号(&P)")
        Me.郵便番号宛名QToolStripMenuItem = New ToolStripMenuItem("宛名(&Q)...")
        Me.郵便番号差出人RToolStripMenuItem = New ToolStripMenuItem("差出人(&R)...")
        Me.住所AToolStripMenuItem = New ToolStripMenuItem("住所(&A)")
        Me.住所宛名TToolStripMenuItem = New ToolStripMenuItem("宛名(&T)...")
        Me.住所差出人UToolStripMenuItem = New ToolStripMenuItem("差出人(&U)...")
        Me.宛名NToolStripMenuItem = New ToolStripMenuItem("宛名(&N)...")
        Me.差出人名MToolStripMenuItem = New ToolStripMenuItem("差出人名(&M)...")
        Me.表面添字RToolStripMenuItem = New ToolStripMenuItem("表面添字(&R)...")
        Me.ToolStripSeparator11 = New ToolStripSeparator()
        Me.裏面文面SToolStripMenuItem = New ToolStripMenuItem("裏面文面(&S)")
        Me.フォント色ZToolStripMenuItem = New ToolStripMenuItem("フォント(&Z)...")
        Me.色IToolStripMenuItem = New ToolStripMenuItem("色(&I)...")
        Me.裏面文面2JToolStripMenuItem = New ToolStripMenuItem("裏面文面2(&J)")
        Me.フォントToolStripMenuItem = New ToolStripMenuItem("フォント(&Z)...")
        Me.色IToolStripMenuItem1 = New ToolStripMenuItem("色(&I)...")
        Me.裏面文面3GToolStripMenuItem = New ToolStripMenuItem("裏面文面3(&G)")
        Me.フォントZToolStripMenuItem = New ToolStripMenuItem("フォント(&Z)...")
        Me.色IToolStripMenuItem2 = New ToolStripMenuItem("色(&I)...")
        Me.ToolStripSeparator26 = New ToolStripSeparator()
        Me.裏面差出人郵便番号OToolStripMenuItem = New ToolStripMenuItem("裏面差出人郵便番号(&O)")
        Me.フォントCToolStripMenuItem = New ToolStripMenuItem("フォント(&C)...")
        Me.色XToolStripMenuItem = New ToolStripMenuItem("色(&X)...")
        Me.裏面差出人住所NToolStripMenuItem = New ToolStripMenuItem("裏面差出人住所(&N)")
        Me.フォントBToolStripMenuItem = New ToolStripMenuItem("フォント(&B)...")
        Me.色QToolStripMenuItem = New ToolStripMenuItem("色(&Q)...")
        Me.裏面差出人名QToolStripMenuItem = New ToolStripMenuItem("裏面差出人名(&Q)")
        Me.フォントZToolStripMenuItem2 = New ToolStripMenuItem("フォント(&Z)...")
        Me.色IToolStripMenuItem4 = New ToolStripMenuItem("色(&I)...")
        Me.裏面電話番号TToolStripMenuItem = New ToolStripMenuItem("裏面電話番号(&T)")
        Me.フォントToolStripMenuItem1 = New ToolStripMenuItem("フォント(&F)...")
        Me.縦書きVToolStripMenuItem = New ToolStripMenuItem("縦書き(&V)")
        Me.横書きHToolStripMenuItem = New ToolStripMenuItem("横書き(&H)")
        Me.色IToolStripMenuItem3 = New ToolStripMenuItem("色(&I)...")
        Me.新規NToolStripMenuItem1 = New ToolStripMenuItem("新規(&N)")
        Me.修正ToolStripMenuItem = New ToolStripMenuItem("修正(&M)")
        Me.削除DToolStripMenuItem1 = New ToolStripMenuItem("削除(&D)")
        Me.追加AToolStripMenuItem1 = New ToolStripMenuItem("追加(&A)")
        Me.ToolStripSeparator19 = New ToolStripSeparator()
        Me.元に戻すToolStripMenuItem = New ToolStripMenuItem("元に戻す(&U)")
        Me.ToolStripSeparator21 = New ToolStripSeparator()
        Me.切り取りToolStripMenuItem = New ToolStripMenuItem("切り取り(&T)")
        Me.コピーCToolStripMenuItem1 = New ToolStripMenuItem("コピー(&C)")
        Me.貼り付けPToolStripMenuItem1 = New ToolStripMenuItem("貼り付け(&P)")
        Me.印刷PToolStripMenuItem1 = New ToolStripMenuItem("印刷(&P)...")
        Me.ToolStripSeparator22 = New ToolStripSeparator()
        Me.最新の情報に更新RToolStripMenuItem = New ToolStripMenuItem("最新の情報に更新(&R)")
        Me.ToolStripSeparator23 = New ToolStripSeparator()
        Me.最新の情報に更新_3ToolStripMenuItem1 = New ToolStripMenuItem("最新の情報に更新(&R)")
        Me.新規NToolStripButton = New ToolStripButton("新規(&N)")
        Me.開くOToolStripButton = New ToolStripButton("開く(&O)")
        Me.上書き保存SToolStripButton = New ToolStripButton("上書き保存(&S)")
        Me.上書き保存_2ToolStripButton4 = New ToolStripButton("上書き保存(&S)") With {.Visible = False}
        Me.ToolStripSeparator2 = New ToolStripSeparator()
        Me.登録UToolStripButton = New ToolStripButton("登録(&U)")
        Me.修正ToolStripButton = New ToolStripButton("修正")
        Me.削除DToolStripButton = New ToolStripButton("削除(&D)")
        Me.追加ToolStripButton = New ToolStripButton("追加")
        Me.ToolStripSeparator4 = New ToolStripSeparator()
        Me.切り取りTToolStripButton = New ToolStripButton("切り取り(&T)")
        Me.コピーCToolStripButton = New ToolStripButton("コピー(&C)")
        Me.貼り付けPToolStripButton = New ToolStripButton("貼り付け(&P)")
        Me.元に戻すUToolStripButton = New ToolStripButton("元に戻す(&U)")
        Me.ToolStripSeparator9 = New ToolStripSeparator()
        Me.印刷ToolStripSplitButton1 = New ToolStripSplitButton("印刷")
        Me.宛名印刷ToolStripButton = New ToolStripButton("宛名印刷")
        Me.ToolStripSeparator3 = New ToolStripSeparator()
        Me.オーナー情報ToolStripButton1 = New ToolStripButton("オーナー情報")
        Me.ToolStripButton4 = New ToolStripButton("地図")
        Me.ToolStripSeparator12 = New ToolStripSeparator()
        Me.ToolStripButton2 = New ToolStripButton("簡易宛名印刷")
        Me.ToolStripButton3 = New ToolStripButton("印刷プレビュー")
        Me.ToolStripSeparator32 = New ToolStripSeparator()
        Me.最初ToolStripButton = New ToolStripButton("|<")
        Me.連続戻ToolStripButton = New ToolStripButton("<<")
        Me.戻るToolStripButton = New ToolStripButton("<")
        Me.ToolStripTextBox1 = New ToolStripTextBox With {.AutoSize = False, .Width = 70, .TextBoxTextAlign = HorizontalAlignment.Center}
        Me.進むToolStripButton = New ToolStripButton(">")
        Me.連続進ToolStripButton = New ToolStripButton(">>")
        Me.最後ToolStripButton = New ToolStripButton(">|")
        Me.選択項目印刷SToolStripMenuItem = New ToolStripMenuItem("選択項目印刷(&S)...")
        Me.全項目印刷ToolStripMenuItem = New ToolStripMenuItem("全項目印刷(&A)...")
        Me.ToolStripDropDownButton1 = New ToolStripDropDownButton("表示")
        Me.ToolStripStatusLabel1 = New ToolStripStatusLabel() With {.Spring = True, .TextAlign = ContentAlignment.MiddleLeft}
        Me.ToolStripStatusLabel3 = New ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New ToolStripProgressBar()
        Me.SuspendLayout()
        Me.miniToolStrip.Items.AddRange(New ToolStripItem() {Me.ファイルFToolStripMenuItem1, Me.編集EToolStripMenuItem, Me.書式OToolStripMenuItem1,
            Me.表示VToolStripMenuItem, Me.ヘルプHToolStripMenuItem})
        Me.ファイルFToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {Me.新規作成NToolStripMenuItem, Me.開くOToolStripMenuItem,
            Me.ToolStripSeparator5, Me.名前を付けて保存AToolStripMenuItem, Me.ToolStripSeparator6, Me.宛名印刷HToolStripMenuItem1, Me.宛名通信面印刷BToolStripMenuItem,
            Me.宛名連続印刷TToolStripMenuItem, Me.ToolStripSeparator1, Me.終了XToolStripMenuItem})
        Me.編集EToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.元に戻すToolStripMenuItem1, Me.ToolStripSeparator8,
            Me.切り取りTToolStripMenuItem, Me.コピーCToolStripMenuItem, Me.貼り付けPToolStripMenuItem, Me.追加ToolStripMenuItem})
        Me.書式OToolStripMenuItem1.DropDownItems.AddRange(New ToolStripItem() {Me.フォントカラーCToolStripMenuItem})
        Me.表示VToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.全画面表示UToolStripMenuItem, Me.通常表示NToolStripMenuItem,
            Me.ToolStripSeparator7, Me.表示設定WToolStripMenuItem})
        Me.ヘルプHToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.バージョン情報AToolStripMenuItem})
        Me.ファイルFToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.画像ファイルを開くOToolStripMenuItem1, Me.ToolStripSeparator13,
            Me.画像消去DToolStripMenuItem})
        Me.フォントの変更FToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.郵便番号PToolStripMenuItem, Me.住所AToolStripMenuItem,
            Me.宛名NToolStripMenuItem, Me.差出人名MToolStripMenuItem, Me.表面添字RToolStripMenuItem, Me.ToolStripSeparator11, Me.裏面文面SToolStripMenuItem,
            Me.裏面文面2JToolStripMenuItem, Me.裏面文面3GToolStripMenuItem, Me.ToolStripSeparator26, Me.裏面差出人郵便番号OToolStripMenuItem,
            Me.裏面差出人住所NToolStripMenuItem, Me.裏面差出人名QToolStripMenuItem, Me.裏面電話番号TToolStripMenuItem})
        Me.郵便番号PToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.郵便番号宛名QToolStripMenuItem, Me.郵便番号差出人RToolStripMenuItem})
        Me.住所AToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.住所宛名TToolStripMenuItem, Me.住所差出人UToolStripMenuItem})
        Me.裏面文面SToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォント色ZToolStripMenuItem, Me.色IToolStripMenuItem})
        Me.裏面文面2JToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントToolStripMenuItem, Me.色IToolStripMenuItem1})
        Me.裏面文面3GToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントZToolStripMenuItem, Me.色IToolStripMenuItem2})
        Me.裏面差出人郵便番号OToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントCToolStripMenuItem, Me.色XToolStripMenuItem})
        Me.裏面差出人住所NToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントBToolStripMenuItem, Me.色QToolStripMenuItem})
        Me.裏面差出人名QToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントZToolStripMenuItem2, Me.色IToolStripMenuItem4})
        Me.裏面電話番号TToolStripMenuItem.DropDownItems.AddRange(New ToolStripItem() {Me.フォントToolStripMenuItem1, Me.縦書きVToolStripMenuItem,
            Me.横書きHToolStripMenuItem, Me.色IToolStripMenuItem3})
        Me.MenuStrip2.Items.AddRange(New ToolStripItem() {Me.ファイルFToolStripMenuItem, Me.フォントの変更FToolStripMenuItem})
        Me.ContextMenuStrip1.Items.AddRange(New ToolStripItem() {Me.新規NToolStripMenuItem1, Me.修正ToolStripMenuItem, Me.削除DToolStripMenuItem1,
            Me.追加AToolStripMenuItem1, Me.ToolStripSeparator19, Me.元に戻すToolStripMenuItem, Me.ToolStripSeparator21, Me.切り取りToolStripMenuItem,
            Me.コピーCToolStripMenuItem1, Me.貼り付けPToolStripMenuItem1})
        Me.ContextMenuStrip2.Items.AddRange(New ToolStripItem() {Me.印刷PToolStripMenuItem1, Me.ToolStripSeparator22, Me.最新の情報に更新RToolStripMenuItem,
            Me.ToolStripSeparator23, Me.最新の情報に更新_3ToolStripMenuItem1})
        Me.印刷ToolStripSplitButton1.DropDownItems.AddRange(New ToolStripItem() {Me.選択項目印刷SToolStripMenuItem, Me.全項目印刷ToolStripMenuItem})
        Me.ToolStrip1.Items.AddRange(New ToolStripItem() {Me.新規NToolStripButton, Me.開くOToolStripButton, Me.上書き保存SToolStripButton,
            Me.上書き保存_2ToolStripButton4, Me.ToolStripSeparator2, Me.登録UToolStripButton, Me.修正ToolStripButton, Me.削除DToolStripButton,
            Me.追加ToolStripButton, Me.ToolStripSeparator4, Me.切り取りTToolStripButton, Me.コピーCToolStripButton, Me.貼り付けPToolStripButton,
            Me.元に戻すUToolStripButton, Me.ToolStripSeparator9, Me.印刷ToolStripSplitButton1, Me.宛名印刷ToolStripButton, Me.ToolStripSeparator3,
            Me.オーナー情報ToolStripButton1, Me.ToolStripButton4, Me.ToolStripSeparator12, Me.ToolStripButton2, Me.ToolStripButton3,
            Me.ToolStripSeparator32, Me.最初ToolStripButton, Me.連続戻ToolStripButton, Me.戻るToolStripButton, Me.ToolStripTextBox1, Me.進むToolStripButton,
            Me.連続進ToolStripButton, Me.最後ToolStripButton})
        For Each i As ToolStripItem In Me.ToolStrip1.Items : i.DisplayStyle = ToolStripItemDisplayStyle.Text : Next
        Me.StatusStrip1.Items.AddRange(New ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4,
            Me.ToolStripProgressBar1})
        Me.分類ComboBox.Items.AddRange(New Object() {"家族", "親戚", "友人", "会社", "取引先", "その他"})
        Me.ComboBox1.Items.AddRange(New Object() {"様", "殿", "くん", "ちゃん"})
        Me.ComboBox2.Items.AddRange(New Object() {"様", "殿", "くん", "ちゃん"})
        Me.ComboBox3.Items.AddRange(New Object() {"様", "殿", "くん", "ちゃん"})
        Me.都道府県ComboBox.Items.AddRange(New Object() {"北海道", "青森県", "岩手県", "宮城県", "秋田県", "山形県", "福島県", "茨城県", "栃木県", "群馬県", "埼玉県", "千葉県", "東京都",
            "神奈川県", "新潟県", "富山県", "石川県", "福井県", "山梨県", "長野県", "岐阜県", "静岡県", "愛知県", "三重県", "滋賀県", "京都府", "大阪府", "兵庫県", "奈良県", "和歌山県", "鳥取県", "島根県",
            "岡山県", "広島県", "山口県", "徳島県", "香川県", "愛媛県", "高知県", "福岡県", "佐賀県", "長崎県", "熊本県", "大分県", "宮崎県", "鹿児島県", "沖縄県"})
        Me.ComboBox6.Items.AddRange(New Object() {"はがき", "長形3号", "長形4号", "角形2号"})
        Me.Panel1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListBox1.ContextMenuStrip = Me.ContextMenuStrip2 : Me.ListBox2.ContextMenuStrip = Me.ContextMenuStrip2 : Me.ListBox3.ContextMenuStrip = Me.ContextMenuStrip2
        Me.Panel3.Controls.AddRange(New Control() {Me.Label147, Me.Label151, Me.Label153, Me.Label152, Me.Label154, Me.Label155, Me.Label156,
            Me.Label157, Me.Label158, Me.Label144, Me.Label146, Me.Label150, Me.ProgressBar1})
        Me.Panel1.Controls.AddRange(New Control() {Me.Label148, Me.分類ComboBox, Me.ComboBox8, Me.Label2, Me.カナTextBox, Me.Button7, Me.Label143,
            Me.Label5, Me.Label1, Me.名前TextBox, Me.検索Button, Me.Label145, Me.Label54, Me.Label21, Me.配偶者TextBox, Me.Label64, Me.Label75, Me.Label27,
            Me.子供1TextBox, Me.子供2TextBox, Me.子供3TextBox, Me.Label3, Me.郵便番号1TextBox, Me.郵便番号2TextBox, Me.Label15, Me.Label4, Me.都道府県ComboBox,
            Me.Label11, Me.市町村TextBox, Me.地図Button, Me.Label6, Me.電話番号TextBox, Me.Label16, Me.Label7, Me.携帯番号TextBox, Me.Label17, Me.Label24,
            Me.FAXTextBox, Me.Label18, Me.Label20, Me.携帯メールTextBox, Me.Button27, Me.Label19, Me.Label9, Me.PCメールTextBox, Me.Button3, Me.Label10,
            Me.URLTextBox, Me.Button4, Me.Label8, Me.備考TextBox, Me.Button5, Me.PictureBox2, Me.Button1, Me.Button2, Me.Button8, Me.Button11,
            Me.Button15, Me.Button16, Me.Button17, Me.Button19, Me.Button20, Me.Button21, Me.Button22, Me.Button23, Me.Button24, Me.Button25,
            Me.Button26})
        Me.Panel6.Controls.AddRange(New Control() {Me.PictureBox1})
        Me.Panel4.Controls.AddRange(New Control() {Me.PictureBox3})
        Me.GroupBox20.Controls.AddRange(New Control() {Me.TextBox10})
        Me.GroupBox6.Controls.AddRange(New Control() {Me.NumericUpDown1, Me.NumericUpDown2, Me.NumericUpDown3, Me.NumericUpDown4, Me.TextBox1,
            Me.Label34, Me.NumericUpDown7, Me.Label35, Me.TextBox2, Me.Label36, Me.NumericUpDown8, Me.RadioButton11, Me.RadioButton12, Me.CheckBox1})
        Me.GroupBox22.Controls.AddRange(New Control() {Me.NumericUpDown5, Me.NumericUpDown6, Me.ComboBox7, Me.TextBox8, Me.Label136,
            Me.NumericUpDown42})
        Me.GroupBox23.Controls.AddRange(New Control() {Me.NumericUpDown9, Me.NumericUpDown10, Me.NumericUpDown11, Me.NumericUpDown12})
        Me.GroupBox21.Controls.AddRange(New Control() {Me.CheckBox2, Me.ComboBox1, Me.CheckBox3, Me.ComboBox2, Me.CheckBox4, Me.CheckBox5,
            Me.ComboBox3})
        Me.GroupBox7.Controls.AddRange(New Control() {Me.Label52, Me.NumericUpDown13, Me.Label53, Me.NumericUpDown14, Me.CheckBox12, Me.CheckBox11})
        Me.GroupBox11.Controls.AddRange(New Control() {Me.Label44, Me.NumericUpDown21, Me.Label45, Me.NumericUpDown22})
        Me.GroupBox8.Controls.AddRange(New Control() {Me.Label142, Me.ComboBox4, Me.Button10, Me.Label104, Me.Label50, Me.NumericUpDown15,
            Me.Label51, Me.NumericUpDown16})
        Me.GroupBox9.Controls.AddRange(New Control() {Me.CheckBox7, Me.CheckBox8, Me.CheckBox9, Me.CheckBox10})
        Me.GroupBox10.Controls.AddRange(New Control() {Me.Label46, Me.NumericUpDown17, Me.Label47, Me.NumericUpDown18, Me.Label48,
            Me.NumericUpDown19, Me.Label49, Me.NumericUpDown20})
        Me.GroupBox12.Controls.AddRange(New Control() {Me.Label133, Me.TextBox3, Me.Label40, Me.NumericUpDown23, Me.Label41, Me.TextBox4, Me.Label42,
            Me.NumericUpDown24, Me.Label43})
        Me.GroupBox14.Controls.AddRange(New Control() {Me.TextBox5, Me.Label111, Me.NumericUpDown25, Me.Label112, Me.NumericUpDown26,
            Me.RadioButton3, Me.RadioButton4, Me.RadioButton5})
        Me.GroupBox15.Controls.AddRange(New Control() {Me.TextBox6, Me.Label113, Me.NumericUpDown27, Me.Label114, Me.NumericUpDown28})
        Me.GroupBox16.Controls.AddRange(New Control() {Me.TextBox7, Me.Label115, Me.NumericUpDown29, Me.Label116, Me.NumericUpDown30})
        Me.GroupBox24.Controls.AddRange(New Control() {Me.RadioButton6, Me.RadioButton7})
        Me.GroupBox19.Controls.AddRange(New Control() {Me.Label123, Me.NumericUpDown37})
        Me.GroupBox17.Controls.AddRange(New Control() {Me.Label130, Me.Label121, Me.Label122, Me.Label117, Me.NumericUpDown31, Me.NumericUpDown32,
            Me.Label118, Me.NumericUpDown33, Me.NumericUpDown34, Me.Label119, Me.NumericUpDown35, Me.NumericUpDown36, Me.Label120,
            Me.NumericUpDown40, Me.NumericUpDown41, Me.Label129, Me.Label126, Me.Label127})
        Me.GroupBox13.Controls.AddRange(New Control() {Me.RadioButton1, Me.RadioButton2})
        Me.GroupBox18.Controls.AddRange(New Control() {Me.Button12, Me.Button14, Me.Button13, Me.ComboBox5, Me.RadioButton8, Me.RadioButton9,
            Me.RadioButton10, Me.Panel7, Me.Label108, Me.NumericUpDown38, Me.Label109, Me.NumericUpDown39})
        Me.Panel7.Controls.AddRange(New Control() {Me.TrackBar1, Me.Label124, Me.Label125, Me.Label110})
        Me.TabPage1.Controls.AddRange(New Control() {Me.Panel3, Me.SplitContainer1, Me.Panel1})
        Me.SplitContainer1.Panel1.Controls.AddRange(New Control() {Me.ListBox1})
        Me.SplitContainer1.Panel2.Controls.AddRange(New Control() {Me.ListBox2, Me.ListBox3})
        Me.TabPage2.Controls.AddRange(New Control() {Me.SplitContainer2, Me.Button18, Me.Label135, Me.ComboBox6, Me.Panel6, Me.Panel4, Me.Label101,
            Me.Label159, Me.Label102, Me.Label160, Me.Label103, Me.Label161, Me.Label105, Me.Label162, Me.Label106, Me.Label163, Me.Label107,
            Me.Label164, Me.Label128, Me.Label165, Me.Label131, Me.Label166, Me.TabControl2, Me.GroupBox13, Me.GroupBox20, Me.CheckBox13, Me.CheckBox15, Me.Label12,
            Me.CheckBox6, Me.CheckBox14, Me.CheckBox16, Me.Label168, Me.Label169, Me.MenuStrip2})
        Me.SplitContainer2.Panel1.Controls.AddRange(New Control() {Me.tvFolders})
        Me.SplitContainer2.Panel2.Controls.AddRange(New Control() {Me.lvFolder})
        Me.TabPage3.Controls.AddRange(New Control() {Me.GroupBox6, Me.GroupBox22, Me.GroupBox23, Me.CheckBox17, Me.TextBox9, Me.Label139,
            Me.NumericUpDown43, Me.NumericUpDown44, Me.GroupBox21})
        Me.TabPage4.Controls.AddRange(New Control() {Me.GroupBox7, Me.GroupBox11, Me.GroupBox8, Me.GroupBox9, Me.GroupBox10, Me.GroupBox12, Me.Label39})
        Me.TabPage5.Controls.AddRange(New Control() {Me.GroupBox14, Me.GroupBox15, Me.GroupBox16, Me.GroupBox24, Me.GroupBox19, Me.GroupBox17,
            Me.GroupBox18})
        Me.TabControl2.TabPages.AddRange(New TabPage() {Me.TabPage3, Me.TabPage4, Me.TabPage5})
        Me.TabControl1.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2})
        Me.ComboBox6.Text = "はがき"
        Me.ClientSize = New Size(1000, 705)
        Me.Controls.AddRange(New Control() {Me.TabControl1, Me.ToolStrip1, Me.StatusStrip1, Me.miniToolStrip})
        Me.MainMenuStrip = Me.miniToolStrip
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "住所録"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
