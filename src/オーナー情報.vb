Imports System.IO
Public Class オーナー情報

    ''' <summary>
    ''' オーナー情報.txt（起動フォルダー）。TabControl1 の Case 1 が同じ名前と文字コードで読む。
    ''' 行の順: 名前, 会社名, 部署, 役職, メモ。
    ''' </summary>
    Public Shared Function ファイル名() As String
        Return Application.StartupPath & "\オーナー情報.txt"
    End Function

    ''' <summary>5 行を読む。ファイルが無いときや足りない行は空文字。</summary>
    Public Shared Function 読込() As String()
        ' Every slot starts as an empty string, so callers can index 0 to 4 without a Nothing
        ' check even when the file is missing or short.
        Dim s(4) As String
        For i As Integer = 0 To 4
            s(i) = ""
        Next
        If File.Exists(ファイル名()) Then
            Dim l() As String = File.ReadAllLines(ファイル名(), System.Text.Encoding.Default)
            ' Math.Min caps the copy at five lines, so extra lines are ignored; an empty file
            ' gives l.Length - 1 = -1 and the loop body never runs.
            For i As Integer = 0 To Math.Min(4, l.Length - 1)
                s(i) = l(i)
            Next
        End If
        Return s
    End Function

    '登録: 5 行を書いて閉じる
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The array order must match the slot order 読込 reads back, and the encoding must match it
        ' too.
        File.WriteAllLines(ファイル名(), New String() {名前TextBox.Text, 会社TextBox.Text, 部署TextBox.Text, 役職TextBox.Text, メモTextBox.Text}, System.Text.Encoding.Default)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
