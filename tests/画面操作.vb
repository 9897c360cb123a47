Imports System.IO

''' <summary>
''' テストの共通処理: プログラムと同じ既定インスタンス My.Forms.Form1 を新しく開き直し、
''' 操作中に開いたモーダル画面（メッセージ、ダイアログ）に応答する。
''' </summary>
Public Module 画面操作

    ''' <summary>既定インスタンスの Form1 を作り直して表示する（Load が空の状態にする）。</summary>
    Public Function 新しいForm1() As 住所録.Form1
        ' Deleting these three files from the startup folder lets the new form load with no saved
        ' data; File.Delete does not throw when a file is absent.
        For Each n As String In {"Set2.txt", "Class1.txt", "オーナー情報.txt"}
            File.Delete(Path.Combine(Application.StartupPath, n))
        Next
        住所録.My.Forms.Form1 = Nothing
        ' Assigning Nothing and then reading the default instance makes My.Forms build a new
        ' Form1, so no state carries over from an earlier test.
        Dim f As 住所録.Form1 = 住所録.My.Forms.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' 本体を実行し、その間に開いたモーダル画面を 応答 に渡す。応答は画面を閉じること。
    ''' 開いた画面の表題を順に返す。
    ''' </summary>
    Public Function 応答しながら(ByVal 本体 As Action, ByVal 応答 As Action(Of Form)) As List(Of String)
        Dim 表題 As New List(Of String)
        ' Tick runs on the UI thread while the modal loop inside 本体 pumps messages, so each open
        ' dialog is found within about 200 ms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso f.Visible Then
                                       ' The timer is stopped while 応答 runs so that no second Tick
                                       ' reaches the same dialog, and restarted afterwards to
                                       ' catch the next one.
                                       t.Stop()
                                       表題.Add(f.Text)
                                       応答(f)
                                       t.Start()
                                       ' One dialog is handled per tick, and the loop stops before
                                       ' OpenForms is enumerated again after 応答 has closed a form.
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            本体()
        Finally
            ' Stopping and disposing in Finally keeps the timer from firing into later tests even
            ' when 本体 throws.
            t.Stop()
            t.Dispose()
        End Try
        Return 表題
    End Function

    ''' <summary>開いた画面を、表示文字列が 文字 のボタンで閉じる（メッセージの「はい」「OK」など）。</summary>
    Public Sub ボタンで閉じる(ByVal f As Form, ByVal 文字 As String)
        For Each b As Button In ボタン一覧(f)
            ' The ampersand mnemonic marker is removed before a prefix match, so "&OK" matches
            ' "OK".
            If b.Text.Replace("&", "").StartsWith(文字) Then b.PerformClick() : Return
        Next
        ' When no button matches, the form is closed directly so that the modal loop still ends.
        f.Close()
    End Sub

    ''' <summary>
    ''' Searches the whole control tree, so buttons inside panels or group boxes are also found.
    ''' </summary>
    Private Iterator Function ボタン一覧(ByVal c As Control) As IEnumerable(Of Button)
        For Each x As Control In c.Controls
            If TypeOf x Is Button Then Yield DirectCast(x, Button)
            For Each y As Button In ボタン一覧(x)
                Yield y
            Next
        Next
    End Function
    ''' <summary>
    ''' テスト用の住所録ファイルを一時フォルダに書き、そのパスを返す。名前ごとに 1 件（住所は東京都千代田区）。
    ''' </summary>
    Public Function 住所録ファイル(ByVal ParamArray 名前() As String) As String
        Dim ds As New DataSet("住所録")
        Dim t As DataTable = ds.Tables.Add("住所")
        For Each n As String In 住所録.Form1.項目名
            t.Columns.Add(n)
        Next
        For i As Integer = 0 To 名前.Length - 1
            Dim r As DataRow = t.NewRow()
            r("名前") = 名前(i) : r("カナ") = 名前(i) & "カナ" : r("分類") = "友人"
            ' For i = 0 the postal code is "100"/"0001" and the phone number is "03-0000-0000",
            ' which keeps the rows distinct.
            r("郵便番号1") = "100" : r("郵便番号2") = "000" & (i + 1) : r("都道府県") = "東京都"
            r("市町村") = "千代田区千代田" & (i + 1) & "-1" : r("電話番号") = "03-0000-000" & i
            t.Rows.Add(r)
        Next
        Dim p As String = Path.Combine(Path.GetTempPath(), "住所録テスト" & Guid.NewGuid.ToString("N") & ".xml")
        ' WriteSchema stores the column definitions with the rows, so the file carries its own
        ' layout.
        ds.WriteXml(p, XmlWriteMode.WriteSchema)
        Return p
    End Function

    ''' <summary>PictureBox の絵（PNG を Base64 にした文字列。絵が同じか比べる）。</summary>
    Public Function 絵(ByVal p As PictureBox) As String
        Using b As New Bitmap(p.Width, p.Height), m As New MemoryStream
            p.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
            b.Save(m, Imaging.ImageFormat.Png)
            Return Convert.ToBase64String(m.ToArray())
        End Using
    End Function

    ''' <summary>開いたモーダル画面（メッセージなど）を 結果 で閉じる。</summary>
    Public Sub 答える(ByVal f As Form, ByVal 結果 As DialogResult)
        ' Setting DialogResult on a modal form closes it, and ShowDialog returns that value.
        f.DialogResult = 結果
    End Sub
End Module
