Imports System.Drawing.Printing
Partial Public Class Form1

    ' 印刷するもの（"宛名・通信面"、"連続"、"一覧"）と次の頁
    ' （宛名・通信面: 0 宛名面, 1 通信面 / 連続: 次の人の位置 / 一覧: 次の行）
    Private 印刷内容 As String
    Private 次頁 As Integer
    ''' <summary>
    ''' Lines for the list print. A click handler fills it just before 印刷("一覧"), and PrintPage reads
    ''' it from index 次頁 onward.
    ''' </summary>
    Private 一覧 As New List(Of String)
    ''' <summary>
    ''' 現在位置 is saved here at BeginPrint because continuous printing moves 現在位置 one person per page,
    ''' and EndPrint must put it back.
    ''' </summary>
    Private 元位置 As Integer

    Private Sub 宛名通信面印刷BToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 宛名通信面印刷BToolStripMenuItem.Click
        印刷("宛名・通信面")
    End Sub

    ''' <summary>
    ''' Prints one address side per row of 住所Table; PrintPage steps through the rows using 次頁.
    ''' </summary>
    Private Sub 宛名連続印刷TToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 宛名連続印刷TToolStripMenuItem.Click
        印刷("連続")
    End Sub

    '現在の人の項目を一覧で印刷
    Private Sub 選択項目印刷SToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 印刷ToolStripSplitButton1.ButtonClick, 印刷PToolStripMenuItem1.Click, 選択項目印刷SToolStripMenuItem.Click
        一覧 = 項目一覧(住所Table.Rows(現在位置))
        印刷("一覧")
    End Sub

    '全員の項目を一覧で印刷（人の間は一行空ける）
    Private Sub 全項目印刷ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 全項目印刷ToolStripMenuItem.Click
        一覧 = New List(Of String)
        ' A blank line goes in only once the list already has something in it, so it separates
        ' people without coming before the first. Two rows of three fields give seven lines.
        For Each r As DataRow In 住所Table.Rows
            If 一覧.Count > 0 Then 一覧.Add("")
            一覧.AddRange(項目一覧(r))
        Next
        印刷("一覧")
    End Sub

    'ラベル印刷の画面（モードレス: プレビューがこの画面の一覧や移動に付いてくる）
    Private Sub 宛名印刷HToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles 宛名印刷HToolStripMenuItem1.Click, 宛名印刷ToolStripButton.Click
        簡易宛名印刷.Show()
    End Sub

    ''' <summary>
    ''' Each field named in 項目名 becomes "name : value". CR is dropped and LF becomes a space, so a
    ''' value typed on two lines as "a", CR LF, "b" prints as "a b" on one line.
    ''' </summary>
    Private Function 項目一覧(ByVal r As DataRow) As List(Of String)
        Dim 行 As New List(Of String)
        For Each n As String In 項目名
            行.Add(n & " : " & r(n).ToString.Replace(vbCr, "").Replace(vbLf, " "))
        Next
        Return 行
    End Function

    ''' <summary>
    ''' 用紙を決め、CheckBox13 ならプレビューを見せてそこから、でなければすぐ印刷する。
    ''' はがき・封筒はその大きさの用紙（プリンターにあれば）、一覧はプリンターの既定の用紙。
    ''' </summary>
    Private Sub 印刷(ByVal 内容 As String)
        印刷内容 = 内容
        With PrintDocument1
            'はがき・封筒は 枚数（NumericUpDown37）だけ刷る
            .PrinterSettings.Copies = If(内容 = "一覧", 1, NumericUpDown37.Value)
            ' Reset to the printer's default size first, so a size matched for an earlier postcard
            ' or envelope print does not carry over into a list print.
            .DefaultPageSettings.PaperSize = .PrinterSettings.DefaultPageSettings.PaperSize
            If 内容 <> "一覧" Then
                Dim s As SizeF = 用紙サイズ()
                ' Multiplying 1/100 inch by 0.254 gives mm: 394 × 583 hundredths is 100.08 ×
                ' 148.08 mm, within 1 mm of a 100 × 148 postcard. The last match wins, and with no
                ' match the default size stays.
                For Each p As PaperSize In .PrinterSettings.PaperSizes
                    ' PaperSize は 1/100 インチ
                    If Math.Abs(p.Width * 0.254 - s.Width) < 1 AndAlso Math.Abs(p.Height * 0.254 - s.Height) < 1 Then .DefaultPageSettings.PaperSize = p
                Next
            End If
        End With
        If CheckBox13.Checked Then
            プレビュー(PrintPreviewDialog1)
        Else
            PrintDocument1.Print()
        End If
    End Sub

    ''' <summary>
    ''' プレビューを見せ、その印刷ボタンで印刷する。Mono のプレビュー画面は印刷ボタン（ToolBar の先頭）が
    ''' 何もしないので、ここで印刷して閉じる（.NET の画面は ToolStrip なので素通り）。
    ''' 画面が差し替えた PrintController は閉じたあと戻す（残ると次の直接印刷がプレビューになる）。
    ''' </summary>
    Friend Shared Sub プレビュー(ByVal 画面 As PrintPreviewDialog)
        Dim c As PrintController = 画面.Document.PrintController
        ' The same dialog is shown again and again, so the handler is removed before being added;
        ' this keeps it attached once instead of once per showing. Only a ToolBar gets the
        ' handler.
        For Each t As Control In 画面.Controls
            If TypeOf t Is ToolBar Then
                RemoveHandler CType(t, ToolBar).ButtonClick, AddressOf プレビュー印刷
                AddHandler CType(t, ToolBar).ButtonClick, AddressOf プレビュー印刷
            End If
        Next
        画面.ShowDialog()
        画面.Document.PrintController = c
    End Sub

    Private Shared Sub プレビュー印刷(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs)
        ' Only index 0, the print button, is handled; the other buttons keep their own behavior.
        If CType(sender, ToolBar).Buttons.IndexOf(e.Button) = 0 Then
            With CType(CType(sender, ToolBar).FindForm, PrintPreviewDialog)
                ' A StandardPrintController sends the pages to the printer instead of back into
                ' the preview. Print raises BeginPrint again, which resets 次頁 to page 0.
                .Document.PrintController = New StandardPrintController
                .Document.Print()
                .Close()
            End With
        End If
    End Sub

    'プレビューから印刷するときも同じ頁から始める
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        次頁 = 0
        元位置 = 現在位置
    End Sub

    '連続印刷で送った位置を元の人に戻す
    Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
        ' Only continuous printing moves 現在位置; ShowDB reloads the form's fields for the restored
        ' person.
        If 印刷内容 = "連続" Then
            現在位置 = 元位置
            ShowDB()
        End If
    End Sub

    ''' <summary>
    ''' 葉書・封筒は 1 面ずつ、一覧は余白の内側に入るだけの行を描く。
    ''' Mono の印刷の Graphics は文字の位置を PageUnit によらず Point として置き、Point の字は 4/3 倍に描くので、
    ''' 一覧は Point の頁に World 単位の字で描く（MarginBounds は 1/100 インチ）。
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Select Case 印刷内容
            Case "宛名・通信面"
                ' Page 0 is the address side and page 1 the message side; HasMorePages = 次頁 < 2
                ' makes exactly two pages.
                If 次頁 = 0 Then
                    面印刷(g, AddressOf 宛名面描画)
                Else
                    面印刷(g, AddressOf 通信面描画)
                End If
                次頁 += 1
                e.HasMorePages = 次頁 < 2
            ' Page n prints row n. 現在位置 is set to the page index and ShowDB loads that row into
            ' the controls 宛名面描画 reads, so N rows give N pages.
            Case "連続"
                現在位置 = 次頁
                ShowDB()
                面印刷(g, AddressOf 宛名面描画)
                次頁 += 1
                e.HasMorePages = 次頁 < 住所Table.Rows.Count
            Case "一覧"
                g.PageUnit = GraphicsUnit.Point
                Dim f As New Font(Font.FontFamily, Font.SizeInPoints, Font.Style, GraphicsUnit.World)
                ' 0.72 turns 1/100 inch into points (72 per inch), so a top margin of 100 becomes
                ' 72 pt. The World-unit font is sized in page units, which here are points.
                Dim y As Single = e.MarginBounds.Top * 0.72F
                ' The line pitch is 1.5 times the font size: a 10 pt font gives 15 pt.
                Dim h As Single = f.Size * 1.5F
                ' Lines are drawn while the next one still ends inside the bottom margin. From 72
                ' pt down to 769.68 pt at 15 pt per line that is 46 lines; the rest go to the next
                ' page.
                Do While 次頁 < 一覧.Count AndAlso y + h <= e.MarginBounds.Bottom * 0.72F
                    g.DrawString(一覧(次頁), f, Brushes.Black, e.MarginBounds.Left * 0.72F, y)
                    y += h
                    次頁 += 1
                Loop
                e.HasMorePages = 次頁 < 一覧.Count
        End Select
    End Sub

    ''' <summary>
    ''' プレビューと同じ描画（宛名面描画・通信面描画）を 300 dpi の画像に描き、用紙の左上に mm で貼る
    ''' （上の理由で、印刷の Graphics に直に描くと文字がずれる）。
    ''' </summary>
    Private Sub 面印刷(ByVal g As Graphics, ByVal 描画 As Action(Of Graphics))
        Dim s As SizeF = 用紙サイズ()
        ' Pixel size is mm × 300 / 25.4, so a 100 × 148 mm postcard becomes a 1181 × 1748 pixel
        ' bitmap.
        Using b As New Bitmap(CInt(s.Width * 300 / 25.4), CInt(s.Height * 300 / 25.4))
            ' With 300 dpi set on the bitmap, the Millimeter page unit below maps 1 mm to about
            ' 11.8 pixels, the scale mm座標 then computes from DpiX.
            b.SetResolution(300, 300)
            Using bg As Graphics = Graphics.FromImage(b)
                bg.PageUnit = GraphicsUnit.Millimeter
                bg.PageScale = 1
                描画(bg)
            End Using
            g.PageUnit = GraphicsUnit.Millimeter
            ' The bitmap is drawn at the paper's size in mm from the page origin, so the layout
            ' keeps its mm positions whatever the printer's resolution.
            g.DrawImage(b, 0, 0, s.Width, s.Height)
        End Using
    End Sub

End Class
