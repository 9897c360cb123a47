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
End Class
