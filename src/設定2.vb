' Lets the user edit the application's settings in a property grid and, on confirmation, pushes
' them onto the main form Form1. Button1_Click copies fonts and colors from My.Settings onto
' Form1's controls, redraws the toolbar's gradient background, resizes two text boxes to fit their
' text, re-lays out the controls below them, then saves the settings and closes. The grid edits
' My.Settings itself, so the Cancel button, a failure while applying, and closing without an OK
' result each call Reload to go back to the stored values. Form1's ReturnDialog flag is set True
' when applying finishes without an exception, and False on failure or Cancel.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Public Class 設定2
    Private Sub 設定2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The grid writes each change straight into My.Settings, so Form1 is not touched until
        ' Button1_Click copies the values across, and nothing is persisted until Save.
        Me.PropertyGrid1.SelectedObject = My.Settings
    End Sub

    Public Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Works on Form1's default instance through With, so every dotted name below is a Form1
        ' control; if any assignment or the bitmap creation throws, control jumps to Catch and the
        ' remaining assignments are skipped, but the sizing, layout, save and close after End Try
        ' still run.
        With Form1
            Try
                .名前TextBox.Font = My.Settings.名前TextBox
                .配偶者TextBox.Font = My.Settings.配偶者TextBox
                .子供1TextBox.Font = My.Settings.子供1TextBox
                .子供2TextBox.Font = My.Settings.子供2TextBox
                .子供3TextBox.Font = My.Settings.子供3TextBox
                ' 分類ComboBox and ComboBox8 have no settings of their own: they take the カナTextBox
                ' font here, and below also the カナText fore color and カナBox back color, so after
                ' this method they match カナTextBox.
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
                .BackColor = My.Settings.Form
                .MenuStrip2.BackColor = My.Settings.MenuBar
                .StatusStrip1.BackColor = My.Settings.MenuBar
                .Panel1.BackColor = My.Settings.Panel
                .TabPage2.BackColor = My.Settings.Panel
                .Panel3.BackColor = My.Settings.MenuBar
                .Panel3.ForeColor = My.Settings.MenuText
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
                ' Setting names do not all follow the control names: FAXTextBox reads FAX番号Box and
                ' URLTextBox reads HPアドレスBox.
                .FAXTextBox.BackColor = My.Settings.FAX番号Box
                .備考TextBox.BackColor = My.Settings.備考Box
                .携帯メールTextBox.BackColor = My.Settings.携帯メールBox
                .PCメールTextBox.BackColor = My.Settings.PCメールBox
                .URLTextBox.BackColor = My.Settings.HPアドレスBox
                .ToolStripTextBox1.BackColor = My.Settings.Panel
                ' These eight labels take 住所録ToolBar下部 as background, the same value used as the
                ' end color of ToolStrip1's gradient below; their text color comes from
                ' リストボックス背景1.
                .Label101.BackColor = My.Settings.住所録ToolBar下部
                .Label102.BackColor = My.Settings.住所録ToolBar下部
                .Label103.BackColor = My.Settings.住所録ToolBar下部
                .Label105.BackColor = My.Settings.住所録ToolBar下部
                .Label106.BackColor = My.Settings.住所録ToolBar下部
                .Label107.BackColor = My.Settings.住所録ToolBar下部
                .Label128.BackColor = My.Settings.住所録ToolBar下部
                .Label131.BackColor = My.Settings.住所録ToolBar下部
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
                With .Label153
                    ' Label153 is colored by its current text: 土 gives blue, 日 gives red, anything
                    ' else LabelText; the choice is made only at this moment, so a later change of
                    ' the text is not recolored here.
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
                .CheckBox13.ForeColor = My.Settings.LabelText
                .CheckBox15.ForeColor = My.Settings.LabelText
                .GroupBox20.ForeColor = My.Settings.LabelText
                .MenuStrip2.ForeColor = My.Settings.MenuText
                .フォントの変更FToolStripMenuItem.ForeColor = My.Settings.MenuText
                .ToolStripStatusLabel1.ForeColor = My.Settings.MenuText
                .ToolStripStatusLabel3.ForeColor = My.Settings.MenuText
                .ToolStripStatusLabel4.ForeColor = My.Settings.MenuText
                ' The bitmap is sized to ToolStrip1 as it is now, so the gradient is not redrawn
                ' here if the strip is later resized; a zero width or height makes the Bitmap
                ' constructor throw ArgumentException, which lands in the Catch below.
                Dim Bmp As New Bitmap(.ToolStrip1.Width, .ToolStrip1.Height)

                Dim g As Graphics = Graphics.FromImage(Bmp)
                ' VisibleClipBounds of a Graphics made from a bitmap covers the whole bitmap, so
                ' the vertical gradient runs from 住所録ToolBar上部 at the top edge to 住所録ToolBar下部 at
                ' the bottom edge.
                Dim Gb As New LinearGradientBrush(g.VisibleClipBounds, My.Settings.住所録ToolBar上部, My.Settings.住所録ToolBar下部, LinearGradientMode.Vertical)
                g.FillRectangle(Gb, g.VisibleClipBounds)
                ' The brush and Graphics are released here, but Bmp is not, because ToolStrip1
                ' keeps drawing it as its background. The bitmap it replaces is released.
                Gb.Dispose()
                g.Dispose()
                Dim 前のBmp As Image = .ToolStrip1.BackgroundImage
                .ToolStrip1.BackgroundImage = Bmp
                If 前のBmp IsNot Nothing Then 前のBmp.Dispose()
                ' ReturnDialog becomes True only when every statement above ran without throwing.
                My.Forms.Form1.ReturnDialog = True

            Catch ex As Exception
                MessageBox.Show("[例外発生]  " & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Reload puts the stored values back in memory, so the Save near the end of the
                ' method writes the stored values rather than the failed edits; controls assigned
                ' before the exception keep the new values.
                My.Settings.Reload()
                My.Forms.Form1.ReturnDialog = False
            End Try

            'XスクロールバーY可変1
            Dim myTextBox As System.Windows.Forms.TextBox = .名前TextBox

            'グラフィックを作成
            Dim g1 As Graphics = myTextBox.CreateGraphics()
            'テキストの大きさを計測する
            'テキストがTextBoxに収まるか調べる
            Dim size As SizeF = g1.MeasureString(myTextBox.Text, myTextBox.Font)
            g1.Dispose()

            ' This runs after the fonts are applied, so the measurement and Font.Height use the
            ' new font, and it must run before the layout below, which reads the resulting
            ' heights. Text wider than the inner width gets a horizontal scroll bar and a height
            ' of font height plus 23, otherwise plus 5; a 12-pixel font gives 35 or 17. Empty text
            ' measures zero wide and takes the no-scroll-bar branch.
            If size.Width > myTextBox.ClientSize.Width Then
                '横に長過ぎる時
                'スクロールバーXのみを付ける
                myTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
                'TextBoxのサイズを調整する
                myTextBox.Height = myTextBox.Font.Height + 23
            Else
                '横が長くない時
                'スクロールバーを表示しない
                myTextBox.ScrollBars = System.Windows.Forms.ScrollBars.None
                myTextBox.Height = myTextBox.Font.Height + 5
            End If



            '市町村名
            'スクロールバー横に
            'スクロールバー可変
            Dim myTextBox1 As System.Windows.Forms.TextBox = .市町村TextBox

            'グラフィックを作成
            Dim g2 As Graphics = myTextBox1.CreateGraphics()
            'テキストの大きさを計測する
            'テキストがTextBoxに収まるか調べる
            Dim size1 As SizeF = g2.MeasureString(myTextBox1.Text, myTextBox1.Font)
            g2.Dispose()

            ' 市町村TextBox gets the same fit test and heights as 名前TextBox above; its Location is
            ' set below, relative to 都道府県ComboBox.
            If size1.Width > myTextBox1.ClientSize.Width Then
                '横に長過ぎる時
                'スクロールバーXのみを付ける
                myTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
                'TextBoxのサイズを調整する
                myTextBox1.Height = myTextBox1.Font.Height + 23
            Else
                '横が長くない時
                'スクロールバーを表示しない
                myTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.None
                myTextBox1.Height = myTextBox1.Font.Height + 5
            End If


            '各パーツの位置を変更
            .名前TextBox.Location = New System.Drawing.Point(.名前TextBox.Location.X, .カナTextBox.Location.Y + .カナTextBox.Height + 1)
            ' Label1 and Label145 follow 名前TextBox's new Y, and 検索Button sits 3 pixels lower.
            .Label1.Location = New System.Drawing.Point(.Label1.Location.X, .名前TextBox.Location.Y)
            .Label145.Location = New System.Drawing.Point(.Label145.Location.X, .名前TextBox.Location.Y)
            '検索ボタン
            .検索Button.Location = New System.Drawing.Point(.検索Button.Location.X, .名前TextBox.Location.Y + 3)
            ' Each row is placed from the heights computed above: 名前TextBox was put 1 pixel below
            ' カナTextBox and 配偶者TextBox goes 3 pixels below 名前TextBox, e.g. カナ at Y 40 and 20 high
            ' puts 名前 at 61, and a 35-high 名前 puts 配偶者 at 99; the child boxes take the same Y.
            .配偶者TextBox.Location = New System.Drawing.Point(.配偶者TextBox.Location.X, .名前TextBox.Location.Y + .名前TextBox.Height + 3)
            .子供1TextBox.Location = New System.Drawing.Point(.子供1TextBox.Location.X, .配偶者TextBox.Location.Y)
            .子供2TextBox.Location = New System.Drawing.Point(.子供2TextBox.Location.X, .配偶者TextBox.Location.Y)
            .子供3TextBox.Location = New System.Drawing.Point(.子供3TextBox.Location.X, .配偶者TextBox.Location.Y)
            .Label21.Location = New System.Drawing.Point(.Label21.Location.X, .配偶者TextBox.Location.Y)
            ' Label27 copies Label21's Y, which was set on the line before, so these two lines
            ' must stay in this order.
            .Label27.Location = New System.Drawing.Point(.Label27.Location.X, .Label21.Location.Y)
            '市町村名
            .市町村TextBox.Location = New System.Drawing.Point(.都道府県ComboBox.Location.X, .都道府県ComboBox.Location.Y + .都道府県ComboBox.Height + 3)
            ' 市町村TextBox is left-aligned with 都道府県ComboBox and placed 3 pixels below it; Label11
            ' tracks its Y, and 地図Button goes 6 pixels right of its right edge, so the button must
            ' be placed after the text box.
            .Label11.Location = New System.Drawing.Point(.Label11.Location.X, .市町村TextBox.Location.Y)
            '地図ボタン
            .地図Button.Location = New System.Drawing.Point(.市町村TextBox.Location.X + .市町村TextBox.Width + 6, .市町村TextBox.Location.Y)

            ' ShowDB is called and Panel1 and ListBox1 are repainted so they draw with the new
            ' colors; Save then persists My.Settings, including values put back by the Catch,
            ' before the dialog closes.
            .ShowDB()
            .Panel1.Refresh()
            .ListBox1.Refresh()
            My.Settings.Save()
            Me.Close()
        End With

    End Sub

    ''' <summary>
    ''' Button2 is the CancelButton, so Esc runs this too. Closing the window from its title bar
    ''' does not run this handler; FormClosing reloads then.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        My.Settings.Reload()
        ' False is the same value the failure path of Button1_Click leaves in Form1's
        ' ReturnDialog.
        My.Forms.Form1.ReturnDialog = False
        ' Close raises FormClosing, which reloads once more unless DialogResult is OK.
        Me.Close()
    End Sub

    'OK 以外（キャンセル、タイトルバー）で閉じるときは、保存していない編集を捨てる
    Private Sub 設定2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The check reads DialogResult only, not which handler closed the form; after Button2 the
        ' settings are reloaded a second time, and after Button1 any reload reads back what Save
        ' just wrote.
        If Me.DialogResult <> DialogResult.OK Then My.Settings.Reload()
    End Sub
End Class
