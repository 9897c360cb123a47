Imports System.IO
Imports System.Text.RegularExpressions
Partial Public Class Form1

#Region "通信面（裏面）のレイアウト"
    ' 画像の倍率（%）。Label125 に出す
    Friend zoom As Integer = 100
    ' 裏面に載せる画像（Tag はファイルのパス）
    Friend 裏面画像 As Image
    ' 裏面の各要素の色
    Friend 文面1色 As Color = Color.Black
    Friend 文面2色 As Color = Color.Black
    Friend 文面3色 As Color = Color.Black
    Friend 差出人郵便番号色 As Color = Color.Black
    Friend 差出人住所色 As Color = Color.Black
    Friend 差出人名色 As Color = Color.Black
    ''' <summary>
    ''' 電話色 colors both phone font labels, Label165 and Label166.
    ''' </summary>
    Friend 電話色 As Color = Color.Black
    ''' <summary>
    ''' Lowercase and with the dot: they are matched against FileInfo.Extension in lowercase and
    ''' joined into the open dialog's filter.
    ''' </summary>
    Private Shared ReadOnly 画像拡張子 As String() = {".bmp", ".jpg", ".jpeg", ".gif", ".png"}

    ''' <summary>
    ''' 指定範囲内の座標取得: 裏面の X・Y の上限を用紙の幅・高さにし（超えていた値は上限に収まる）、
    ''' 電話番号の向きをメニューの印に写す。
    ''' </summary>
    Friend Sub V_point2()
        Dim s As SizeF = 用紙サイズ()
        ' X positions on the message side. As on the address side, a smaller Maximum pulls larger
        ' Values down and raises ValueChanged, which redraws.
        For Each n As NumericUpDown In New NumericUpDown() {NumericUpDown25, NumericUpDown27, NumericUpDown29, NumericUpDown31, NumericUpDown33, _
                                                           NumericUpDown35, NumericUpDown38, NumericUpDown40}
            n.Maximum = CDec(s.Width)
        Next
        For Each n As NumericUpDown In New NumericUpDown() {NumericUpDown26, NumericUpDown28, NumericUpDown30, NumericUpDown32, NumericUpDown34, _
                                                           NumericUpDown36, NumericUpDown39, NumericUpDown41}
            n.Maximum = CDec(s.Height)
        Next
        電話の向き()
    End Sub

    ''' <summary>
    ''' 横書き（RadioButton2）のとき。横書きでも位置の範囲は同じ用紙の中。
    ''' </summary>
    Friend Sub H_point()
        ' Both orientations share the same limits, so this only delegates.
        V_point2()
    End Sub

    '裏面の入力が変わったら描き直す
    Private Sub 裏面再描画() Handles NumericUpDown25.ValueChanged, NumericUpDown26.ValueChanged, NumericUpDown27.ValueChanged, _
                 NumericUpDown28.ValueChanged, NumericUpDown29.ValueChanged, NumericUpDown30.ValueChanged, NumericUpDown31.ValueChanged, _
                 NumericUpDown32.ValueChanged, NumericUpDown33.ValueChanged, NumericUpDown34.ValueChanged, NumericUpDown35.ValueChanged, _
                 NumericUpDown36.ValueChanged, NumericUpDown38.ValueChanged, NumericUpDown39.ValueChanged, NumericUpDown40.ValueChanged, _
                 NumericUpDown41.ValueChanged, TextBox5.TextChanged, TextBox6.TextChanged, TextBox7.TextChanged, _
                 RadioButton3.CheckedChanged, RadioButton4.CheckedChanged, RadioButton5.CheckedChanged, _
                 RadioButton6.CheckedChanged, RadioButton7.CheckedChanged
        ' Only queues a repaint; PictureBox3_Paint does the drawing.
        PictureBox3.Invalidate()
    End Sub

    ''' <summary>
    ''' 用紙を PictureBox3 に収まる倍率で描き、通信面を重ねる（宛名面の PictureBox1 と同じ）。
    ''' </summary>
    Private Sub PictureBox3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox3.Paint
        Dim s As SizeF = 用紙サイズ()
        Dim g As Graphics = e.Graphics
        ' Pixels per mm in the box: a 301 × 445 pixel box with a 100 × 148 mm postcard gives
        ' min(3.0, 3.0) = 3.
        Dim k As Single = Math.Min((PictureBox3.ClientSize.Width - 1) / s.Width, (PictureBox3.ClientSize.Height - 1) / s.Height)  '1 mm の画素数
        ' The border is drawn in the default pixel unit, before PageUnit changes.
        g.DrawRectangle(Pens.Gray, 0, 0, s.Width * k, s.Height * k)
        g.PageUnit = GraphicsUnit.Millimeter
        ' Makes one mm page unit equal k pixels. At 96 dpi with k = 3, PageScale is 0.79375, the
        ' same scale PictureBox1_Paint reaches.
        g.PageScale = k * 25.4F / g.DpiX
        通信面描画(g)
    End Sub

    ''' <summary>
    ''' 通信面を mm 単位で描く（用紙の左上が 0, 0。PageUnit と PageScale は呼ぶ側が決める）。
    ''' 画像（CheckBox16）、枠（CheckBox14）、文面 1～3（RadioButton1 で縦書き、RadioButton2 で横書き。文面 1 は RadioButton3～5 でそろえる）、
    ''' 差出人（CheckBox6。宛名面と同じく名前はオーナー情報、郵便番号と住所は CheckBox12 のとき Label104 の行、CheckBox11 で縦書き）
    ''' と電話番号（オーナー情報のメモ。縦書きV・RadioButton7 で fnt12、横書きH・RadioButton6 で fnt16）。
    ''' </summary>
    Friend Sub 通信面描画(ByVal g As Graphics)
        Dim s As SizeF = 用紙サイズ()
        Dim st As Drawing2D.GraphicsState = mm座標(g)
        ' The image is drawn first so the frame and text sit on top of it.
        If CheckBox16.Checked AndAlso 裏面画像 IsNot Nothing Then
            If RadioButton10.Checked Then
                ' The full-page option stretches the image to the paper and ignores zoom.
                g.DrawImage(裏面画像, 0, 0, s.Width, s.Height)
            Else
                ' Natural size in mm comes from the pixel count and resolution, times zoom %: 1200
                ' pixels at 300 dpi is 101.6 mm at 100 % and 50.8 mm at 50 %.
                g.DrawImage(裏面画像, NumericUpDown38.Value, NumericUpDown39.Value, _
                            裏面画像.Width * 25.4F / 裏面画像.HorizontalResolution * zoom / 100, 裏面画像.Height * 25.4F / 裏面画像.VerticalResolution * zoom / 100)
            End If
        End If
        ' The frame is inset 3 mm on each side; the 0.3 pen width is scaled by the mm transform,
        ' so it is 0.3 mm.
        If CheckBox14.Checked Then g.DrawRectangle(New Pen(Color.Black, 0.3F), 3, 3, s.Width - 6, s.Height - 6)

        Dim 縦 As Boolean = RadioButton1.Checked
        ' The alignment applies to 文面1 only; 文面2 and 文面3 default to Near.
        Dim 揃え As StringAlignment = If(RadioButton4.Checked, StringAlignment.Center, If(RadioButton5.Checked, StringAlignment.Far, StringAlignment.Near))
        裏面文字(g, TextBox5.Text, fnt7, 文面1色, NumericUpDown25.Value, NumericUpDown26.Value, 縦, 揃え)
        裏面文字(g, TextBox6.Text, fnt8, 文面2色, NumericUpDown27.Value, NumericUpDown28.Value, 縦)
        裏面文字(g, TextBox7.Text, fnt9, 文面3色, NumericUpDown29.Value, NumericUpDown30.Value, 縦)

        If CheckBox6.Checked Then 差出人描画(g)
        g.Restore(st)
    End Sub

    Private Sub 差出人描画(ByVal g As Graphics)
        Dim 縦2 As Boolean = CheckBox11.Checked
        ' The name is entry 0 and the phone number is entry 4 (the memo) of the owner info. The
        ' phone's orientation comes from RadioButton7, not CheckBox11.
        Dim o() As String = オーナー情報.読込()
        If CheckBox12.Checked Then
            Dim m As Match = Regex.Match(Label104.Text, "^〒?\s*(\d{3})-?(\d{4})\s*")
            ' The postcode is drawn only on a match. Without one, Length is 0 and the whole of
            ' Label104 is drawn as the address.
            If m.Success Then 裏面文字(g, "〒" & m.Groups(1).Value & "-" & m.Groups(2).Value, fnt6, 差出人郵便番号色, NumericUpDown31.Value, NumericUpDown32.Value, 縦2)
            裏面文字(g, Label104.Text.Substring(m.Length), fnt11, 差出人住所色, NumericUpDown33.Value, NumericUpDown34.Value, 縦2)
        End If
        裏面文字(g, o(0), fnt10, 差出人名色, NumericUpDown35.Value, NumericUpDown36.Value, 縦2)
        裏面文字(g, o(4), If(RadioButton6.Checked, fnt16, fnt12), 電話色, NumericUpDown40.Value, NumericUpDown41.Value, RadioButton7.Checked)
    End Sub

    ''' <summary>
    ''' 横書きは (x, y) から 揃え で。縦書きは 宛名面の 文字描画 と同じく x を 1 列目の右端とし、1 字ずつ下へ、列を右から左へ並べる
    ''' （Mono は縦書きの StringFormat を正しく描けないので 1 字ずつ置く）。mm座標 の中で呼ぶ。
    ''' </summary>
    Private Sub 裏面文字(ByVal g As Graphics, ByVal s As String, ByVal f As Font, ByVal c As Color, ByVal x As Single, ByVal y As Single, _
                     ByVal 縦 As Boolean, Optional ByVal 揃え As StringAlignment = StringAlignment.Near)
        Using b As New SolidBrush(c), m As Font = mmFont(f)
            If Not 縦 Then
                ' With a point origin, Center puts x at the text's middle and Far at its right
                ' end.
                g.DrawString(s, m, b, x, y, New StringFormat With {.Alignment = 揃え})
                Return
            End If
            Dim 中央 As New StringFormat With {.Alignment = StringAlignment.Center}
            ' CR is dropped and LF splits columns, so CR LF and a bare LF both start a new column.
            Dim 列() As String = s.Replace(vbCr, "").Split(CChar(vbLf))
            For i As Integer = 0 To 列.Length - 1
                For j As Integer = 0 To 列(i).Length - 1
                    ' Each character goes a full font size lower; a half-width space also takes a
                    ' full step here.
                    g.DrawString(列(i)(j), m, b, x - 行送り(f) * i - m.Size / 2, y + m.Size * j, 中央)
                Next
            Next
        End Using
    End Sub
#End Region

#Region "画像"
    'パスの画像を裏面に載せ、ComboBox5（開いた画像の一覧）に加える。画像でないファイルは知らせるだけ
    Private Sub 画像を置く(ByVal path As String)
        Dim 画像 As Image
        ' Image.FromFile throws OutOfMemoryException for a file GDI+ cannot read as an image;
        ' other exceptions pass through.
        Try
            画像 = Image.FromFile(path)
        Catch ex As OutOfMemoryException
            MessageBox.Show(path & vbCrLf & "画像ファイルではありません。", "画像", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try
        裏面画像 = 画像
        裏面画像.Tag = path
        Button13.Visible = True
        ' The path is kept in Tag so ComboBox5_SelectedIndexChanged can tell whether the chosen
        ' entry is already loaded. A path already in the list is not added again.
        If Not ComboBox5.Items.Contains(path) Then ComboBox5.Items.Add(path)
        ' This raises ComboBox5_SelectedIndexChanged, which finds Tag equal to the path and does
        ' not load the image again.
        ComboBox5.SelectedItem = path
        ' Checking the box makes the new image show.
        CheckBox16.Checked = True
        PictureBox3.Invalidate()
    End Sub

    Private Sub 画像を開く_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像ファイルを開くOToolStripMenuItem1.Click, Button12.Click
        ' The filter becomes "画像ファイル|*.bmp;*.jpg;*.jpeg;*.gif;*.png".
        Using d As New OpenFileDialog With {.Filter = "画像ファイル|*" & String.Join(";*", 画像拡張子)}
            If d.ShowDialog() = DialogResult.OK Then 画像を置く(d.FileName)
        End Using
    End Sub

    Private Sub 画像消去_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 画像消去DToolStripMenuItem.Click, Button14.Click
        裏面画像 = Nothing
        ' The save button is shown only while an image is loaded.
        Button13.Visible = False
        ' With −1, the ComboBox handler returns without loading anything.
        ComboBox5.SelectedIndex = -1
        PictureBox3.Invalidate()
    End Sub

    '載せている画像を PNG で保存する
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If 裏面画像 Is Nothing Then Return
        SaveFileDialog2.Filter = "PNG (*.png)|*.png"
        ' The image is saved as PNG whatever its original format.
        If SaveFileDialog2.ShowDialog() = DialogResult.OK Then 裏面画像.Save(SaveFileDialog2.FileName, Imaging.ImageFormat.Png)
    End Sub

    '前に開いた画像を選び直す
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.SelectedIndexChanged
        ' Reloads only when the chosen entry differs from the image shown, which also stops 画像を置く
        ' from looping through its own SelectedItem change.
        If ComboBox5.SelectedIndex >= 0 AndAlso (裏面画像 Is Nothing OrElse CStr(裏面画像.Tag) <> ComboBox5.Text) Then 画像を置く(ComboBox5.Text)
    End Sub

    '倍率: 原寸は 100 %、拡大は TrackBar1 の値（動かすと拡大になる）、全面は用紙いっぱいに描く
    Private Sub 倍率_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged, RadioButton8.CheckedChanged, _
                 RadioButton9.CheckedChanged, RadioButton10.CheckedChanged
        ' Moving the slider switches to the enlarge option, and that change raises this handler
        ' again.
        If sender Is TrackBar1 Then RadioButton9.Checked = True
        ' Original size and full page both give 100; full page does not use zoom when drawing.
        zoom = If(RadioButton9.Checked, TrackBar1.Value, 100)
        Label125.Text = zoom
        PictureBox3.Invalidate()
    End Sub

    'フォルダーの木: ドライブを根にし、開くときにその下のフォルダーを読む
    Private Sub tvFolders_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvFolders.VisibleChanged
        ' Drives are added only the first time the tree becomes visible.
        If Not tvFolders.Visible OrElse tvFolders.Nodes.Count > 0 Then Return
        For Each d As String In Environment.GetLogicalDrives()
            tvFolders.Nodes.Add(フォルダー節(d, d))
        Next
    End Sub

    ''' <summary>
    ''' Each node keeps its full path in Tag, which is read when the node is expanded or selected.
    ''' </summary>
    Private Function フォルダー節(ByVal 名前 As String, ByVal path As String) As TreeNode
        Dim n As New TreeNode(名前, ItemImage.ClosedFolder, ItemImage.OpenedFolder) With {.Tag = path}
        n.Nodes.Add("")  '開くまでの仮の子（＋を出す）
        Return n
    End Function

    '読めないフォルダーは中を空のままにする
    Private Sub tvFolders_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvFolders.BeforeExpand
        ' Clearing first removes the placeholder and any children from an earlier expansion, so
        ' each expansion reads the folder afresh.
        e.Node.Nodes.Clear()
        Try
            ' On IOException or UnauthorizedAccessException the node is left without children;
            ' other exceptions propagate.
            For Each d As DirectoryInfo In New DirectoryInfo(CStr(e.Node.Tag)).GetDirectories()
                e.Node.Nodes.Add(フォルダー節(d.Name, d.FullName))
            Next
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
        End Try
    End Sub

    '選んだフォルダーの画像ファイルを lvFolder に並べる
    Private Sub tvFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFolders.AfterSelect
        lvFolder.Items.Clear()
        Try
            For Each f As FileInfo In New DirectoryInfo(CStr(e.Node.Tag)).GetFiles()
                ' The extension is lowercased before matching, so "A.JPG" counts as ".jpg".
                If Array.IndexOf(画像拡張子, f.Extension.ToLower) >= 0 Then lvFolder.Items.Add(New ListViewItem(f.Name, ItemImage.File) With {.Tag = f.FullName})
            Next
        Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
        End Try
    End Sub

    Private Sub lvFolder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFolder.SelectedIndexChanged
        ' Only the first selected file is loaded.
        If lvFolder.SelectedItems.Count > 0 Then 画像を置く(CStr(lvFolder.SelectedItems(0).Tag))
    End Sub
#End Region

#Region "裏面のフォントと色"
    Private Sub 裏面フォント_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles フォント色ZToolStripMenuItem.Click, フォントToolStripMenuItem.Click, _
                 フォントZToolStripMenuItem.Click, フォントCToolStripMenuItem.Click, フォントBToolStripMenuItem.Click, フォントZToolStripMenuItem2.Click, _
                 フォントToolStripMenuItem1.Click
        ' Label159 to Label164 are shared with the address-side font menus. The phone font follows
        ' the current orientation: horizontal (RadioButton6) edits fnt16 with Label166, otherwise
        ' fnt12 with Label165.
        If sender Is フォント色ZToolStripMenuItem Then
            フォント選択(fnt7, Label159)
        ElseIf sender Is フォントToolStripMenuItem Then
            フォント選択(fnt8, Label160)
        ElseIf sender Is フォントZToolStripMenuItem Then
            フォント選択(fnt9, Label161)
        ElseIf sender Is フォントCToolStripMenuItem Then
            フォント選択(fnt6, Label162)
        ElseIf sender Is フォントBToolStripMenuItem Then
            フォント選択(fnt11, Label163)
        ElseIf sender Is フォントZToolStripMenuItem2 Then
            フォント選択(fnt10, Label164)
        ElseIf RadioButton6.Checked Then
            フォント選択(fnt16, Label166)
        Else
            フォント選択(fnt12, Label165)
        End If
        ' PictureBox3 is repainted even after Cancel; フォント選択's ReLoad covers only the address
        ' side.
        PictureBox3.Invalidate()
    End Sub

    Private Sub 裏面色_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 色IToolStripMenuItem.Click, 色IToolStripMenuItem1.Click, _
                 色IToolStripMenuItem2.Click, 色XToolStripMenuItem.Click, 色QToolStripMenuItem.Click, 色IToolStripMenuItem4.Click, 色IToolStripMenuItem3.Click
        ' The final Else serves 色IToolStripMenuItem3 and sets 電話色.
        If sender Is 色IToolStripMenuItem Then
            色選択(文面1色)
        ElseIf sender Is 色IToolStripMenuItem1 Then
            色選択(文面2色)
        ElseIf sender Is 色IToolStripMenuItem2 Then
            色選択(文面3色)
        ElseIf sender Is 色XToolStripMenuItem Then
            色選択(差出人郵便番号色)
        ElseIf sender Is 色QToolStripMenuItem Then
            色選択(差出人住所色)
        ElseIf sender Is 色IToolStripMenuItem4 Then
            色選択(差出人名色)
        Else
            色選択(電話色)
        End If
    End Sub

    'OK なら色を替え、フォント名のラベルをその色にして描き直す
    Private Sub 色選択(ByRef c As Color)
        ' ByRef writes the chosen color into the form's field. Cancel leaves the color unchanged
        ' and skips the relabel and redraw.
        Using d As New ColorDialog With {.Color = c}
            If d.ShowDialog() <> DialogResult.OK Then Return
            c = d.Color
        End Using
        裏面ラベル色()
        PictureBox3.Invalidate()
    End Sub

    'フォント名のラベル（Label159～166）を、裏面では要素の色で、表面では設定の色で書く
    Private Sub 裏面ラベル色() Handles TabControl1.SelectedIndexChanged, TabControl2.SelectedIndexChanged
        ' TabControl2 page 2 is the message side. There the labels show each element's color;
        ' elsewhere they use the LabelText setting.
        Dim 裏 As Boolean = TabControl2.SelectedIndex = 2
        ' 電話色 appears twice because Label165 and Label166 both show phone fonts, one vertical and
        ' one horizontal.
        Dim c() As Color = {文面1色, 文面2色, 文面3色, 差出人郵便番号色, 差出人住所色, 差出人名色, 電話色, 電話色}
        Dim l() As Label = {Label159, Label160, Label161, Label162, Label163, Label164, Label165, Label166}
        For i As Integer = 0 To l.Length - 1
            l(i).ForeColor = If(裏, c(i), My.Settings.LabelText)
        Next
    End Sub

    '電話番号の向き: メニューで選ぶと RadioButton7（縦書き）・RadioButton6（横書き）が替わる
    Private Sub 電話縦横_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 縦書きVToolStripMenuItem.Click, 横書きHToolStripMenuItem.Click
        ' Setting the radio button raises CheckedChanged, which runs 電話の向き for the menu marks and
        ' 裏面再描画 for the redraw.
        If sender Is 横書きHToolStripMenuItem Then
            RadioButton6.Checked = True
        Else
            RadioButton7.Checked = True
        End If
    End Sub

    'RadioButton7・6 の向きをメニューの印に写す（描き直しは 裏面再描画）
    Private Sub 電話の向き() Handles RadioButton6.CheckedChanged, RadioButton7.CheckedChanged
        縦書きVToolStripMenuItem.Checked = RadioButton7.Checked
        横書きHToolStripMenuItem.Checked = RadioButton6.Checked
    End Sub
#End Region

End Class
