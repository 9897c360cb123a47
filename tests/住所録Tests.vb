Imports System.IO

''' <summary>
''' Drives Form1 through navigation, registering, editing, deleting, saving and dates, using address
''' books from 住所録ファイル whose name list sets the record count.
''' </summary>
Public Class 住所録Tests

    <Fact>
    Public Sub 開いて最後まで進み戻る()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎", "三郎"))
        Assert.Equal("一郎", f.名前TextBox.Text)
        ' The counter shows a 1-based position over the count, so the first of three records reads
        ' 1 / 3.
        Assert.Equal("1 / 3", f.ToolStripTextBox1.Text)
        ' ListBox2 is expected to hold each record's kana value, here the name followed by カナ, in
        ' file order.
        Assert.Equal(New Object() {"一郎カナ", "二郎カナ", "三郎カナ"}, f.ListBox2.Items.Cast(Of Object).ToArray())
        Assert.True(f.ListBox1.Enabled)
        Assert.True(f.TabControl1.Enabled)
        f.最後ToolStripButton.PerformClick()
        Assert.Equal("三郎", f.名前TextBox.Text)
        ' ListBox3's index is 0-based, so the third record is 2 while the counter says 3.
        Assert.Equal(2, f.ListBox3.SelectedIndex)
        f.戻るToolStripButton.PerformClick()
        Assert.Equal("二郎", f.名前TextBox.Text)
        '10 件先・前は端で止まる
        f.連続進ToolStripButton.PerformClick()
        ' From 二郎 at 2 of 3, ten ahead would be 12 and stops at 3; ten back from 3 would be -7 and
        ' stops at 1, which is 一郎.
        Assert.Equal("3 / 3", f.ToolStripTextBox1.Text)
        f.連続戻ToolStripButton.PerformClick()
        Assert.Equal("一郎", f.名前TextBox.Text)
    End Sub

    <Fact>
    Public Sub 新規に登録しキャンセルと最後の削除で戻る()
        Dim f = 新しいForm1()
        f.新規NToolStripButton.PerformClick()
        Assert.Equal("", f.名前TextBox.Text)
        Assert.True(f.Button1.Enabled)
        Assert.True(f.備考TextBox.Visible AndAlso f.Label8.Visible)
        f.名前TextBox.Text = "花子"
        f.Button1.PerformClick()
        ' After registering, Button1 turns off again, so it is only usable while a new record is
        ' being entered.
        Assert.Equal("1 / 1", f.ToolStripTextBox1.Text)
        Assert.False(f.Button1.Enabled)
        '追加してキャンセルすると元の件に戻る
        f.追加ToolStripButton.PerformClick()
        f.名前TextBox.Text = "取消"
        f.Button2.PerformClick()
        Assert.Equal("花子", f.名前TextBox.Text)
        Assert.Equal(1, f.ListBox1.Items.Count)
        '最後の 1 件を消すと空の状態
        Dim 表題 = 応答しながら(Sub() f.削除DToolStripMenuItem1.PerformClick(), Sub(d) 答える(d, DialogResult.Yes))
        Assert.Equal({"削除"}, 表題)
        Assert.False(f.TabControl1.Enabled)
        Assert.Equal("", f.名前TextBox.Text)
    End Sub

    <Fact>
    Public Sub 追加し修正と削除をして保存し開き直す()
        Dim p As String = 住所録ファイル("一郎", "二郎")
        Dim f = 新しいForm1()
        f.開く(p)
        f.追加AToolStripMenuItem1.PerformClick()
        f.名前TextBox.Text = "太郎"
        ' The added record goes to the end, so with two existing records it is 3 / 3, and the 修正
        ' below shows up at ListBox1 index 2.
        f.登録UToolStripButton.PerformClick()
        Assert.Equal("3 / 3", f.ToolStripTextBox1.Text)
        f.名前TextBox.Text = "太郎2"
        f.修正ToolStripButton.PerformClick()
        Assert.Equal("太郎2", f.ListBox1.Items(2))
        f.最初ToolStripButton.PerformClick()
        応答しながら(Sub() f.削除DToolStripButton.PerformClick(), Sub(d) 答える(d, DialogResult.Yes))
        Assert.Equal("二郎", f.名前TextBox.Text)
        Assert.Equal("1 / 2", f.ToolStripTextBox1.Text)
        f.上書き保存SToolStripButton.PerformClick()

        ' A fresh form reopens the same path to prove that the save kept both the deletion and the
        ' edit, and the prefecture column from the file.
        Dim g = 新しいForm1()
        g.開く(p)
        Assert.Equal(New Object() {"二郎", "太郎2"}, g.ListBox1.Items.Cast(Of Object).ToArray())
        Assert.Equal("東京都", g.都道府県ComboBox.Text)
    End Sub

    <Fact>
    Public Sub 登録日と曜日と更新日を住所録に残して表示する()
        Dim p As String = 住所録ファイル("一郎")
        Dim f = 新しいForm1()
        f.開く(p)
        '日付の列の無い住所録は空
        Assert.Equal("", f.Label151.Text & f.Label153.Text & f.Label155.Text)
        ' The date is written straight into the DataTable row; 修正 then refreshes the labels. The
        ' date 2020-01-04 is a Saturday, so the weekday label shows 土 in blue.
        f.住所Table.Rows(0)("登録日") = #1/4/2020#
        f.修正ToolStripButton.PerformClick()
        Assert.Equal("2020/01/04", f.Label151.Text)
        Assert.Equal("土", f.Label153.Text)
        Assert.Equal(Color.Blue, f.Label153.ForeColor)
        ' 修正 stamps today's date as the update date.
        Assert.Equal(Today.ToString("yyyy\/MM\/dd"), f.Label155.Text)
        f.上書き保存SToolStripButton.PerformClick()
        '新しく登録した件は今日
        f.追加ToolStripButton.PerformClick()
        f.名前TextBox.Text = "花子"
        f.Button1.PerformClick()
        Assert.Equal(Today.ToString("yyyy\/MM\/dd"), f.Label151.Text)
        ' DayOfWeek is 0 for Sunday, so indexing the seven-character string yields today's weekday
        ' kanji.
        Assert.Equal("日月火水木金土"(Today.DayOfWeek), f.Label153.Text)

        Dim g = 新しいForm1()
        g.開く(p)
        Assert.Equal("2020/01/04", g.Label151.Text)
    End Sub

    <Fact>
    Public Sub 宛名印刷タブに何度入っても1回で1件進む()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎", "三郎", "四郎"))
        ' The owner file is written first because entering the address-print tab reads it.
        File.WriteAllLines(Path.Combine(Application.StartupPath, "オーナー情報.txt"), {"差出 人", "会社", "部署", "役職", "メモ"})
        For i As Integer = 1 To 3
            f.TabControl1.SelectedIndex = 1
            f.TabControl1.SelectedIndex = 0
        Next
        ' Entering and leaving the tab three times must not stack up handlers: one 進む still moves
        ' exactly from 1 to 2, and again from 2 to 3 while inside the tab.
        f.進むToolStripButton.PerformClick()
        Assert.Equal("2 / 4", f.ToolStripTextBox1.Text)
        f.TabControl1.SelectedIndex = 1
        f.進むToolStripButton.PerformClick()
        Assert.Equal("三郎", f.名前TextBox.Text)
    End Sub

    <Fact>
    Public Sub 住所録でないファイルは空の状態のまま知らせる()
        Dim f = 新しいForm1()
        Dim p As String = Path.GetTempFileName()
        File.WriteAllText(p, "<メモ><行>住所録ではない</行></メモ>")
        ' A well-formed XML file without address-book content must raise one message titled 開く,
        ' leave the form empty and disabled, and keep 新規 available.
        Dim 表題 = 応答しながら(Sub() f.開く(p), Sub(d) 答える(d, DialogResult.OK))
        Assert.Equal({"開く"}, 表題)
        Assert.False(f.TabControl1.Enabled)
        Assert.True(f.新規NToolStripButton.Enabled)
    End Sub
End Class
