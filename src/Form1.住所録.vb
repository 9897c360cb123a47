Imports System.IO
Partial Public Class Form1

    ''' <summary>
    ''' 住所録の項目（列名）。欄() と同じ順に並べる。
    ''' </summary>
    Friend Shared ReadOnly 項目名 As String() = {"名前", "カナ", "分類", "郵便番号1", "郵便番号2", "都道府県", "市町村", "電話番号", "携帯番号", "FAX", "備考", "携帯メール", "PCメール", "URL", "配偶者", "子供1", "子供2", "子供3"}
    ''' <summary>登録日（登録した日）と更新日（登録・修正した日）の列。この列の無い住所録では空。</summary>
    Friend Shared ReadOnly 日付名 As String() = {"登録日", "更新日"}
    ''' <summary>
    ''' 開いている住所録。1 件 1 行で、XML ファイルに読み書きする。
    ''' </summary>
    Friend 住所Table As DataTable
    ''' <summary>表示中の行（0 から）</summary>
    Friend 現在位置 As Integer
    ''' <summary>
    ''' Empty while the table has never been loaded from or saved to a file. In that state 上書き保存
    ''' falls back to the save-as dialog and 最新の情報に更新 does nothing. 開く and 名前を付けて保存 set it, and 新規
    ''' clears it.
    ''' </summary>
    Dim ファイル名 As String = ""
    ' 新規・追加で登録を待っている間 True
    Dim 追加中 As Boolean
    ' ShowDB が欄を埋めている間 True（元に戻すを有効にしない）
    Dim 表示中 As Boolean
    ' 最後にフォーカスを受けた欄（切り取り・コピー・貼り付け・元に戻すの対象）
    Dim 選択欄 As Control

    ''' <summary>
    ''' Returns the fields in exactly the order of 項目名, and ShowDB and 欄から書く pair them by index i. A
    ''' new field must be added to both arrays at the same position, or values land in the wrong
    ''' columns. A fresh array is built on every call.
    ''' </summary>
    Private Function 欄() As Control()
        Return New Control() {名前TextBox, カナTextBox, 分類ComboBox, 郵便番号1TextBox, 郵便番号2TextBox, 都道府県ComboBox, 市町村TextBox, 電話番号TextBox, 携帯番号TextBox, FAXTextBox, 備考TextBox, 携帯メールTextBox, PCメールTextBox, URLTextBox, 配偶者TextBox, 子供1TextBox, 子供2TextBox, 子供3TextBox}
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '空の状態（新規と開くだけ使える）
        Setting2.SetDefault()
        '保存した見た目（ツールバーの色、大きいフォントでの行の位置）を 設定2 の OK と同じく当てはめる
        設定2.Button1_Click(Me, e)
        sp1sd2 = Me.SplitContainer1.SplitterDistance
    End Sub

    ''' <summary>
    ''' Deselecting fires before the tab is left, so the splitter distance is read while the list
    ''' tab (index 0) is still laid out.
    ''' </summary>
    Private Sub TabControl1_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Deselecting
        'リスト表示タブのスプリッター位置を覚えておく（Case 0 で戻す）
        If e.TabPageIndex = 0 Then sp1sd2 = Me.SplitContainer1.SplitterDistance
    End Sub

#Region "住所録の表示"
    ''' <summary>
    ''' 現在位置の 1 件を各欄に表示し、一覧の行を選び、閲覧の状態にする。
    ''' </summary>
    Public Sub ShowDB()
        ' With no table or no rows there is nothing to show. Callers must keep 現在位置 within 0 to
        ' Rows.Count - 1 for Rows(現在位置) below; 移動 and 開く clamp it before calling.
        If 住所Table Is Nothing OrElse 住所Table.Rows.Count = 0 Then Return
        Dim r As DataRow = 住所Table.Rows(現在位置)
        Dim c() As Control = 欄()
        表示中 = True
        ' Each field i gets the column named 項目名(i). 列をそろえる guarantees the column exists, and a
        ' DBNull value turns into "" through ToString, so missing data shows as an empty field.
        For i As Integer = 0 To 項目名.Length - 1
            c(i).Text = r(項目名(i)).ToString
            '元に戻すのは表示してから入力した分だけ（Mono は Text を替えても履歴を残す）
            If TypeOf c(i) Is TextBoxBase Then CType(c(i), TextBoxBase).ClearUndo()
        Next
        表示中 = False
        追加中 = False
        ' The fields now hold stored values, so undo starts disabled. 欄_TextChanged skips
        ' re-enabling it while 表示中 is True, so undo only becomes available after the user types.
        Me.元に戻すUToolStripButton.Enabled = False
        Me.元に戻すToolStripMenuItem.Enabled = False
        Me.元に戻すToolStripMenuItem1.Enabled = False
        '登録日とその曜日、更新日
        Me.Label151.Text = 日付(r("登録日"))
        ' The string is indexed by DayOfWeek, where Sunday is 0. For example, a 登録日 falling on a
        ' Wednesday gives DayOfWeek 3, which picks "水". A null date shows nothing.
        Me.Label153.Text = If(IsDBNull(r("登録日")), "", "日月火水木金土"(CDate(r("登録日")).DayOfWeek))
        Me.Label155.Text = 日付(r("更新日"))
        ' The position is shown counting from 1, so 現在位置 2 in a 10-row table shows "3 / 10".
        Me.ToolStripTextBox1.Text = (現在位置 + 1) & " / " & 住所Table.Rows.Count
        ' All three lists are selected at the same index. This relies on 一覧更新 keeping each list's
        ' items in row order with one item per row.
        Me.ListBox1.SelectedIndex = 現在位置
        Me.ListBox2.SelectedIndex = 現在位置
        Me.ListBox3.SelectedIndex = 現在位置
        Me.ListBox1.Enabled = True
        Setting3.SetDefault()
    End Sub

    ''' <summary>
    ''' The backslash makes "/" a literal slash instead of the culture's date separator, so the text
    ''' is always like 2020/01/05 in form.
    ''' </summary>
    Private Shared Function 日付(ByVal d As Object) As String
        Return If(IsDBNull(d), "", CDate(d).ToString("yyyy\/MM\/dd"))
    End Function

    '項目と日付の列のうち、住所録に無いものを足す
    Private Sub 列をそろえる()
        ' Only missing columns are added, and existing ones keep their type. Item columns are
        ' added as String, so files that lack them still load, with every value DBNull.
        For Each n As String In 項目名
            If Not 住所Table.Columns.Contains(n) Then 住所Table.Columns.Add(n)
        Next
        For Each n As String In 日付名
            ' Date columns are typed Date so that Today can be stored in them and CDate in ShowDB
            ' can read them back.
            If Not 住所Table.Columns.Contains(n) Then 住所Table.Columns.Add(n, GetType(Date))
        Next
    End Sub

    '一覧（名前, カナ, 分類）を住所録の順に作り直す
    Private Sub 一覧更新()
        ' The lists are rebuilt from scratch so that item index equals row index. 一覧選択 passes a
        ' list's SelectedIndex straight to 移動 on that assumption.
        Me.ListBox1.Items.Clear()
        Me.ListBox2.Items.Clear()
        Me.ListBox3.Items.Clear()
        For Each r As DataRow In 住所Table.Rows
            Me.ListBox1.Items.Add(r("名前").ToString)
            Me.ListBox2.Items.Add(r("カナ").ToString)
            Me.ListBox3.Items.Add(r("分類").ToString)
        Next
    End Sub

    ''' <summary>
    ''' 表示中 is True while clearing so the emptied fields do not turn undo on.
    ''' </summary>
    Private Sub 欄を空に()
        表示中 = True
        For Each c As Control In 欄()
            c.Text = ""
        Next
        表示中 = False
        Me.Label151.Text = "" : Me.Label153.Text = "" : Me.Label155.Text = ""
    End Sub

    '1 件もないときは空の状態に戻す
    Private Sub 空の状態()
        欄を空に()
        Me.ToolStripTextBox1.Text = ""
        Setting2.SetDefault()
    End Sub

    ''' <summary>
    ''' 住所録ファイルを読み、位置 の 1 件を表示する。住所録でない、または空のファイルは知らせるだけ。
    ''' </summary>
    Friend Sub 開く(ByVal path As String, Optional ByVal 位置 As Integer = 0)
        ' Any read failure is reported and the method returns. The currently open table, 現在位置 and
        ' ファイル名 stay as they were.
        Dim ds As New DataSet
        Try
            ds.ReadXml(path)
        Catch ex As Exception
            MessageBox.Show("住所録のファイルを読めません。" & vbCrLf & ex.Message, "開く", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        ' Only the first table is used. A file with no tables, no 名前 column or zero rows is
        ' rejected without replacing the open address book.
        If ds.Tables.Count = 0 OrElse Not ds.Tables(0).Columns.Contains("名前") OrElse ds.Tables(0).Rows.Count = 0 Then
            MessageBox.Show("住所録のデータがありません。", "開く", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If
        住所Table = ds.Tables(0)
        列をそろえる()
        ファイル名 = path
        一覧更新()
        現在位置 = Math.Min(位置, 住所Table.Rows.Count - 1)
        ' When 最新の情報に更新 passes the old position, it is capped at the last row. For example, 位置 7
        ' in a reloaded file of 5 rows shows row 4.
        ShowDB()
    End Sub

    Private Sub 開くToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開くOToolStripMenuItem.Click, 開くOToolStripButton.Click
        If Me.OpenFileDialog1.ShowDialog() = DialogResult.OK Then 開く(Me.OpenFileDialog1.FileName)
    End Sub

    Private Sub 最新の情報に更新_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最新の情報に更新RToolStripMenuItem.Click, 最新の情報に更新_3ToolStripMenuItem1.Click
        ' Rereads the file and stays near the same record. In-memory changes that were not saved
        ' are replaced by the file's contents.
        If ファイル名 <> "" Then 開く(ファイル名, 現在位置)
    End Sub
#End Region

#Region "移動"
    ''' <summary>
    ''' The position is clamped to 0 to Count - 1, so the step buttons stop at the ends. For
    ''' example, 95 + 10 with 100 rows goes to 99, and 3 - 10 goes to 0.
    ''' </summary>
    Private Sub 移動(ByVal 位置 As Integer)
        If 住所Table Is Nothing OrElse 住所Table.Rows.Count = 0 Then Return
        現在位置 = Math.Max(0, Math.Min(位置, 住所Table.Rows.Count - 1))
        ShowDB()
    End Sub

    Private Sub 最初ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最初ToolStripButton.Click
        移動(0)
    End Sub
    Private Sub 最後ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 最後ToolStripButton.Click
        移動(住所Table.Rows.Count - 1)
    End Sub
    Private Sub 戻るToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 戻るToolStripButton.Click
        移動(現在位置 - 1)
    End Sub
    Private Sub 進むToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 進むToolStripButton.Click
        移動(現在位置 + 1)
    End Sub
    ''' <summary>
    ''' Jumps 10 records at a time. 移動 clamps the result at the first or last record.
    ''' </summary>
    Private Sub 連続戻ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続戻ToolStripButton.Click
        移動(現在位置 - 10)
    End Sub
    Private Sub 連続進ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 連続進ToolStripButton.Click
        移動(現在位置 + 10)
    End Sub

    '一覧で選んだ行を表示する
    Private Sub 一覧選択(ByVal sender As Object)
        ' SelectedIndex is -1 when nothing is selected. While 追加中, clicks are ignored, because
        ' ShowDB would overwrite the entry being typed and end add mode.
        Dim i As Integer = CType(sender, ListBox).SelectedIndex
        If i >= 0 AndAlso Not 追加中 Then 移動(i)
    End Sub
    Private Sub ListBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.Click
        一覧選択(sender)
    End Sub
    ''' <summary>
    ''' KeyUp handles arrow-key movement in the list, showing the record once the selection has
    ''' moved.
    ''' </summary>
    Private Sub ListBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyUp
        一覧選択(sender)
    End Sub
    Private Sub ListBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Click
        一覧選択(sender)
    End Sub
    Private Sub ListBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyUp
        一覧選択(sender)
    End Sub
    Private Sub ListBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox3.Click
        一覧選択(sender)
    End Sub
    Private Sub ListBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox3.KeyUp
        一覧選択(sender)
    End Sub
#End Region

#Region "新規・追加・登録・修正・削除"
    ''' <summary>
    ''' The DataSet and table names become the root and row element names when WriteXml saves. The
    ''' new table has no rows, so a later キャンセル returns to the empty state.
    ''' </summary>
    Private Sub 新規_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 新規NToolStripButton.Click, 新規NToolStripMenuItem1.Click, 新規作成NToolStripMenuItem.Click
        '保存していない新しい住所録
        Dim ds As New DataSet("住所録")
        住所Table = ds.Tables.Add("住所")
        列をそろえる()
        ファイル名 = ""
        一覧更新()
        追加_Click(sender, e)
    End Sub

    Private Sub 追加_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 追加ToolStripMenuItem.Click, 追加ToolStripButton.Click, 追加AToolStripMenuItem1.Click
        '空の欄に 1 件を入力して登録を待つ
        欄を空に()
        ' Fields and labels that may have been hidden, for example 備考 through Button5, are made
        ' visible so every field can be filled in.
        For Each c As Control In New Control() {配偶者TextBox, Label21, 子供1TextBox, Label27, 子供2TextBox, 子供3TextBox, 備考TextBox, Label8}
            c.Visible = True
        Next
        追加中 = True
        '空の状態では欄のあるタブも使えないので、入力できるようにする
        Me.TabControl1.Enabled = True
        ' Button1 is 登録 and Button2 is キャンセル, as their Click handlers show.
        Me.Button1.Enabled = True
        Me.Button2.Enabled = True
        Me.名前TextBox.Focus()
    End Sub

    '各欄の内容を行に書く
    Private Sub 欄から書く(ByVal r As DataRow)
        ' Every item column is written as the field's text. 登録日 and 更新日 are left for the caller to
        ' set.
        Dim c() As Control = 欄()
        For i As Integer = 0 To 項目名.Length - 1
            r(項目名(i)) = c(i).Text
        Next
    End Sub

    Private Sub 登録_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, 登録UToolStripButton.Click
        ' 登録 only acts in add mode. Changes to an existing record go through 修正 instead.
        If Not 追加中 Then Return
        ' NewRow takes the table's columns but is not part of the table until Rows.Add.
        Dim r As DataRow = 住所Table.NewRow()
        欄から書く(r)
        ' A new row gets today for both dates. 修正 later changes only 更新日.
        r("登録日") = Today
        r("更新日") = Today
        住所Table.Rows.Add(r)
        一覧更新()
        移動(住所Table.Rows.Count - 1)
    End Sub

    Private Sub キャンセル_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        追加中 = False
        ' When adding began from 新規 there is no row to return to, so the form goes back to the
        ' empty state.
        If 住所Table.Rows.Count = 0 Then
            空の状態()
        Else
            移動(現在位置)
        End If
    End Sub

    Private Sub 修正_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 修正ToolStripButton.Click, 修正ToolStripMenuItem.Click
        ' Refused while adding, so fields typed for a new entry are not written over the displayed
        ' row.
        If 追加中 OrElse 住所Table Is Nothing OrElse 住所Table.Rows.Count = 0 Then Return
        欄から書く(住所Table.Rows(現在位置))
        住所Table.Rows(現在位置)("更新日") = Today
        一覧更新()
        移動(現在位置)
    End Sub

    Private Sub 削除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 削除DToolStripButton.Click, 削除DToolStripMenuItem1.Click
        If 住所Table Is Nothing OrElse 住所Table.Rows.Count = 0 Then Return
        ' The prompt uses the displayed name. Deletion proceeds only on Yes.
        If MessageBox.Show(Me.名前TextBox.Text & " を削除しますか?", "削除", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
        住所Table.Rows.RemoveAt(現在位置)
        一覧更新()
        ' After RemoveAt, 現在位置 points at the following row. If the last row was removed, 移動 clamps
        ' to the new last row; for example, deleting index 4 of 5 rows leaves 4 rows and shows
        ' index 3.
        If 住所Table.Rows.Count = 0 Then
            空の状態()
        Else
            移動(現在位置)
        End If
    End Sub
#End Region

#Region "保存・終了"
    ''' <summary>
    ''' An address book that was never saved goes to the save-as dialog. WriteSchema puts the schema
    ''' in the file, so 開く reads 登録日 and 更新日 back as dates.
    ''' </summary>
    Private Sub 上書き保存_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 上書き保存SToolStripButton.Click, 上書き保存_2ToolStripButton4.Click
        If ファイル名 = "" Then
            名前を付けて保存AToolStripMenuItem_Click(sender, e)
        Else
            住所Table.DataSet.WriteXml(ファイル名, XmlWriteMode.WriteSchema)
        End If
    End Sub

    Private Sub 名前を付けて保存AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前を付けて保存AToolStripMenuItem.Click
        ' Cancelling the dialog leaves ファイル名 unchanged and writes nothing.
        If Me.SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Return
        ファイル名 = Me.SaveFileDialog1.FileName
        住所Table.DataSet.WriteXml(ファイル名, XmlWriteMode.WriteSchema)
    End Sub

    Private Sub 終了XToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.Click
        Me.Close()
    End Sub
#End Region

#Region "各欄とコマンド"
    ''' <summary>
    ''' フォーカスを受けた欄の IME モードをステータスバーに出し（TextBox7_GotFocus と同じ表示）、
    ''' クリップボードのコマンドを使えるようにする。
    ''' </summary>
    Private Sub 欄_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前TextBox.GotFocus, カナTextBox.GotFocus, 配偶者TextBox.GotFocus, 子供1TextBox.GotFocus, 子供2TextBox.GotFocus, 子供3TextBox.GotFocus, 郵便番号1TextBox.GotFocus, 郵便番号2TextBox.GotFocus, 都道府県ComboBox.GotFocus, 市町村TextBox.GotFocus, 電話番号TextBox.GotFocus, 携帯番号TextBox.GotFocus, FAXTextBox.GotFocus, 備考TextBox.GotFocus, 携帯メールTextBox.GotFocus, PCメールTextBox.GotFocus, URLTextBox.GotFocus, TextBox3.GotFocus, TextBox4.GotFocus, TextBox5.GotFocus, TextBox6.GotFocus
        選択欄 = CType(sender, Control)
        ' Common IME modes are shown as one character. Any other mode shows its enum name.
        Select Case 選択欄.ImeMode
            Case ImeMode.Hiragana
                Me.ToolStripStatusLabel3.Text = "あ"
            Case ImeMode.Katakana
                Me.ToolStripStatusLabel3.Text = "カ"
            Case ImeMode.Disable
                Me.ToolStripStatusLabel3.Text = "A"
            Case ImeMode.NoControl
                Me.ToolStripStatusLabel3.Text = ""
            Case Else
                Me.ToolStripStatusLabel3.Text = 選択欄.ImeMode.ToString
        End Select
        ' Clipboard commands are enabled when any field gains focus. They then act on 選択欄.
        For Each m As ToolStripItem In New ToolStripItem() {切り取りTToolStripButton, 切り取りTToolStripMenuItem, 切り取りToolStripMenuItem, コピーCToolStripButton, コピーCToolStripMenuItem, コピーCToolStripMenuItem1, 貼り付けPToolStripButton, 貼り付けPToolStripMenuItem, 貼り付けPToolStripMenuItem1}
            m.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' 入力で元に戻すを使えるようにし、名前と市町村の欄は長さでスクロールバーと高さを変え、
    ''' メール・ホームページ・備考のボタンは欄の内容に合わせる。
    ''' </summary>
    Private Sub 欄_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 名前TextBox.TextChanged, 配偶者TextBox.TextChanged, 子供1TextBox.TextChanged, 子供2TextBox.TextChanged, 子供3TextBox.TextChanged, 郵便番号1TextBox.TextChanged, 郵便番号2TextBox.TextChanged, 都道府県ComboBox.TextChanged, 都道府県ComboBox.SelectedIndexChanged, 市町村TextBox.TextChanged, 電話番号TextBox.TextChanged, 携帯番号TextBox.TextChanged, FAXTextBox.TextChanged, 備考TextBox.TextChanged, 携帯メールTextBox.TextChanged, PCメールTextBox.TextChanged, URLTextBox.TextChanged
        ' 表示中 is True while ShowDB or 欄を空に fill the fields, so only user input enables undo.
        If Not 表示中 Then
            Me.元に戻すUToolStripButton.Enabled = True
            Me.元に戻すToolStripMenuItem.Enabled = True
            Me.元に戻すToolStripMenuItem1.Enabled = True
        End If
        If sender Is Me.名前TextBox OrElse sender Is Me.市町村TextBox Then
            'テキストが欄より長いときは横スクロールバーを付けて高くする（設定2 と同じ規則）
            Dim tb As TextBox = CType(sender, TextBox)
            Using g As Graphics = tb.CreateGraphics()
                ' Text wider than the visible area gets a horizontal scroll bar, and the height
                ' grows to make room for it. With Font.Height 12, the box is 35 high with the bar
                ' and 17 without.
                If g.MeasureString(tb.Text, tb.Font).Width > tb.ClientSize.Width Then
                    tb.ScrollBars = ScrollBars.Horizontal
                    tb.Height = tb.Font.Height + 23
                Else
                    tb.ScrollBars = ScrollBars.None
                    tb.Height = tb.Font.Height + 5
                End If
            End Using
            '下の行を 設定2 と同じく動かす
            Me.配偶者TextBox.Top = Me.名前TextBox.Bottom + 3
            For Each c As Control In New Control() {子供1TextBox, 子供2TextBox, 子供3TextBox, Label21, Label27}
                c.Top = Me.配偶者TextBox.Top
            Next
            Me.Label11.Top = Me.市町村TextBox.Top
            Me.地図Button.Location = New Point(Me.市町村TextBox.Right + 6, Me.市町村TextBox.Top)
        End If
        ' Every field change runs this method, so the mail, web and 備考 buttons always match
        ' whether their field has text.
        Me.Button3.Enabled = Me.PCメールTextBox.Text <> ""
        Me.Button4.Enabled = Me.URLTextBox.Text <> ""
        Me.Button5.Enabled = Me.備考TextBox.Text <> ""
        Me.Button27.Visible = Me.携帯メールTextBox.Text <> ""
    End Sub

    '都道府県（ComboBox）では選んだ文字を切り取り・コピーし、そこへ貼り付ける
    Private Sub 切り取り_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 切り取りTToolStripButton.Click, 切り取りTToolStripMenuItem.Click, 切り取りToolStripMenuItem.Click
        ' A ComboBox has no Cut, so it is done by copying the selected text and then clearing the
        ' selection.
        If TypeOf 選択欄 Is TextBoxBase Then
            CType(選択欄, TextBoxBase).Cut()
        ElseIf TypeOf 選択欄 Is ComboBox Then
            コピー_Click(sender, e)
            CType(選択欄, ComboBox).SelectedText = ""
        End If
    End Sub
    Private Sub コピー_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles コピーCToolStripButton.Click, コピーCToolStripMenuItem.Click, コピーCToolStripMenuItem1.Click
        If TypeOf 選択欄 Is TextBoxBase Then
            CType(選択欄, TextBoxBase).Copy()
        ElseIf TypeOf 選択欄 Is ComboBox AndAlso CType(選択欄, ComboBox).SelectedText <> "" Then
            Clipboard.SetText(CType(選択欄, ComboBox).SelectedText)
        End If
    End Sub
    Private Sub 貼り付け_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 貼り付けPToolStripButton.Click, 貼り付けPToolStripMenuItem.Click, 貼り付けPToolStripMenuItem1.Click
        If TypeOf 選択欄 Is TextBoxBase Then
            CType(選択欄, TextBoxBase).Paste()
        ElseIf TypeOf 選択欄 Is ComboBox Then
            ' The clipboard text replaces the ComboBox's selected text, or is inserted at the
            ' caret when nothing is selected.
            CType(選択欄, ComboBox).SelectedText = Clipboard.GetText()
        End If
    End Sub
    Private Sub 元に戻す_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 元に戻すUToolStripButton.Click, 元に戻すToolStripMenuItem.Click, 元に戻すToolStripMenuItem1.Click
        ' Only text boxes are undone. For a ComboBox this does nothing.
        If TypeOf 選択欄 Is TextBoxBase Then CType(選択欄, TextBoxBase).Undo()
    End Sub

    Private Sub 検索Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 検索Button.Click
        '現在の次の件から名前かカナに語を含む件を探す（最後まで行けば最初から）
        Dim 語 As String = InputBox("名前またはカナの一部を入力して下さい。", "検索")
        ' InputBox returns "" on Cancel, so Cancel and an empty entry both stop here.
        If 語 = "" Then Return
        Dim n As Integer = 住所Table.Rows.Count
        ' k runs from 1 to n, visiting every row once, starting after the current row and wrapping
        ' with Mod. With n = 5 and 現在位置 3, the order is 4, 0, 1, 2 and then 3 itself. Contains is
        ' case-sensitive.
        For k As Integer = 1 To n
            Dim r As DataRow = 住所Table.Rows((現在位置 + k) Mod n)
            If r("名前").ToString.Contains(語) OrElse r("カナ").ToString.Contains(語) Then
                移動((現在位置 + k) Mod n)
                Return
            End If
        Next
        MessageBox.Show("「" & 語 & "」は見つかりません。", "検索", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    'ブラウザやメールを開く
    Private Sub 開くURL(ByVal url As String)
        Try
            ' The URL or mailto: address is passed to Process.Start so the system's handler opens
            ' it. Any failure is shown together with the address.
            Process.Start(url)
        Catch ex As Exception
            MessageBox.Show(url & vbCrLf & ex.Message, "エラー", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    ''' <summary>
    ''' Prefecture and city are joined and escaped, so spaces and Japanese text are safe as the
    ''' query value.
    ''' </summary>
    Private Sub 地図Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 地図Button.Click, ToolStripButton4.Click
        開くURL("https://www.google.co.jp/maps?q=" & Uri.EscapeDataString(Me.都道府県ComboBox.Text & Me.市町村TextBox.Text))
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        開くURL("mailto:" & Me.PCメールTextBox.Text)
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        開くURL(Me.URLTextBox.Text)
    End Sub
    Private Sub Button27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button27.Click
        '携帯メールへメールを送る
        開くURL("mailto:" & Me.携帯メールTextBox.Text)
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        '備考の表示・非表示
        Me.備考TextBox.Visible = Not Me.備考TextBox.Visible
        ' The label follows the text box, so both appear or disappear together.
        Me.Label8.Visible = Me.備考TextBox.Visible
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.ComboBox8.Visible = Not Me.ComboBox8.Visible
    End Sub

    Private Sub 全画面表示UToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 全画面表示UToolStripMenuItem.Click
        ' The border is removed and the window maximized, and 通常表示 is enabled as the way back.
        Me.FormBorderStyle = FormBorderStyle.None
        Me.WindowState = FormWindowState.Maximized
        Me.通常表示NToolStripMenuItem.Enabled = True
    End Sub
    Private Sub 通常表示NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 通常表示NToolStripMenuItem.Click
        Me.FormBorderStyle = FormBorderStyle.Sizable
        Me.WindowState = FormWindowState.Normal
        Me.通常表示NToolStripMenuItem.Enabled = False
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        With My.Application.Info
            ' Title and version come from the assembly information.
            MessageBox.Show(.Title & "  Version " & .Version.ToString, "バージョン情報", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End With
    End Sub

    ''' <summary>
    ''' The dialog is modal, so the form waits until 設定2 closes.
    ''' </summary>
    Private Sub 設定_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles フォントカラーCToolStripMenuItem.Click, 表示設定WToolStripMenuItem.Click
        '設定2 が設定を当てはめて保存する
        設定2.ShowDialog()
    End Sub
#End Region

End Class
