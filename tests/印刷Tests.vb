Imports System.IO
Imports System.Drawing.Printing

''' <summary>
''' 印刷は PrintDocument1 にプレビュー用の PrintController を付け、頁を数える（プレビュー画面は 1 つの試験だけが出して閉じる）。
''' </summary>
Public Class 印刷Tests

    'オーナー情報を書き、住所録を開いて宛名印刷タブに入る（連続印刷を使える状態、プレビューなし）
    Private Function 宛名印刷タブ(ByVal ParamArray 名前() As String) As 住所録.Form1
        Dim f = 新しいForm1()
        ' The owner file must exist before the tab switch below, since the print tab reads it when
        ' entered.
        File.WriteAllLines(Path.Combine(Application.StartupPath, "オーナー情報.txt"), {"差出人", "会社", "部署", "役職", "メモ"})
        f.開く(住所録ファイル(名前))
        f.CheckBox15.Checked = True
        f.TabControl1.SelectedIndex = 1
        ' DoEvents lets messages queued by the tab switch be handled before the following settings
        ' are made.
        Application.DoEvents()
        f.CheckBox13.Checked = False
        ' A PreviewPrintController renders pages into in-memory images instead of sending them to
        ' a printer, which is what lets 頁数 count them.
        f.PrintDocument1.PrintController = New PreviewPrintController
        Return f
    End Function

    Private Function 頁数(ByVal f As 住所録.Form1) As Integer
        ' GetPreviewPageInfo returns the pages of the most recent run only, so each count reflects
        ' just the last print command.
        Return CType(f.PrintDocument1.PrintController, PreviewPrintController).GetPreviewPageInfo().Length
    End Function

    <Fact>
    Public Sub 宛名通信面印刷は二頁で枚数だけ刷る()
        Dim f = 宛名印刷タブ("一郎")
        ' Label169 is expected to show the name of the printer in the document's settings.
        Assert.Equal(f.PrintDocument1.PrinterSettings.PrinterName, f.Label169.Text)
        f.NumericUpDown37.Value = 3
        f.宛名通信面印刷BToolStripMenuItem.PerformClick()
        ' One record printed front and back makes two pages; the value 3 becomes
        ' PrinterSettings.Copies instead of repeating pages in the document.
        Assert.Equal(2, 頁数(f))
        Assert.Equal(3S, f.PrintDocument1.PrinterSettings.Copies)
    End Sub

    <Fact>
    Public Sub プレビューの印刷ボタンで印刷して閉じ印刷方法を戻す()
        Dim f = 宛名印刷タブ("一郎")
        Dim c = f.PrintDocument1.PrintController
        Dim n = 0
        ' EndPrint also fires for preview runs, so only runs whose controller is not a preview are
        ' counted as real prints.
        AddHandler f.PrintDocument1.EndPrint, Sub() If Not f.PrintDocument1.PrintController.IsPreview Then n += 1
        f.CheckBox13.Checked = True
        'Mono のプレビュー画面の印刷ボタン（ToolBar の先頭）を押す
        応答しながら(Sub() f.宛名通信面印刷BToolStripMenuItem.PerformClick(),
                   Sub(d)
                       ' The first ToolBar button is the print button of Mono's preview dialog.
                       ' OnButtonClick is not public, so reflection invokes it the same way a
                       ' click would.
                       Dim t = d.Controls.OfType(Of ToolBar).First()
                       GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {New ToolBarButtonClickEventArgs(t.Buttons(0))})
                       答える(d, DialogResult.Cancel) '閉じなかったときも残さない
                   End Sub)
        Assert.Equal(1, n) 'プリンターへ 1 回
        ' The preview controller installed by the helper must be back in place after the real
        ' print.
        Assert.Same(c, f.PrintDocument1.PrintController)
    End Sub

    <Fact>
    Public Sub 連続印刷は一人一頁で元の人に戻る()
        Dim f = 宛名印刷タブ("一郎", "二郎", "三郎")
        f.進むToolStripButton.PerformClick()
        f.宛名連続印刷TToolStripMenuItem.PerformClick()
        ' Starting from 二郎, the continuous print makes one page per record (three) and then
        ' returns to the record that was shown, whose 0-based position is 1.
        Assert.Equal(3, 頁数(f))
        Assert.Equal("二郎", f.名前TextBox.Text)
        Assert.Equal(1, f.現在位置)
    End Sub

    <Fact>
    Public Sub 項目印刷は一人一頁で全項目は頁を重ねる()
        Dim f = 宛名印刷タブ("一郎", "二郎", "三郎", "四郎", "五郎", "六郎")
        ' The split button's own click prints only the current record on one page; the 全項目 item
        ' lays out all six records' fields over more than one page.
        f.印刷ToolStripSplitButton1.PerformButtonClick()
        Assert.Equal(1, 頁数(f))
        f.全項目印刷ToolStripMenuItem.PerformClick()
        Assert.True(頁数(f) > 1)
    End Sub

    <Fact>
    Public Sub 全項目印刷は最後の人の後に空の行を足さない()
        Dim f = 宛名印刷タブ("一郎")
        '余白の内側に 1 人分の項目の行と半行が入る用紙にする
        Dim 行 As Single = f.Font.SizeInPoints * 1.5F
        Dim 高さ As Integer = f.PrintDocument1.PrinterSettings.DefaultPageSettings.PaperSize.Height
        ' The bottom margin leaves room for exactly the 項目名 lines plus half a line. A blank line
        ' added after the last record would spill onto a second page.
        f.PrintDocument1.DefaultPageSettings.Margins = New Margins(100, 100, 100, 高さ - 100 - CInt((住所録.Form1.項目名.Length + 0.5F) * 行 / 0.72F))
        f.全項目印刷ToolStripMenuItem.PerformClick()
        Assert.Equal(1, 頁数(f))
    End Sub

    <Fact>
    Public Sub 宛名印刷で簡易宛名印刷が開き名前に様を付けて描く()
        Dim f = 宛名印刷タブ("一郎")
        f.宛名印刷HToolStripMenuItem1.PerformClick()
        ' My.Forms gives the default instance, which is the window the menu item just opened.
        Dim w = 住所録.My.Forms.簡易宛名印刷
        Try
            Assert.True(w.Visible)
            Assert.Equal(f.PrintDocument1.PrinterSettings.PaperSizes.Count, w.ComboBox1.Items.Count)
            Assert.Equal(0, f.ComboBox7.SelectedIndex)
            '画面の名前の行が「一郎　 様」を同じ字体で描いた絵と同じ
            Dim b As New Bitmap(w.PictureBox1.Width, w.PictureBox1.Height)
            w.PictureBox1.DrawToBitmap(b, New Rectangle(Point.Empty, b.Size))
            Dim e As New Bitmap(b.Width, b.Height)
            Using g = Graphics.FromImage(e)
                g.Clear(Color.White)
                g.DrawString("一郎　 様", New Font("MeiryoKe_UIGothic", 12), Brushes.Black, 10, 90)
            End Using
            ' Only rows from 80 down are compared, so content above the name line does not affect
            ' the result.
            For y = 80 To b.Height - 1
                For x = 0 To b.Width - 1
                    Assert.Equal(e.GetPixel(x, y), b.GetPixel(x, y))
                Next
            Next
        Finally
            w.Close()
        End Try
    End Sub


    <Fact>
    Public Sub 簡易宛名印刷の絵はタブに入り直しても表示中の人でフォントはキャンセルで変わらない()
        Dim f = 宛名印刷タブ("一郎", "二郎")
        f.宛名印刷ToolStripButton.PerformClick()
        Dim w = 住所録.My.Forms.簡易宛名印刷
        Try
            f.TabControl1.SelectedIndex = 0
            f.TabControl1.SelectedIndex = 1
            Application.DoEvents()
            Dim 描いた名前 As String = Nothing
            ' The Paint handler records the main form's name at paint time. This proves that after
            ' leaving and re-entering the tab, 進む repaints the picture for the record now shown.
            AddHandler w.PictureBox1.Paint, Sub() 描いた名前 = f.名前TextBox.Text
            f.進むToolStripButton.PerformClick()
            Application.DoEvents()
            Assert.Equal("二郎", 描いた名前)
            Dim 前 As String = 絵(w.PictureBox1)
            応答しながら(Sub() w.フォントFToolStripMenuItem.PerformClick(),
                     Sub(d)
                         ' Selecting size 36 in the font dialog and then cancelling must leave the
                         ' rendered picture identical to 前.
                         d.Controls.OfType(Of ListBox)().First(Function(l) l.Items.Contains("36")).SelectedItem = "36"
                         答える(d, DialogResult.Cancel)
                     End Sub)
            Assert.Equal(前, 絵(w.PictureBox1))
        Finally
            w.Close()
        End Try
    End Sub

    <Fact>
    Public Sub 簡易宛名印刷はOKでプレビューを見せ印刷ボタンで一度だけ余白の内側に刷る()
        Dim f = 宛名印刷タブ("一郎")
        f.宛名印刷HToolStripMenuItem1.PerformClick()
        Dim w = 住所録.My.Forms.簡易宛名印刷
        Try
            w.ComboBox1.SelectedIndex = 0 '一覧の最初の用紙（大きさのあるもの）
            Dim n = 0
            AddHandler w.PrintDocument1.EndPrint, Sub() If Not w.PrintDocument1.PrintController.IsPreview Then n += 1
            Dim 表示前 As Integer = -1
            Dim 表題 = 応答しながら(Sub() w.Button2.PerformClick(),
                               Sub(d)
                                   ' A dialog that is not the preview is confirmed with its OK
                                   ' button. When the preview arrives, the real-print count is
                                   ' saved in 表示前, so printing before the user presses print would
                                   ' show up as a non-zero value.
                                   If TypeOf d IsNot PrintPreviewDialog Then ボタンで閉じる(d, "OK") : Return
                                   表示前 = n
                                   Dim t = d.Controls.OfType(Of ToolBar).First()
                                   GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(t, {New ToolBarButtonClickEventArgs(t.Buttons(0))})
                                   答える(d, DialogResult.Cancel)
                               End Sub)
            ' Exactly two dialogs appear: the confirmation and the preview. Nothing is printed
            ' before the preview, and the print button prints once.
            Assert.Equal(2, 表題.Count)
            Assert.Equal(0, 表示前)
            Assert.Equal(1, n)
            '頁の字は余白（1/100 インチ）の内側から
            Dim c As New PreviewPrintController
            w.PrintDocument1.PrintController = c
            w.PrintDocument1.Print()
            Dim b As New Bitmap(c.GetPreviewPageInfo()(0).Image)
            ' Non-transparent pixels darker than 128 in red count as ink. Their smallest X and Y
            ' must not fall before the left and top margins.
            Dim 墨 = (From y In Enumerable.Range(0, b.Height) From x In Enumerable.Range(0, b.Width) Where b.GetPixel(x, y).A > 0 AndAlso b.GetPixel(x, y).R < 128 Select New Point(x, y)).ToList()
            Assert.True(墨.Min(Function(p) p.X) >= w.PrintDocument1.DefaultPageSettings.Margins.Left)
            Assert.True(墨.Min(Function(p) p.Y) >= w.PrintDocument1.DefaultPageSettings.Margins.Top)
        Finally
            w.Close()
        End Try
    End Sub
End Class
