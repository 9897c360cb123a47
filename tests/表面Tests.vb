Imports System.IO

Public Class 表面Tests

    ''' <summary>
    ''' 新しいForm1 deletes this same path, so a test has no owner data until it writes this file.
    ''' </summary>
    Private ReadOnly オーナー As String = Path.Combine(Application.StartupPath, "オーナー情報.txt")

    '1 件の住所録を開き、オーナー情報を置いて宛名印刷タブに入る
    Private Function タブのForm1() As 住所録.Form1
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("山田 太郎"))
        ' Five lines in order: name, company, department, title, memo. The file is written before
        ' the tab switch, so entering the tab reads it.
        File.WriteAllLines(オーナー, {"差出 人", "会社", "部署", "役職", "〒231-0001 横浜市中区本町1-2"})
        ' Index 1 is the address-printing tab.
        f.TabControl1.SelectedIndex = 1
        Return f
    End Function

    Private Function 絵(ByVal f As 住所録.Form1) As String
        Return 画面操作.絵(f.PictureBox1)
    End Function

    <Fact>
    Public Sub オーナーを登録するとタブが整う()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("山田 太郎"))
        ' With no owner file, entering the tab first asks for confirmation; answering Yes opens
        ' the owner form, which is filled in and submitted.
        Dim 表題 = 応答しながら(Sub() f.TabControl1.SelectedIndex = 1,
                           Sub(d)
                               Dim o = TryCast(d, 住所録.オーナー情報)
                               If o Is Nothing Then 答える(d, DialogResult.Yes) : Return
                               o.名前TextBox.Text = "差出 人" : o.会社TextBox.Text = "会社" : o.部署TextBox.Text = "部署"
                               o.役職TextBox.Text = "役職" : o.メモTextBox.Text = "メモ"
                               o.Button1.PerformClick()
                           End Sub)
        Assert.Equal({"確認", "オーナー情報登録"}, 表題)
        ' The saved file holds the five fields one per line, in the order they were entered.
        Assert.Equal({"差出 人", "会社", "部署", "役職", "メモ"}, File.ReadAllLines(オーナー, System.Text.Encoding.Default))
        ' Right after registration the print button stays disabled; leaving the tab and entering
        ' it again enables it.
        Assert.False(f.宛名印刷ToolStripButton.Enabled)
        f.TabControl1.SelectedIndex = 0
        f.TabControl1.SelectedIndex = 1
        ' ComboBox4 lists the owner lines after the name, which is four items.
        Assert.Equal(New Object() {"会社", "部署", "役職", "メモ"}, f.ComboBox4.Items.Cast(Of Object).ToArray())
        Assert.Equal(New Object() {"様", "御中"}, f.ComboBox7.Items.Cast(Of Object).ToArray())
        Assert.True(f.宛名印刷ToolStripButton.Enabled)
        Assert.True(f.宛名印刷HToolStripMenuItem1.Enabled)
        'ツールバーのボタンは同じ画面を登録済みの値で開く
        Dim 名前 As String = Nothing
        応答しながら(Sub() f.オーナー情報ToolStripButton1.PerformClick(),
                 Sub(d)
                     名前 = DirectCast(d, 住所録.オーナー情報).名前TextBox.Text
                     ' Closing without pressing Button1 leaves the owner file unchanged.
                     d.Close()
                 End Sub)
        Assert.Equal("差出 人", 名前)
        '行の足りないオーナー情報は、無い行を空として読む
        File.WriteAllLines(オーナー, {"差出 人", "会社"})
        f.TabControl1.SelectedIndex = 0
        f.TabControl1.SelectedIndex = 1
        ' With only two lines, the three missing fields come back as empty strings, so the combo
        ' still has four items.
        Assert.Equal(New Object() {"会社", "", "", ""}, f.ComboBox4.Items.Cast(Of Object).ToArray())
    End Sub

    <Fact>
    Public Sub 郵便番号が空ならタブに入らない()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("山田 太郎"))
        ' An empty first postal-code box makes the tab switch show one message titled 宛名印刷 and
        ' stay on tab 0.
        f.郵便番号1TextBox.Text = ""
        Dim 表題 = 応答しながら(Sub() f.TabControl1.SelectedIndex = 1, Sub(d) 答える(d, DialogResult.OK))
        Assert.Equal({"宛名印刷"}, 表題)
        Assert.Equal(0, f.TabControl1.SelectedIndex)
    End Sub

    <Fact>
    Public Sub 設定とレイアウトの値はタブを出ても残る()
        Dim f = タブのForm1()
        Assert.False(f.NumericUpDown7.Enabled)
        f.CheckBox11.Checked = True
        f.NumericUpDown13.Value = 20
        f.TextBox1.Text = "区"
        Assert.True(f.NumericUpDown7.Enabled)
        ' Changes made while tab 0 is shown must not last; entering tab 1 again restores the
        ' values set there.
        f.TabControl1.SelectedIndex = 0
        f.CheckBox11.Checked = False
        f.NumericUpDown13.Value = 5
        f.TabControl1.SelectedIndex = 1
        Assert.True(f.CheckBox11.Checked)
        Assert.Equal(20D, f.NumericUpDown13.Value)
        Assert.Equal("区", f.TextBox1.Text)
        '同じ文字が戻っても、改行の後の字下げは使える
        Assert.True(f.NumericUpDown7.Enabled)
    End Sub

    <Fact>
    Public Sub 改行の文字と位置でプレビューが変わる()
        Dim f = タブのForm1()
        Dim a As String = 絵(f)
        f.TextBox1.Text = "区"
        Dim b As String = 絵(f)
        Assert.NotEqual(a, b)
        '差出人の行（Button10 で選ぶ）とその位置
        f.TabControl2.SelectedIndex = 1
        ' Here index 3 is the fifth owner line, "〒231-0001 横浜市中区本町1-2", because ComboBox4 leaves
        ' out the name.
        f.ComboBox4.SelectedIndex = 3
        f.Button10.PerformClick()
        Dim c As String = 絵(f)
        Assert.NotEqual(b, c)
        f.NumericUpDown15.Value = 30
        Assert.NotEqual(c, 絵(f))
        '用紙を封筒にすると位置の上限も変わる
        f.ComboBox6.Text = "角形2号"
        Assert.Equal(240D, f.NumericUpDown15.Maximum)
    End Sub

    <Fact>
    Public Sub 市町村や名前の無い人と差出人の行が無い縦書きでも描ける()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎"))
        ' The second record gets an empty 市町村 and 名前; 進む moves to it, so drawing is checked with
        ' these fields missing in vertical mode.
        f.住所Table.Rows(1)("市町村") = ""
        f.住所Table.Rows(1)("名前") = ""
        File.WriteAllLines(オーナー, {"差出 人", "会社", "部署", "役職", "メモ"})
        f.TabControl1.SelectedIndex = 1
        f.CheckBox11.Checked = True
        f.進むToolStripButton.PerformClick()
        Assert.True(f.RadioButton11.Checked AndAlso f.RadioButton1.Checked)
        Assert.NotEmpty(絵(f))
    End Sub

    <Fact>
    Public Sub 矢印で位置を変えると描き直す()
        Dim f = タブのForm1()
        Dim n As Integer = 0
        ' Counting Invalidated events shows whether a change asks for a repaint; UpButton acts
        ' like an arrow click.
        AddHandler f.PictureBox1.Invalidated, Sub() n += 1
        f.NumericUpDown1.UpButton()
        Assert.True(n > 0)
        n = 0
        f.NumericUpDown44.UpButton()
        Assert.True(n > 0)
    End Sub

    <Fact>
    Public Sub 封筒で裏面に行っても表面の位置を変えられ添字は裏面で使えない()
        Dim f = タブのForm1()
        f.ComboBox6.Text = "長形3号"
        f.CheckBox17.Checked = True
        Assert.True(f.表面添字RToolStripMenuItem.Enabled)
        ' Moving to index 2 with envelope paper disables the front subscript menu and GroupBox6;
        ' going back to index 0 enables every listed group.
        f.TabControl2.SelectedIndex = 2
        Assert.False(f.表面添字RToolStripMenuItem.Enabled)
        Assert.False(f.GroupBox6.Enabled)
        f.TabControl2.SelectedIndex = 0
        For Each g As GroupBox In {f.GroupBox6, f.GroupBox9, f.GroupBox10, f.GroupBox13, f.GroupBox23, f.GroupBox18}
            Assert.True(g.Enabled)
        Next
    End Sub

    <Fact>
    Public Sub 連名の欄は配偶者か子供のいる人のときだけ出る()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎"))
        ' Only the first record gets a child; ShowDB is called after the table edit, before the
        ' tab is entered.
        f.住所Table.Rows(0)("子供2") = "三太"
        f.ShowDB()
        File.WriteAllLines(オーナー, {"差出 人", "会社", "部署", "役職", "メモ"})
        f.TabControl1.SelectedIndex = 1
        Assert.True(f.GroupBox21.Visible)
        ' The second record has no spouse or child values, so moving to it hides GroupBox21.
        f.進むToolStripButton.PerformClick()
        Assert.False(f.GroupBox21.Visible)
    End Sub

    <Fact>
    Public Sub オーナー情報を変えると差出人の行の候補も変わる()
        Dim f = タブのForm1()
        応答しながら(Sub() f.オーナー情報ToolStripButton1.PerformClick(),
                 Sub(d)
                     DirectCast(d, 住所録.オーナー情報).会社TextBox.Text = "新会社"
                     DirectCast(d, 住所録.オーナー情報).Button1.PerformClick()
                 End Sub)
        ' Item 0 is the company line, so the new name appears as soon as the owner form is
        ' submitted again.
        Assert.Equal("新会社", f.ComboBox4.Items(0))
    End Sub

    <Fact>
    Public Sub フォントメニューで見出しの書体が変わる()
        Dim f = タブのForm1()
        応答しながら(Sub() f.宛名NToolStripMenuItem.PerformClick(),
                 Sub(d)
                     ' The size list is found as the ListBox that holds "36".
                     d.Controls.OfType(Of ListBox)().First(Function(l) l.Items.Contains("36")).SelectedItem = "36"
                     答える(d, DialogResult.OK)
                 End Sub)
        Assert.Equal(36, f.fnt3.Size)
        ' The label shows the font name, two spaces, and then the size.
        Assert.Equal(f.fnt3.Name & "  36", f.Label161.Text)
        'キャンセルでは変わらない
        応答しながら(Sub() f.宛名NToolStripMenuItem.PerformClick(), Sub(d) 答える(d, DialogResult.Cancel))
        Assert.Equal(36, f.fnt3.Size)
    End Sub
End Class
