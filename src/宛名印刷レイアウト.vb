Imports System.IO
''' <summary>
''' Keeps the address-print tab's layout in a text file beside the executable, one value per line.
''' Read, Write and SetDefault all walk the same 数値() list, so each value keeps its line position.
''' </summary>
Public Class 宛名印刷レイアウト
    ''' <summary>
    ''' 宛名印刷タブのレイアウト値を 1 行に 1 つずつ読む。行の順は Write と同じ:
    ''' 用紙 (ComboBox6)、改行文字 TextBox1, 2, 3, 4, 8, 9、差出人行 (Label104)、数値() の順の NumericUpDown。
    ''' 用紙を先に読み、位置の上限をその用紙の大きさにしてから (V_point) 値を入れる。
    ''' </summary>
    Public Shared Sub Read()

        Using sr As New StreamReader(Application.StartupPath & "\" & FileName)

            With Form1
                .ComboBox6.Text = sr.ReadLine()
                ' Setting a NumericUpDown value outside its Minimum and Maximum throws, so V_point
                ' must apply the limits for the paper just read before any value line is loaded.
                .V_point()
                .TextBox1.Text = sr.ReadLine()
                .TextBox2.Text = sr.ReadLine()
                .TextBox3.Text = sr.ReadLine()
                .TextBox4.Text = sr.ReadLine()
                .TextBox8.Text = sr.ReadLine()
                .TextBox9.Text = sr.ReadLine()
                .Label104.Text = sr.ReadLine()
                For Each n As NumericUpDown In 数値()
                    ' CDec parses with the current culture, as Write's CStr formats with it, so
                    ' the round trip holds on the same machine settings.
                    n.Value = CDec(sr.ReadLine())
                Next
                ' 文字が前と同じだと TextChanged が起きないので、改行の入力欄はここで合わせる
                .分割入力設定()
            End With

        End Using

    End Sub
    ''' <summary>
    ''' 毎回ファイル全体を書き直す。
    ''' </summary>
    Public Shared Sub Write()
        'StreamWriter オブジェクトを宣言
        Dim sw As New StreamWriter(Application.StartupPath & "\" & FileName)

        With Form1
            sw.WriteLine(.ComboBox6.Text)
            sw.WriteLine(.TextBox1.Text)
            sw.WriteLine(.TextBox2.Text)
            sw.WriteLine(.TextBox3.Text)
            sw.WriteLine(.TextBox4.Text)
            sw.WriteLine(.TextBox8.Text)
            sw.WriteLine(.TextBox9.Text)
            sw.WriteLine(.Label104.Text)
        End With
        For Each n As NumericUpDown In 数値()
            ' The 43 values follow the eight text lines in 数値() order; one value per line.
            sw.WriteLine(CStr(n.Value))
        Next

        ' The buffered lines are flushed to the file only when it is closed here.
        sw.Close()

    End Sub

    'ファイル名を定数として定義
    Public Const FileName As String = "Class1.txt"

    'ファイルの存在確認
    Public Shared Function Exists() As Boolean
        ' Builds the same path that Read and Write use.
        Return File.Exists(Application.StartupPath & "\" & FileName)
    End Function

    ''' <summary>
    ''' はがきの既定のレイアウト（mm）。値は 数値() と同じ順。
    ''' </summary>
    Public Shared Sub SetDefault()
        With Form1
            .ComboBox6.Text = "はがき"
            ' V_point runs right after the paper is set to はがき, so the limits fit that paper
            ' before the defaults below are assigned.
            .V_point()
            .TextBox1.Text = ""
            .TextBox2.Text = ""
            .TextBox3.Text = ""
            .TextBox4.Text = ""
            .TextBox8.Text = ""
            .TextBox9.Text = ""
            .Label104.Text = ""
        End With
        ' 宛名（縦書き: X は列の右端）、差出人（横書き）、改行 2 の字下げは 30 が 0 字、裏面
        Dim v() As Decimal = {44, 12, 88, 25, 55, 30, 0, 30, 45, 52, 55, 95, _
                              6, 134, 6, 112, 0, 0, 0, 0, 6, 124, 0, 30, _
                              0, 20, 100, _
                              10, 15, 10, 60, 10, 100, 6, 128, 6, 134, 6, 140, 0, 0, 6, 144}
        Dim n() As NumericUpDown = 数値()
        ' v and 数値() both have 43 entries, paired by index; for example v(24) = 0 goes to
        ' NumericUpDown42, the first entry after NumericUpDown24.
        For i As Integer = 0 To n.Length - 1
            n(i).Value = v(i)
        Next
    End Sub

    ''' <summary>
    ''' ファイルに残す NumericUpDown（表面 1～24, 42～44、裏面 25～36, 38～41。37 は印刷枚数で毎回 1 に戻る）。
    ''' </summary>
    Private Shared Function 数値() As NumericUpDown()
        With Form1
            ' This order is the file's line order after the text lines. Inserting a control here
            ' shifts every later line, so files already saved would load into the wrong controls.
            Return New NumericUpDown() {.NumericUpDown1, .NumericUpDown2, .NumericUpDown3, .NumericUpDown4, .NumericUpDown5, .NumericUpDown6, _
                .NumericUpDown7, .NumericUpDown8, .NumericUpDown9, .NumericUpDown10, .NumericUpDown11, .NumericUpDown12, _
                .NumericUpDown13, .NumericUpDown14, .NumericUpDown15, .NumericUpDown16, .NumericUpDown17, .NumericUpDown18, _
                .NumericUpDown19, .NumericUpDown20, .NumericUpDown21, .NumericUpDown22, .NumericUpDown23, .NumericUpDown24, _
                .NumericUpDown42, .NumericUpDown43, .NumericUpDown44, _
                .NumericUpDown25, .NumericUpDown26, .NumericUpDown27, .NumericUpDown28, .NumericUpDown29, .NumericUpDown30, _
                .NumericUpDown31, .NumericUpDown32, .NumericUpDown33, .NumericUpDown34, .NumericUpDown35, .NumericUpDown36, _
                .NumericUpDown38, .NumericUpDown39, .NumericUpDown40, .NumericUpDown41}
        End With
    End Function
End Class
