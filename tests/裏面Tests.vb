Imports System.IO

''' <summary>
''' 裏面（通信面）のレイアウト。プレビューは PictureBox3 を DrawToBitmap して画素を比べる。
''' </summary>
Public Class 裏面Tests

    'オーナー情報（メモに電話番号）を書き、住所録を開いて裏面のレイアウトを出す
    Private Function 裏面タブ() As 住所録.Form1
        Dim f = 新しいForm1()
        ' The fifth owner line holds a phone number, which the phone-number test draws.
        File.WriteAllLines(Path.Combine(Application.StartupPath, "オーナー情報.txt"), {"差出人", "会社", "部署", "役職", "03-1111-2222"})
        f.開く(住所録ファイル("一郎"))
        f.TabControl1.SelectedIndex = 1
        ' TabControl2 index 2 is the back-side layout.
        f.TabControl2.SelectedIndex = 2
        ' DoEvents lets PictureBox3 lay out and paint before the first capture.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Returns each pixel as ARGB in row order, so two captures can be compared or their pixels
    ''' counted.
    ''' </summary>
    Private Function 画素(ByVal f As 住所録.Form1) As Integer()
        Dim b As New Bitmap(f.PictureBox3.Width, f.PictureBox3.Height)
        f.PictureBox3.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
        Dim c As New List(Of Integer)
        For y As Integer = 0 To b.Height - 1
            For x As Integer = 0 To b.Width - 1
                c.Add(b.GetPixel(x, y).ToArgb)
            Next
        Next
        Return c.ToArray
    End Function

    <Fact>
    Public Sub 文面と位置を変えると描き直し位置は用紙の中()
        Dim f = 裏面タブ()
        Assert.True(f.PictureBox3.Visible)
        Dim 空 = 画素(f)
        f.TextBox5.Text = "謹賀新年"
        Dim 文 = 画素(f)
        Assert.NotEqual(空, 文)
        f.NumericUpDown25.Value = 40
        Assert.NotEqual(文, 画素(f))
        'はがきの幅を超えられず、用紙を替えると上限も替わる
        Assert.Equal(100D, f.NumericUpDown25.Maximum)
        f.ComboBox6.Text = "角形2号"
        Assert.Equal(240D, f.NumericUpDown25.Maximum)
        Assert.Equal(332D, f.NumericUpDown26.Maximum)
    End Sub

    <Fact>
    Public Sub 画像をフォルダーから載せて消す()
        Dim d As String = Path.Combine(Path.GetTempPath(), "裏面画像" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(d)
        Using b As New Bitmap(40, 40)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.Blue)
            End Using
            b.Save(Path.Combine(d, "青.png"), Imaging.ImageFormat.Png)
        End Using
        Dim f = 裏面タブ()
        ' The test image is solid blue, so once it is shown this count rises above zero.
        Dim 青 = Function() 画素(f).Count(Function(c) c = Color.Blue.ToArgb)
        Assert.Equal(0, 青())
        '木を根からたどって一時フォルダーを選ぶ
        Dim n As TreeNode = f.tvFolders.Nodes.Cast(Of TreeNode).First(Function(x) d.StartsWith(CStr(x.Tag)))
        For Each p As String In d.Substring(CStr(n.Tag).Length).Split(Path.DirectorySeparatorChar)
            n.Expand()
            n = n.Nodes.Cast(Of TreeNode).First(Function(x) x.Text = p)
        Next
        f.tvFolders.SelectedNode = n
        Assert.Equal({"青.png"}, f.lvFolder.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        f.lvFolder.Items(0).Selected = True
        Assert.True(青() > 0)
        Assert.True(f.Button13.Visible)
        '画像でないファイルは知らせるだけで、載せた画像はそのまま
        File.WriteAllText(Path.Combine(d, "文.png"), "画像ではない")
        ' Clearing the node and selecting it again relists the folder, so the newly written 文.png
        ' appears.
        f.tvFolders.SelectedNode = Nothing
        f.tvFolders.SelectedNode = n
        ' A .png file holding text brings up one message titled 画像, and the image already shown
        ' stays.
        Dim 表題 = 応答しながら(Sub() f.lvFolder.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "文.png").Selected = True,
                           Sub(m) 答える(m, DialogResult.OK))
        Assert.Equal({"画像"}, 表題)
        Assert.True(青() > 0)
        f.画像消去DToolStripMenuItem.PerformClick()
        Assert.Equal(0, 青())
        Assert.False(f.Button13.Visible)
    End Sub

    <Fact>
    Public Sub 電話番号は既定で用紙に収まり縦書きと横書きで切り替える()
        Dim f = 裏面タブ()
        ' Pixels whose red channel is below 128 count as ink.
        Dim 墨 = Function() 画素(f).Count(Function(c) Color.FromArgb(c).R < 128)
        '新しいレイアウトの電話番号は、用紙の中ほどに動かしたときと同じだけ描かれる（はみ出さない）
        Dim 既定 = 墨()
        f.NumericUpDown41.Value = 50
        ' At the default position the ink count lies within 10 pixels of the count at position 50,
        ' so nothing is cut off.
        Assert.InRange(既定, 墨() - 10, 墨() + 10)
        Assert.True(f.横書きHToolStripMenuItem.Checked)
        Dim 横 = 画素(f)
        f.縦書きVToolStripMenuItem.PerformClick()
        Assert.True(f.RadioButton7.Checked)
        Assert.True(f.縦書きVToolStripMenuItem.Checked)
        Assert.False(f.横書きHToolStripMenuItem.Checked)
        Assert.NotEqual(横, 画素(f))
        f.横書きHToolStripMenuItem.PerformClick()
        ' Switching back to horizontal reproduces the first capture pixel for pixel.
        Assert.Equal(横, 画素(f))
    End Sub

    <Fact>
    Public Sub 色の項目で文面の色とラベルが変わる()
        Dim f = 裏面タブ()
        f.TextBox5.Text = "謹賀新年"
        Dim 赤 = Function() 画素(f).Count(Function(c) Color.FromArgb(c).R > 200 AndAlso Color.FromArgb(c).G < 80 AndAlso Color.FromArgb(c).B < 80)
        Assert.Equal(0, 赤())
        'Mono の色の画面は、選んだ色の Panel の色を OK で返す
        応答しながら(Sub() f.色IToolStripMenuItem.PerformClick(),
                 Sub(d)
                     ' Every Panel of exactly that type on the dialog is set to red before OK is
                     ' pressed.
                     For Each p In d.Controls.Cast(Of Control).Where(Function(c) c.GetType() Is GetType(Panel))
                         p.BackColor = Color.Red
                     Next
                     ボタンで閉じる(d, "OK")
                 End Sub)
        Assert.Equal(Color.Red.ToArgb, f.Label159.ForeColor.ToArgb)
        Assert.True(赤() > 0)
    End Sub
End Class
