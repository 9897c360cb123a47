''' <summary>
''' Checks Form1's per-field behaviour: the IME indicator and clipboard buttons that follow focus,
''' cut, copy, paste and undo in text boxes and in the prefecture combo box, wrap-around search, the
''' remark button, the name box growing a scroll bar, and the 設定2 font dialog. Each test opens a
''' small book from 住所録ファイル and presses the form's own buttons. DoEvents follows each Focus call so
''' the focus events have run before anything is asserted.
''' </summary>
Public Class 欄Tests

    <Fact>
    Public Sub フォーカスした欄のIMEをステータスバーに出しクリップボードを使える()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        Assert.False(f.コピーCToolStripButton.Enabled)
        f.名前TextBox.Focus()
        Application.DoEvents()
        ' Focusing the name field shows the hiragana indicator あ, and the clipboard buttons become
        ' usable only once a field has focus.
        Assert.Equal("あ", f.ToolStripStatusLabel3.Text)
        Assert.True(f.コピーCToolStripButton.Enabled)
        Assert.True(f.貼り付けPToolStripMenuItem1.Enabled)
        f.郵便番号1TextBox.Focus()
        Application.DoEvents()
        ' Moving focus to the postal-code field switches the indicator to A.
        Assert.Equal("A", f.ToolStripStatusLabel3.Text)
    End Sub

    <Fact>
    Public Sub 切り取り貼り付けと元に戻す()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        Assert.False(f.元に戻すUToolStripButton.Enabled)
        f.市町村TextBox.Focus()
        Application.DoEvents()
        f.市町村TextBox.SelectAll()
        f.切り取りTToolStripButton.PerformClick()
        Assert.Equal("", f.市町村TextBox.Text)
        Assert.True(f.元に戻すUToolStripButton.Enabled)
        f.元に戻すToolStripMenuItem1.PerformClick()
        ' Undo after the cut restores the address text loaded from the file.
        Assert.Equal("千代田区千代田1-1", f.市町村TextBox.Text)
        f.市町村TextBox.SelectAll()
        f.コピーCToolStripMenuItem.PerformClick()
        f.市町村TextBox.Select(f.市町村TextBox.TextLength, 0)
        f.貼り付けPToolStripButton.PerformClick()
        ' With the caret at the end, pasting the copied whole text appends it, so the address
        ' appears twice.
        Assert.Equal("千代田区千代田1-1千代田区千代田1-1", f.市町村TextBox.Text)
    End Sub

    <Fact>
    Public Sub 別の件に移ると前の件の入力は元に戻せない()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎"))
        f.電話番号TextBox.Focus()
        Application.DoEvents()
        f.電話番号TextBox.SelectAll()
        f.電話番号TextBox.SelectedText = "03-1111-2222"
        Assert.True(f.元に戻すUToolStripButton.Enabled)
        f.進むToolStripButton.PerformClick()
        ' Moving to another record clears the undo history of the previous one.
        Assert.False(f.元に戻すUToolStripButton.Enabled)
        f.電話番号TextBox.Select(f.電話番号TextBox.TextLength, 0)
        f.電話番号TextBox.SelectedText = "9"
        f.元に戻すUToolStripButton.PerformClick()
        f.元に戻すUToolStripButton.PerformClick()
        ' Both undo presses act only on the second record, so removing the typed 9 brings back
        ' that record's own phone number from the file.
        Assert.Equal("03-0000-0001", f.電話番号TextBox.Text)
    End Sub

    <Fact>
    Public Sub 都道府県の文字を切り取り貼り付ける()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        f.都道府県ComboBox.Focus()
        Application.DoEvents()
        f.都道府県ComboBox.Select(0, 2)
        f.切り取りTToolStripButton.PerformClick()
        ' Select(0, 2) covers 東京, so cutting it leaves 都.
        Assert.Equal("都", f.都道府県ComboBox.Text)
        f.都道府県ComboBox.Select(1, 0)
        f.貼り付けPToolStripButton.PerformClick()
        ' Pasting at index 1 puts the cut text after 都.
        Assert.Equal("都東京", f.都道府県ComboBox.Text)
    End Sub

    Private Shared Function 検索(ByVal f As 住所録.Form1, ByVal 語 As String) As List(Of String)
        Return 応答しながら(Sub() f.検索Button.PerformClick(),
                         Sub(d)
                             ' If the dialog has a text box, the search term is typed in and OK is
                             ' pressed; any dialog without one, such as a not-found message, is
                             ' just answered OK. The result lists each dialog's title.
                             Dim tb = d.Controls.OfType(Of TextBox).FirstOrDefault()
                             If tb IsNot Nothing Then tb.Text = 語 : ボタンで閉じる(d, "OK") Else 答える(d, DialogResult.OK)
                         End Sub)
    End Function

    <Fact>
    Public Sub 検索は次の件から探し見つからなければ知らせる()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎", "三郎"))
        ' The search starts from the record after the current one, and 三郎カ matches 三郎's kana
        ' value.
        Assert.Equal({"検索"}, 検索(f, "三郎カ"))
        Assert.Equal("三郎", f.名前TextBox.Text)
        '最後から最初へ回る
        検索(f, "郎")
        Assert.Equal("一郎", f.名前TextBox.Text)
        ' From 一郎, an unmatched term shows a second dialog titled 検索 after the input dialog and
        ' leaves the current record unchanged.
        Assert.Equal({"検索", "検索"}, 検索(f, "花子"))
        Assert.Equal("一郎", f.名前TextBox.Text)
    End Sub

    <Fact>
    Public Sub 備考のボタンは備考があるとき使え備考を表示する()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        Assert.False(f.Button5.Enabled)
        f.備考TextBox.Text = "年賀状不要"
        Assert.True(f.Button5.Enabled)
        Assert.False(f.備考TextBox.Visible)
        f.Button5.PerformClick()
        Assert.True(f.備考TextBox.Visible)
        Assert.True(f.Label8.Visible)
    End Sub

    <Fact>
    Public Sub 長い名前では横スクロールバーが付き高くなる()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        f.名前TextBox.Text = New String("長"c, 80)
        Assert.Equal(ScrollBars.Horizontal, f.名前TextBox.ScrollBars)
        ' With a horizontal scroll bar, the box becomes the font height plus 23 pixels tall, and
        ' the spouse field moves to 3 pixels below it.
        Assert.Equal(f.名前TextBox.Font.Height + 23, f.名前TextBox.Height)
        Assert.Equal(f.名前TextBox.Bottom + 3, f.配偶者TextBox.Top)
        '配偶者の行は郵便番号の行にかからない
        f.配偶者TextBox.Text = "花子"
        ' Even after growing, the spouse row must not overlap the postal-code row.
        Assert.True(f.配偶者TextBox.Bottom <= f.郵便番号1TextBox.Top)
        f.名前TextBox.Text = "短"
        Assert.Equal(ScrollBars.None, f.名前TextBox.ScrollBars)
    End Sub

    <Fact>
    Public Sub 設定2のOKでフォントが変わりキャンセルでは変わらない()
        Dim f = 新しいForm1()
        Dim 元 As Font = f.名前TextBox.Font
        Try
            Dim d = 住所録.My.Forms.設定2
            d.Show()
            住所録.My.Settings.名前TextBox = New Font(元.FontFamily, 20)
            d.Button2.PerformClick()
            ' The settings are changed before pressing Button2, which must leave both the form's
            ' font and the stored setting at the original size.
            Assert.Equal(元.Size, f.名前TextBox.Font.Size)
            Assert.Equal(元.Size, 住所録.My.Settings.名前TextBox.Size)
            d = 住所録.My.Forms.設定2
            d.Show()
            住所録.My.Settings.名前TextBox = New Font(元.FontFamily, 20)
            d.Button1.PerformClick()
            Assert.Equal(20.0F, f.名前TextBox.Font.Size)
            ' OK applies the font to the form and sets ReturnDialog.
            Assert.True(f.ReturnDialog)
            '保存したファイルは変えていない設定も残す（Mono の Save は空にする）
            住所録.My.Settings.Reload()
            ' After reloading, an unchanged setting such as Panel must still hold its value, so
            ' the save writes every setting and not only the changed one.
            Assert.Equal(Color.White, 住所録.My.Settings.Panel)
            Assert.Equal(20.0F, 住所録.My.Settings.名前TextBox.Size)
        Finally
            住所録.My.Settings.Reset()
        End Try
    End Sub
End Class
