Imports System.Text.RegularExpressions
Partial Public Class Form1

#Region "宛名面（表面）のレイアウト"
    ' はがきの郵便番号の赤枠（mm）: 1 桁目の左からの位置、幅、高さ。上 3 桁は 7.0、下 4 桁は 6.8 間隔
    Private Shared ReadOnly 宛名枠X As Single() = {0, 7, 14, 21.8, 28.6, 35.4, 42.2}
    ''' <summary>
    ''' Size in mm of each addressee postcode box; 郵便番号描画 centers one digit in each.
    ''' </summary>
    Private Const 宛名枠W As Single = 5.7, 宛名枠H As Single = 8
    ' 差出人の枠（左下の小さい枠）
    Private Shared ReadOnly 差出人枠X As Single() = {0, 4, 8, 13, 17, 21, 25}
    ''' <summary>
    ''' Size in mm of each small sender postcode box, placed from NumericUpDown13 and
    ''' NumericUpDown14.
    ''' </summary>
    Private Const 差出人枠W As Single = 3.6, 差出人枠H As Single = 5.4

    ''' <summary>
    ''' ComboBox6 の用紙の大きさ（mm、幅 × 高さ）。
    ''' </summary>
    Friend Function 用紙サイズ() As SizeF
        ' Any text other than the three envelope names, "はがき" included, gives the 100 × 148 mm
        ' postcard.
        Select Case Me.ComboBox6.Text
            Case "長形3号" : Return New SizeF(120, 235)
            Case "長形4号" : Return New SizeF(90, 205)
            Case "角形2号" : Return New SizeF(240, 332)
            Case Else : Return New SizeF(100, 148)
        End Select
    End Function

    ''' <summary>
    ''' 指定範囲内の座標取得: 表面の X・Y の上限を用紙の幅・高さにする。超えていた値は上限に収まる。
    ''' </summary>
    Friend Sub V_point()
        Dim s As SizeF = 用紙サイズ()
        ' X positions on the address side. Lowering Maximum below a control's Value pulls the
        ' Value down to it, which raises ValueChanged and so redraws.
        For Each n As NumericUpDown In New NumericUpDown() {NumericUpDown1, NumericUpDown3, NumericUpDown5, NumericUpDown9, NumericUpDown11, NumericUpDown43, _
                                                           NumericUpDown13, NumericUpDown15, NumericUpDown17, NumericUpDown19, NumericUpDown21}
            n.Maximum = CDec(s.Width)
        Next
        ' The matching Y positions, bounded by the paper height.
        For Each n As NumericUpDown In New NumericUpDown() {NumericUpDown2, NumericUpDown4, NumericUpDown6, NumericUpDown10, NumericUpDown12, NumericUpDown44, _
                                                           NumericUpDown14, NumericUpDown16, NumericUpDown18, NumericUpDown20, NumericUpDown22}
            n.Maximum = CDec(s.Height)
        Next
    End Sub

    ''' <summary>
    ''' 表面のプレビューを描き直す。差出人側の位置と、いま表示している 1 件の欄が変わったときも呼ばれる。
    ''' </summary>
    Public Sub ReLoad() Handles NumericUpDown1.ValueChanged, NumericUpDown2.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown4.ValueChanged, _
                               NumericUpDown5.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown8.ValueChanged, _
                               NumericUpDown9.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown12.ValueChanged, _
                               NumericUpDown42.ValueChanged, NumericUpDown43.ValueChanged, NumericUpDown44.ValueChanged, _
                               NumericUpDown13.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown15.ValueChanged, _
                               NumericUpDown16.ValueChanged, NumericUpDown17.ValueChanged, NumericUpDown18.ValueChanged, _
                               NumericUpDown19.ValueChanged, NumericUpDown20.ValueChanged, NumericUpDown21.ValueChanged, _
                               NumericUpDown22.ValueChanged, NumericUpDown23.ValueChanged, NumericUpDown24.ValueChanged, _
                               名前TextBox.TextChanged, 郵便番号1TextBox.TextChanged, 郵便番号2TextBox.TextChanged, _
                               都道府県ComboBox.TextChanged, 市町村TextBox.TextChanged, 配偶者TextBox.TextChanged, _
                               子供1TextBox.TextChanged, 子供2TextBox.TextChanged, 子供3TextBox.TextChanged
        ' Invalidate only queues a repaint; the drawing itself happens in PictureBox1_Paint.
        Me.PictureBox1.Invalidate()
    End Sub

    '用紙を変えたら表面・裏面の位置の上限を合わせ、封筒なら添字を使えるようにする（TabControl2 の Case 0, 1 と同じ）
    Private Sub ComboBox6_SelectedIndexChanged() Handles ComboBox6.SelectedIndexChanged
        ' Both sides' position limits follow the new paper before redrawing, so values too large
        ' for a smaller paper are clamped first.
        V_point()
        V_point2()
        ' The envelope subscript can be turned on only for envelope sizes.
        Me.CheckBox17.Enabled = Me.ComboBox6.Text <> "はがき"
        ReLoad()
        ' PictureBox3 is the message-side preview, which also depends on the paper size.
        Me.PictureBox3.Invalidate()
    End Sub

    ''' <summary>
    ''' 用紙を PictureBox1 に収まる倍率で描き、宛名面を重ねる。はがきの郵便番号の赤枠（差出人の枠は差出人を印刷するとき）は
    ''' 印刷済みのものなので、プレビューにだけ描く。
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim s As SizeF = 用紙サイズ()
        Dim g As Graphics = e.Graphics
        g.PageUnit = GraphicsUnit.Millimeter
        ' Scales the paper to fit the box. Pixels × 25.4 / dpi gives the box size in mm, which is
        ' divided by the paper size: a 301 × 445 pixel box at 96 dpi with a 100 × 148 mm postcard
        ' gives 0.79375 both ways. The −1 keeps the right and bottom border inside the box.
        g.PageScale = Math.Min((Me.PictureBox1.ClientSize.Width - 1) * 25.4F / g.DpiX / s.Width, (Me.PictureBox1.ClientSize.Height - 1) * 25.4F / g.DpiY / s.Height)
        宛名面描画(g)
        ' 宛名面描画 restores its own state on return, so the frames need the mm transform set up again
        ' here.
        Dim st As Drawing2D.GraphicsState = mm座標(g)
        ' A pen width of 0 draws one pixel wide at any scale.
        g.DrawRectangle(New Pen(Color.Gray, 0), 0, 0, s.Width, s.Height)
        If Me.ComboBox6.Text = "はがき" Then
            Dim p As New Pen(Color.Red, 0)
            For i As Integer = 0 To 6
                ' Each box sits at the postcode position plus its offset; for example, the fourth
                ' box is at NumericUpDown1 + 21.8 mm.
                g.DrawRectangle(p, NumericUpDown1.Value + 宛名枠X(i), NumericUpDown2.Value, 宛名枠W, 宛名枠H)
                If Me.CheckBox6.Checked Then g.DrawRectangle(p, NumericUpDown13.Value + 差出人枠X(i), NumericUpDown14.Value, 差出人枠W, 差出人枠H)
            Next
        End If
        ' Puts back the Millimeter unit and scale that this method set for 宛名面描画.
        g.Restore(st)
    End Sub

    ''' <summary>
    ''' 呼ぶ側が決めた PageUnit（Millimeter）と PageScale を、1 mm を 1 とする座標変換に置き換える。
    ''' Mono の libgdiplus は文字の位置と大きさに PageUnit と PageScale を使わないので、Pixel で描く。
    ''' </summary>
    Private Function mm座標(ByVal g As Graphics) As Drawing2D.GraphicsState
        Dim st As Drawing2D.GraphicsState = g.Save()
        ' Pixels per mm times the caller's scale. At 96 dpi with scale 0.79375 that is 3 pixels
        ' per mm; a 300 dpi bitmap with scale 1 gives about 11.8.
        Dim k As Single = g.DpiX / 25.4F * g.PageScale
        g.PageUnit = GraphicsUnit.Pixel
        g.PageScale = 1
        g.ScaleTransform(k, k)
        ' The caller must pass this state to Restore to get its own PageUnit and PageScale back.
        Return st
    End Function

    ''' <summary>
    ''' 表示中の 1 件の宛名面を mm 単位で描く（用紙の左上が 0, 0。PageUnit = Millimeter と PageScale は呼ぶ側が決める）。
    ''' 宛名は RadioButton1 で縦書き、RadioButton2 で横書き（住所の数字は RadioButton11 で漢数字、RadioButton12 でそのまま）。
    ''' 差出人は CheckBox6 のとき描き、CheckBox11 なら縦書き。
    ''' </summary>
    Friend Sub 宛名面描画(ByVal g As Graphics)
        Dim st As Drawing2D.GraphicsState = mm座標(g)
        ' RadioButton1 makes the address, name, honorific, joint names and subscript vertical
        ' together.
        Dim 縦 As Boolean = Me.RadioButton1.Checked

        '宛名の郵便番号
        郵便番号描画(g, Me.郵便番号1TextBox.Text, Me.郵便番号2TextBox.Text, fnt, NumericUpDown1.Value, NumericUpDown2.Value, 宛名枠X, 宛名枠W, 宛名枠H)

        '住所・名前は 簡易宛名印刷 と同じ規則で改行する
        Dim 住所 As String = Replace(Me.市町村TextBox.Text.Replace(" ", ""), TextBox1.Text, TextBox1.Text & ControlChars.NewLine & Space(NumericUpDown7.Value * -1))
        住所 = Replace(住所, TextBox2.Text, TextBox2.Text & ControlChars.NewLine & Space(NumericUpDown8.Value * -1 + 30))
        ' Replace returns Nothing when the town field is empty. The <> "" test treats Nothing as
        ' empty, so .Replace is never called on it. ASCII digits and full-width digits (U+FF10
        ' onward) both become kanji numerals.
        If Me.RadioButton11.Checked AndAlso 住所 <> "" Then
            For i As Integer = 0 To 9
                住所 = 住所.Replace(CStr(i), "〇一二三四五六七八九"(i)).Replace(ChrW(&HFF10 + i), "〇一二三四五六七八九"(i))
            Next
        End If
        文字描画(g, Me.都道府県ComboBox.Text & 住所, fnt2, NumericUpDown3.Value, NumericUpDown4.Value, 縦)
        ' The name breaks after TextBox8's text, and the next line is indented by
        ' NumericUpDown42's value.
        Dim 名前 As String = Replace(Me.名前TextBox.Text, TextBox8.Text, TextBox8.Text & ControlChars.NewLine & Space(NumericUpDown42.Value * -1))
        文字描画(g, 名前, fnt3, NumericUpDown5.Value, NumericUpDown6.Value, 縦)
        文字描画(g, Me.ComboBox7.Text, fnt3, NumericUpDown11.Value, NumericUpDown12.Value, 縦)

        '連名: 1 人ごとに 1 列（横書きは 1 行）ずらす。敬称は宛名の敬称の行（列）にそろえる
        Dim 連名() As CheckBox = {CheckBox2, CheckBox3, CheckBox4, CheckBox5}
        Dim 連名欄() As TextBox = {配偶者TextBox, 子供1TextBox, 子供2TextBox, 子供3TextBox}
        Dim 連名敬称() As ComboBox = {ComboBox1, ComboBox2, ComboBox3, ComboBox3}
        ' d grows only for names actually drawn, so an unchecked or empty entry leaves no gap.
        Dim d As Single = 0
        For i As Integer = 0 To 3
            If 連名(i).Checked AndAlso 連名欄(i).Text <> "" Then
                ' Vertical text puts each person one column further left, with the honorific at
                ' the main honorific's Y (NumericUpDown12). Horizontal text puts each person one
                ' line lower, with the honorific at the main honorific's X (NumericUpDown11).
                If 縦 Then
                    文字描画(g, 連名欄(i).Text, fnt3, NumericUpDown9.Value - d, NumericUpDown10.Value, True)
                    文字描画(g, 連名敬称(i).Text, fnt3, NumericUpDown9.Value - d, NumericUpDown12.Value, True)
                Else
                    文字描画(g, 連名欄(i).Text, fnt3, NumericUpDown9.Value, NumericUpDown10.Value + d, False)
                    文字描画(g, 連名敬称(i).Text, fnt3, NumericUpDown11.Value, NumericUpDown10.Value + d, False)
                End If
                ' One step is 1.2 times the font size in mm, so a 12 pt font moves 5.08 mm.
                d += 行送り(fnt3)
            End If
        Next

        '封筒の添字
        If Me.CheckBox17.Checked Then 文字描画(g, Me.TextBox9.Text, fnt15, NumericUpDown43.Value, NumericUpDown44.Value, 縦)

        If Me.CheckBox6.Checked Then
            '差出人: オーナー情報の名前と、Button10 で選んだ行（Label104）。行の頭が郵便番号ならそれを枠に入れ、残りを住所とする
            Dim 縦2 As Boolean = Me.CheckBox11.Checked
            If Me.CheckBox12.Checked Then
                ' "〒123-4567 …" gives groups 123 and 4567. Without a match both groups are empty
                ' and Length is 0, so no postcode is drawn and the whole text becomes the address.
                Dim m As Match = Regex.Match(Me.Label104.Text, "^〒?\s*(\d{3})-?(\d{4})\s*")
                郵便番号描画(g, m.Groups(1).Value, m.Groups(2).Value, fnt0, NumericUpDown13.Value, NumericUpDown14.Value, 差出人枠X, 差出人枠W, 差出人枠H)
                ' The address is whatever follows the matched postcode and spaces, broken after
                ' TextBox3 and TextBox4 the same way as the addressee's address.
                Dim 行 As String = Replace(Me.Label104.Text.Substring(m.Length), TextBox3.Text, TextBox3.Text & ControlChars.NewLine & Space(NumericUpDown23.Value * -1))
                行 = Replace(行, TextBox4.Text, TextBox4.Text & ControlChars.NewLine & Space(NumericUpDown24.Value * -1 + 30))
                文字描画(g, 行, fnt1, NumericUpDown15.Value, NumericUpDown16.Value, 縦2)
            End If
            文字描画(g, オーナー情報.読込()(0), fnt5, NumericUpDown21.Value, NumericUpDown22.Value, 縦2)
        End If
        g.Restore(st)
    End Sub

    'フォントの大きさを mm にしたもの（mm座標 の中で使う）
    Private Shared Function mmFont(ByVal f As Font) As Font
        ' Converts points to mm: 12 pt × 25.4 / 72 = 4.233. Pixel units ignore PageUnit, so under
        ' mm座標's transform one unit is one mm.
        Return New Font(f.FontFamily, f.SizeInPoints * 25.4F / 72, f.Style, GraphicsUnit.Pixel)
    End Function

    '縦書きの列の間隔（mm）
    Private Shared Function 行送り(ByVal f As Font) As Single
        ' For a 12 pt font: 4.233 × 1.2 = 5.08 mm.
        Return f.SizeInPoints * 25.4F / 72 * 1.2F
    End Function

    ''' <summary>
    ''' 横書きは x, y から。縦書きは 1 行を 1 列にして 1 字ずつ上から描き、x を 1 列目の右端として列を右から左へ並べる。
    ''' 空の文字（VB の Replace は空文字に Nothing を返す）は何も描かない。
    ''' </summary>
    Private Sub 文字描画(ByVal g As Graphics, ByVal s As String, ByVal f As Font, ByVal x As Single, ByVal y As Single, ByVal 縦 As Boolean)
        ' VB's = treats Nothing as "", so this catches both.
        If s = "" Then Return
        ' A new mm-sized font is made per call and disposed when drawing ends.
        Using m As Font = mmFont(f)
            If Not 縦 Then
                g.DrawString(s, m, Brushes.Black, x, y)
                Return
            End If
            Dim 中央 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' Each CR LF starts a new column. StringSplitOptions.None keeps empty lines, and each
            ' one still takes up its column.
            Dim 列() As String = s.Split(New String() {ControlChars.NewLine}, StringSplitOptions.None)
            For i As Integer = 0 To 列.Length - 1
                Dim yy As Single = y
                For Each c As Char In 列(i)
                    ' Each character is centered half a font size left of its column's right edge.
                    ' With a 12 pt font, the second column (i = 1) is centered at x − 5.08 − 2.117
                    ' mm.
                    g.DrawString(c, m, Brushes.Black, x - 行送り(f) * i - m.Size / 2, yy, 中央)
                    '半角の空白（字下げ）は半字分
                    yy += If(c = " "c, m.Size / 2, m.Size)
                Next
            Next
        End Using
    End Sub

    'CheckBox1（郵便番号枠に合わせる）なら 1 桁ずつ枠の中央に、そうでなければ 〒123-4567 と 1 行で
    Private Sub 郵便番号描画(ByVal g As Graphics, ByVal 番号1 As String, ByVal 番号2 As String, ByVal f As Font, ByVal x As Single, ByVal y As Single, _
                       ByVal 枠X() As Single, ByVal 枠W As Single, ByVal 枠H As Single)
        ' Nothing is drawn when both halves are empty.
        If 番号1 & 番号2 = "" Then Return
        Using m As Font = mmFont(f)
            If Me.CheckBox1.Checked Then
                Dim 番号 As String = 番号1 & 番号2
                Dim 中央 As New StringFormat With {.Alignment = StringAlignment.Center, .LineAlignment = StringAlignment.Center}
                ' At most seven digits fill the boxes from the left; extra digits are ignored and
                ' missing ones leave the right boxes empty. For the addressee, the fourth digit is
                ' centered at x + 21.8 + 2.85, y + 4.
                For i As Integer = 0 To Math.Min(番号.Length, 7) - 1
                    g.DrawString(番号(i), m, Brushes.Black, x + 枠X(i) + 枠W / 2, y + 枠H / 2, 中央)
                Next
            Else
                ' With one half empty the hyphen still prints, for example "〒123-".
                g.DrawString("〒" & 番号1 & "-" & 番号2, m, Brushes.Black, x, y)
            End If
        End Using
    End Sub
#End Region

#Region "表面の入力"
    ''' <summary>
    ''' 改行の文字が入っていれば、その後の字下げと次の改行を使えるようにする（Case 1 は入るたびに使えなくする）。
    ''' </summary>
    Friend Sub 分割入力設定() Handles TextBox1.TextChanged, TextBox2.TextChanged, TextBox3.TextChanged, TextBox4.TextChanged, TextBox8.TextChanged
        ' The second address break and its indent can be used only when the first break is set;
        ' the second indent also needs the second break's text.
        Dim a As Boolean = TextBox1.Text <> ""
        NumericUpDown7.Enabled = a : Label34.Enabled = a : TextBox2.Enabled = a : Label35.Enabled = a
        a = a AndAlso TextBox2.Text <> ""
        NumericUpDown8.Enabled = a : Label36.Enabled = a
        ' The name has a single break, independent of the address chain.
        a = TextBox8.Text <> ""
        NumericUpDown42.Enabled = a : Label136.Enabled = a
        ' The sender's address follows the same two-step chain with TextBox3 and TextBox4.
        a = TextBox3.Text <> ""
        NumericUpDown23.Enabled = a : Label40.Enabled = a : TextBox4.Enabled = a : Label41.Enabled = a
        a = a AndAlso TextBox4.Text <> ""
        NumericUpDown24.Enabled = a : Label42.Enabled = a
    End Sub

    '封筒の添字の行（TabControl2 の Case 0, 1 と同じ）
    Private Sub CheckBox17_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox17.CheckedChanged
        Dim c As Boolean = Me.CheckBox17.Checked
        Me.表面添字RToolStripMenuItem.Enabled = c
        Me.Label128.Visible = c
        Me.Label165.Visible = c
        ' The label text is set only when the labels are shown; hidden labels keep their old text.
        If c Then
            Me.Label128.Text = "（封筒）添字"
            Me.Label165.Text = fnt15.Name & "  " & fnt15.Size
        End If
        ' Redraws so the subscript appears or disappears at once.
        ReLoad()
    End Sub

    '連名の欄は、表示中の人に配偶者か子供がいるときだけ出す（Case 1 は入るたびに隠す）
    Friend Sub 連名表示() Handles 配偶者TextBox.TextChanged, 子供1TextBox.TextChanged, 子供2TextBox.TextChanged, 子供3TextBox.TextChanged
        ' The concatenation is empty only when all four fields are empty.
        Me.GroupBox21.Visible = Me.配偶者TextBox.Text & Me.子供1TextBox.Text & Me.子供2TextBox.Text & Me.子供3TextBox.Text <> ""
    End Sub

    '選んだ項目（会社名・部署・役職・メモ）を差出人の行にする
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Label104.Text = Me.ComboBox4.Text
        ReLoad()
    End Sub

    Private Sub 表面フォント_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 郵便番号宛名QToolStripMenuItem.Click, 郵便番号差出人RToolStripMenuItem.Click, _
                 住所宛名TToolStripMenuItem.Click, 住所差出人UToolStripMenuItem.Click, 宛名NToolStripMenuItem.Click, 差出人名MToolStripMenuItem.Click, 表面添字RToolStripMenuItem.Click
        ' Each menu item has its own font field and label; the final Else serves
        ' 表面添字RToolStripMenuItem.
        If sender Is 郵便番号宛名QToolStripMenuItem Then
            フォント選択(fnt, Label159)
        ElseIf sender Is 住所宛名TToolStripMenuItem Then
            フォント選択(fnt2, Label160)
        ElseIf sender Is 宛名NToolStripMenuItem Then
            フォント選択(fnt3, Label161)
        ElseIf sender Is 郵便番号差出人RToolStripMenuItem Then
            フォント選択(fnt0, Label162)
        ElseIf sender Is 住所差出人UToolStripMenuItem Then
            フォント選択(fnt1, Label163)
        ElseIf sender Is 差出人名MToolStripMenuItem Then
            フォント選択(fnt5, Label164)
        Else
            フォント選択(fnt15, Label165)
        End If
    End Sub

    'OK ならフォントを替え、横のラベルに「名前  大きさ」を出して描き直す。キャンセルは何も変えない
    Private Sub フォント選択(ByRef f As Font, ByVal l As Label)
        ' ByRef lets the chosen font replace the form's own field; the dialog opens on the current
        ' font.
        Using d As New FontDialog With {.Font = f}
            If d.ShowDialog() <> DialogResult.OK Then Return
            f = d.Font
        End Using
        ' The label shows the font name, two spaces, then the size in points.
        l.Text = f.Name & "  " & f.Size
        ReLoad()
    End Sub
#End Region

#Region "オーナー情報と設定の保存"
    Private Sub オーナー情報ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles オーナー情報ToolStripButton1.Click
        ' Index 0 is the name, 1 the company, 2 the department, 3 the title and 4 the memo, as
        ' filled in below.
        Dim s() As String = オーナー情報.読込()
        With オーナー情報
            .Text = "オーナー情報"
            .Button1.Text = "変更(&S)"
            .現在日時.Visible = False
            .名前TextBox.Text = s(0)
            .会社TextBox.Text = s(1)
            .部署TextBox.Text = s(2)
            .役職TextBox.Text = s(3)
            .メモTextBox.Text = s(4)
            ' Cancel returns before anything below changes.
            If .ShowDialog() <> DialogResult.OK Then Return
        End With
        '差出人の行の候補を新しい会社名・部署・役職・メモにする（タブを整える前の ComboBox4 は空のまま）
        s = オーナー情報.読込()
        ' In a single-line If, both statements after Then run only when ComboBox4 already has
        ' items.
        If Me.ComboBox4.Items.Count > 0 Then Me.ComboBox4.Items.Clear() : Me.ComboBox4.Items.AddRange(New Object() {s(1), s(2), s(3), s(4)})
        ReLoad()
    End Sub

    Private Sub TabControl1_Deselected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Deselected
        ' Leaving tab 1 saves the settings. FormClosing covers closing while tab 1 is still
        ' selected, when Deselected does not fire.
        If e.TabPageIndex = 1 Then 宛名印刷設定保存()
    End Sub

    Private Sub 宛名印刷設定_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.TabControl1.SelectedIndex = 1 Then 宛名印刷設定保存()
    End Sub

    ' 宛名印刷タブの設定（Set2 と 宛名印刷レイアウト）を書く。ComboBox4 は Case 1 がタブを整えたときだけ埋まるので、
    ' オーナー情報の登録だけで終わった訪問では、読み込んでいない値を書かない
    Private Sub 宛名印刷設定保存()
        If Me.ComboBox4.Items.Count = 0 Then Return
        Set2.Write()
        宛名印刷レイアウト.Write()
    End Sub
#End Region

End Class
