' Saves and restores the checked state of seven Form1 check boxes in Set2.txt beside the
' executable, one True or False line per box. Read and Write walk the boxes in the same fixed
' order, so a line's position is its only key. Exists tests the same path, and SetDefault sets the
' boxes without touching the file.
Imports System.IO
Public Class Set2
    Public Shared Sub Read()

        Using sr As New StreamReader(Application.StartupPath & "\" & FileName2)

            ' The line order must match Write exactly: the first line goes to CheckBox6 and the
            ' seventh to CheckBox16.
            Form1.CheckBox6.Checked = CBool(sr.ReadLine())
            Form1.CheckBox12.Checked = CBool(sr.ReadLine())
            Form1.CheckBox1.Checked = CBool(sr.ReadLine())
            Form1.CheckBox11.Checked = CBool(sr.ReadLine())
            Form1.CheckBox13.Checked = CBool(sr.ReadLine())
            Form1.CheckBox14.Checked = CBool(sr.ReadLine())
            Form1.CheckBox16.Checked = CBool(sr.ReadLine())

        End Using

    End Sub
    Public Shared Sub Write()
        'StreamWriter オブジェクトを宣言
        Dim sw As New StreamWriter(Application.StartupPath & "\" & FileName2)

        ' CStr on a Boolean gives the text True or False, which CBool in Read turns back into the
        ' same value.
        sw.WriteLine(CStr(Form1.CheckBox6.Checked))
        sw.WriteLine(CStr(Form1.CheckBox12.Checked))
        sw.WriteLine(CStr(Form1.CheckBox1.Checked))
        sw.WriteLine(CStr(Form1.CheckBox11.Checked))
        sw.WriteLine(CStr(Form1.CheckBox13.Checked))
        sw.WriteLine(CStr(Form1.CheckBox14.Checked))
        sw.WriteLine(CStr(Form1.CheckBox16.Checked))

        sw.Close()


    End Sub

    'ファイル名を定数として定義
    Public Const FileName2 As String = "Set2.txt"

    'ファイルの存在確認
    Public Shared Function Exists() As Boolean
        Return File.Exists(Application.StartupPath & "\" & FileName2)
    End Function
    Public Shared Sub SetDefault()
        With Form1
            .CheckBox6.Checked = True
            .CheckBox12.Checked = True
            .CheckBox1.Checked = False
            .CheckBox11.Checked = False
            .CheckBox13.Checked = True
            .CheckBox14.Checked = False
            .CheckBox16.Checked = False
        End With
    End Sub
End Class
