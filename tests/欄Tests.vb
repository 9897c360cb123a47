Public Class 欄Tests

    <Fact>
    Public Sub フォーカスした欄のIMEをステータスバーに出しクリップボードを使える()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎"))
        Assert.False(f.コピーCToolStripButton.Enabled)
        f.名前TextBox.Focus()
        Application.DoEvents()
        Assert.Equal("あ", f.ToolStripStatusLabel3.Text)
        Assert.True(f.コピーCToolStripButton.Enabled)
        Assert.True(f.貼り付けPToolStripMenuItem1.Enabled)
        f.郵便番号1TextBox.Focus()
        Application.DoEvents()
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
        f.コピーCToolStripMenuItem.PerformClick()
        f.貼り付けPToolStripButton.PerformClick()
        Assert.Equal("千代田区千代田1-1", f.市町村TextBox.Text)
        f.市町村TextBox.SelectAll()
        f.コピーCToolStripButton.PerformClick()
        f.市町村TextBox.Text = ""
        f.元に戻すToolStripMenuItem1.PerformClick()
        Assert.Equal("千代田区千代田1-1", f.市町村TextBox.Text)
    End Sub

    <Fact>
    Public Sub 検索は次の件から探し見つからなければ知らせる()
        Dim f = 新しいForm1()
        f.開く(住所録ファイル("一郎", "二郎", "三郎"))
        Dim 入力 = Sub(語 As String) 応答しながら(Sub() f.検索Button.PerformClick(),
                                          Sub(d)
                                              If d.Text = "検索" AndAlso Not String.IsNullOrEmpty(語) Then
                                                  d.Controls.OfType(Of TextBox).First().Text = 語 : 語 = ""
                                                  ボタンで閉じる(d, "OK")
                                              Else
                                                  答える(d, DialogResult.OK)
                                              End If
                                          End Sub)
        入力("三郎カ")
        Assert.Equal("三郎", f.名前TextBox.Text)
        '最後から最初へ回る
        入力("郎")
        Assert.Equal("一郎", f.名前TextBox.Text)
        Dim 表題 = 応答しながら(Sub() f.検索Button.PerformClick(),
                             Sub(d) If d.Text = "検索" AndAlso d.Controls.OfType(Of TextBox).Any() Then d.Controls.OfType(Of TextBox).First().Text = "花子" : ボタンで閉じる(d, "OK") Else 答える(d, DialogResult.OK))
        Assert.Equal(2, 表題.Count)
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
        Assert.Equal(f.名前TextBox.Font.Height + 23, f.名前TextBox.Height)
        Assert.Equal(f.名前TextBox.Bottom + 3, f.配偶者TextBox.Top)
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
            Assert.Equal(元.Size, f.名前TextBox.Font.Size)
            Assert.Equal(元.Size, 住所録.My.Settings.名前TextBox.Size)
            d = 住所録.My.Forms.設定2
            d.Show()
            住所録.My.Settings.名前TextBox = New Font(元.FontFamily, 20)
            d.Button1.PerformClick()
            Assert.Equal(20.0F, f.名前TextBox.Font.Size)
            Assert.True(f.ReturnDialog)
        Finally
            住所録.My.Settings.Reset()
        End Try
    End Sub
End Class
