''' <summary>
''' Checks the form as first shown with its saved files removed: only New and Open are enabled and
''' the tabs are disabled. Also checks that a larger saved kana font moves the name box below it,
''' then resets settings.
''' </summary>
Public Class 起動Tests

    <Fact>
    Public Sub 起動すると空の状態で新規と開くだけ使える()
        Dim f = 新しいForm1()
        Assert.True(f.新規NToolStripButton.Enabled)
        Assert.True(f.開くOToolStripButton.Enabled)
        Assert.False(f.最初ToolStripButton.Enabled)
        Assert.False(f.修正ToolStripButton.Enabled)
        Assert.False(f.TabControl1.Enabled)
        Assert.Equal("ｸﾞﾙｰﾌﾟ :", f.Label148.Text)
    End Sub

    <Fact>
    Public Sub 起動すると保存したフォントで行を並べツールバーに色を付ける()
        住所録.My.Settings.カナTextBox = New Font(住所録.My.Settings.カナTextBox.FontFamily, 16)
        Try
            Dim f = 新しいForm1()
            Assert.True(f.名前TextBox.Top > f.カナTextBox.Bottom)
            Assert.NotNull(f.ToolStrip1.BackgroundImage)
        Finally
            住所録.My.Settings.Reset()
        End Try
    End Sub
End Class
