' Previews and prints a simple address label for the entry currently shown on Form1. Load fills
' the paper-size list and hooks Form1's list, navigation, text and numeric controls so that their
' changes repaint PictureBox1. PictureBox1_Paint and PrintDocument1_PrintPage each re-read Form1's
' fields into this class's fields, build the same three rows (postal code, prefecture plus city,
' name plus honorific) and draw them at the same coordinates, so a layout change must be made in
' both. The print button sets paper, orientation and margins, shows a print dialog and then passes
' PrintDocument1 to Form1's preview; fnt1, changed through the font menu, is shared by preview and
' print.
Option Explicit On

Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Windows.Forms


Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Public Class 簡易宛名印刷

    ''' <summary>
    ''' Used as is by the preview and rescaled by the print page; only the font menu replaces it.
    ''' </summary>
    Dim fnt1 As New Font("MeiryoKe_UIGothic", 12, FontStyle.Regular)
    Dim namae As String
    Dim ybin1 As String
    Dim ybin2 As String
    Dim tdf As String
    Dim scho As String
    Dim scho2 As String
    Dim tel As String
    Dim mob As String
    Dim fax As String
    Dim mobmail As String
    Dim mail As String
    Dim url As String
    ''' <summary>
    ''' Name and city text after the line-break replacements; Rpstr3 is built from Rpstr2, so both
    ''' city breaks end up in one string.
    ''' </summary>
    Dim Rpstr1 As String
    Dim Rpstr2 As String
    Dim Rpstr3 As String
    Dim AddrTo(2) As String


    Private Sub 簡易宛名印刷_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '印刷機の設定
        With Me.ComboBox1
            'プリンタの用紙サイズをコンボボックスに表示する
            .Items.Clear()
            .DisplayMember = "PaperName"
            ' Each PaperSize object is added as the item itself; DisplayMember makes the list show
            ' its PaperName, and Button2_Click casts the selected item back to PaperSize.
            For Each ppsize As PaperSize In PrintDocument1.PrinterSettings.PaperSizes
                .Items.Add(ppsize)
            Next

            '最初に項目を選択しておく
            .Text = "選択して下さい"

            ' The prompt text matches no item, so the index stays below zero and printing stays
            ' disabled until a paper size is picked, by the same test as
            ' ComboBox1_SelectedIndexChanged.
            If .SelectedIndex < 0 Then
                Me.Button2.Enabled = False
            Else
                Me.Button2.Enabled = True
            End If

        End With

        With Form1

            ' Paint re-reads Form1, keeping the preview in step with the main window's list,
            ' navigation and split settings. The list and navigation handlers only invalidate, so
            ' the paint comes after Form1's own handlers have moved to the entry, whatever their
            ' order (TabControl1 Case 1 adds Form1's handlers again after these).
            AddHandler .ListBox1.Click, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub

            AddHandler .ListBox1.KeyUp, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub


            AddHandler .ListBox2.Click, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub

            AddHandler .ListBox2.KeyUp, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub

            AddHandler .ListBox3.Click, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub

            AddHandler .ListBox3.KeyUp, Sub()

                                            PictureBox1.Invalidate()

                                        End Sub

            'レイアウト
            AddHandler .進むToolStripButton.Click, Sub()

                                                       PictureBox1.Invalidate()

                                                   End Sub
            AddHandler .戻るToolStripButton.Click, Sub()

                                                       PictureBox1.Invalidate()

                                                   End Sub
            AddHandler .連続進ToolStripButton.Click, Sub()

                                                         PictureBox1.Invalidate()

                                                     End Sub
            AddHandler .連続戻ToolStripButton.Click, Sub()

                                                         PictureBox1.Invalidate()

                                                     End Sub
            AddHandler .最初ToolStripButton.Click, Sub()

                                                       PictureBox1.Invalidate()

                                                   End Sub
            AddHandler .最後ToolStripButton.Click, Sub()

                                                       PictureBox1.Invalidate()

                                                   End Sub
            AddHandler .開くOToolStripButton.Click, Sub()

                                                        PictureBox1.Invalidate()

                                                    End Sub

            'テキストボックス
            AddHandler .TextBox1.TextChanged, Sub()

                                                  ' Refresh repaints at once rather than queueing a
                                                  ' paint, so the preview follows each keystroke in
                                                  ' the marker boxes and each step of the indent
                                                  ' values.
                                                  PictureBox1.Refresh()

                                              End Sub

            AddHandler .TextBox2.TextChanged, Sub()

                                                  PictureBox1.Refresh()

                                              End Sub

            AddHandler .TextBox8.TextChanged, Sub()

                                                  PictureBox1.Refresh()

                                              End Sub

            AddHandler .NumericUpDown7.ValueChanged, Sub()

                                                         PictureBox1.Refresh()

                                                     End Sub

            AddHandler .NumericUpDown8.ValueChanged, Sub()

                                                         PictureBox1.Refresh()

                                                     End Sub

            AddHandler .NumericUpDown42.ValueChanged, Sub()

                                                          PictureBox1.Refresh()

                                                      End Sub

        End With

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub


    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint

        ' Fields are read fresh on every paint, so the preview reflects whatever entry Form1 shows
        ' at that moment; nothing carries over between paints.
        With Form1
            namae = .名前TextBoxText
            ybin1 = .郵便番号1TextBoxText
            ybin2 = .郵便番号2TextBoxText
            tdf = .都道府県ComboBoxText
            scho = .市町村TextBoxText
            ' Only half-width spaces are removed; full-width spaces stay in the city text.
            scho2 = scho.Replace(" ", "")
            tel = .電話番号TextBoxText
            mob = .携帯番号TextBoxText
            fax = .faxTextBoxText
            mobmail = .携帯メールTextBoxText
            mail = .PCメールTextBoxText
            url = .URLTextBoxText

            '文字列の代替
            Rpstr1 = Microsoft.VisualBasic.Replace(namae, .TextBox8.Text, .TextBox8.Text & ControlChars.NewLine & Space(.NumericUpDown42.Value * -1))
            ' Each replacement puts a line break after its marker text and indents the next line
            ' by the negated NumericUpDown value; as with Rpstr1 above, a name 山田太郎 with marker 山田
            ' and NumericUpDown42 at -2 becomes 山田, a break, two spaces and 太郎.
            Rpstr2 = Microsoft.VisualBasic.Replace(scho2, .TextBox1.Text, .TextBox1.Text & ControlChars.NewLine & Space(.NumericUpDown7.Value * -1))
            ' This break adds 30 to the negated value, so NumericUpDown8 at 0 indents 30 spaces
            ' and at 10 indents 20, pulling the continued line back toward the left.
            Rpstr3 = Microsoft.VisualBasic.Replace(Rpstr2, .TextBox2.Text, .TextBox2.Text & ControlChars.NewLine & Space(.NumericUpDown8.Value * -1 + 30))


            Dim g As Graphics = e.Graphics


            ' Rows start at y = 10, 50 and 90 in PictureBox1 pixels, measured from its top-left
            ' corner.
            g.DrawString("〒" & ybin1 & "-" & ybin2, fnt1, Brushes.Black, 10, 10)
            ' The prefecture is put in front of the city string, so the breaks inside the city
            ' only shape the lines after the first.
            g.DrawString(tdf & Rpstr3, fnt1, Brushes.Black, 10, 50)

            ' Index 0 adds 様 and index 1 adds 御中; any other selection, including none, leaves the
            ' name row undrawn.
            If .ComboBox7.SelectedIndex = 0 Then
                g.DrawString(Rpstr1 & "　" & " 様", fnt1, Brushes.Black, 10, 90)
            End If
            If .ComboBox7.SelectedIndex = 1 Then
                g.DrawString(Rpstr1 & "　" & " 御中", fnt1, Brushes.Black, 10, 90)
            End If

        End With
    End Sub


    ''' <summary>
    ''' Draws a single page, since HasMorePages is never set and stays False.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        With Form1
            namae = .名前TextBoxText
            ybin1 = .郵便番号1TextBoxText
            ybin2 = .郵便番号2TextBoxText
            tdf = .都道府県ComboBoxText
            scho = .市町村TextBoxText
            scho2 = scho.Replace(" ", "")
            tel = .電話番号TextBoxText
            mob = .携帯番号TextBoxText
            fax = .faxTextBoxText
            mobmail = .携帯メールTextBoxText
            mail = .PCメールTextBoxText
            url = .URLTextBoxText

            '文字列の代替
            Rpstr1 = Microsoft.VisualBasic.Replace(namae, .TextBox8.Text, .TextBox8.Text & ControlChars.NewLine & Space(.NumericUpDown42.Value * -1))
            Rpstr2 = Microsoft.VisualBasic.Replace(scho2, .TextBox1.Text, .TextBox1.Text & ControlChars.NewLine & Space(.NumericUpDown7.Value * -1))
            Rpstr3 = Microsoft.VisualBasic.Replace(Rpstr2, .TextBox2.Text, .TextBox2.Text & ControlChars.NewLine & Space(.NumericUpDown8.Value * -1 + 30))


            Dim g As Graphics = e.Graphics
            ' Mono's print Graphics ignores OriginAtMargins, places text at Point positions whatever
            ' PageUnit is and draws Point fonts 4/3 larger. The page is therefore set in Points,
            ' moved to the margin corner and scaled to hundredths of an inch, with the font given
            ' in those units at fnt1's size.
            g.PageUnit = GraphicsUnit.Point
            ' MarginBounds is in hundredths of an inch and one hundredth is 0.72 point, so a
            ' 31-unit left margin moves the origin 22.32 points to the right.
            g.TranslateTransform(e.MarginBounds.Left * 0.72F, e.MarginBounds.Top * 0.72F)
            g.ScaleTransform(0.72F, 0.72F)
            ' Dividing by the 0.72 scale cancels it: a 12-point fnt1 becomes about 16.67 world
            ' units, which the transform draws back at 12 points.
            Dim 印刷字 As New Font(fnt1.FontFamily, fnt1.SizeInPoints / 0.72F, fnt1.Style, GraphicsUnit.World)


            ' These positions count from the margin corner in hundredths of an inch, not from the
            ' paper edge.
            g.DrawString("〒" & ybin1 & "-" & ybin2, 印刷字, Brushes.Black, 10, 10)
            g.DrawString(tdf & Rpstr3, 印刷字, Brushes.Black, 10, 50)

            ' Same honorific choice and positions as the preview, so the printout matches what
            ' PictureBox1 shows.
            If .ComboBox7.SelectedIndex = 0 Then
                g.DrawString(Rpstr1 & "　" & " 様", 印刷字, Brushes.Black, 10, 90)
            End If
            If .ComboBox7.SelectedIndex = 1 Then
                g.DrawString(Rpstr1 & "　" & " 御中", 印刷字, Brushes.Black, 10, 90)
            End If


        End With

    End Sub

    '印刷ボタン
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click


        '印刷前設定
        With PrintDocument1
            '用紙サイズを選択されたもに変更
            .DefaultPageSettings.PaperSize = CType(Me.ComboBox1.SelectedItem, PaperSize)
            '余白

            Dim Y As Integer = Int(8 / 0.254)

            ' Y is 8 mm in hundredths of an inch: 8 / 0.254 is about 31.5, truncated to 31.
            With .DefaultPageSettings

                .Landscape = True ''横向きに
                ' Margins takes left, right, top and bottom in that order, so the top gets twice
                ' the others: 31, 31, 62 and 31 hundredths of an inch.
                .Margins = New Margins(Y, Y, Y * 2, Y)

            End With

        End With

        'Printdialog
        Dim PrintDialog1 As New PrintDialog()
        Dim dlgResult As DialogResult

        'Documentプロパティに対象のPrintDocumentオブジェクトを指定する 
        'PrintDialog1に指定したPrintDocumentオブジェクトが対象となる 
        PrintDialog1.Document = PrintDocument1

        'Mono の PrintDialog は OK で印刷方法を替え、プレビューがそれで印刷してしまうので、元の印刷方法を覚えておく
        Dim 印刷方法 As PrintController = PrintDocument1.PrintController
        'Dialogを表示する 
        dlgResult = PrintDialog1.ShowDialog()
        'ダイアログボックスでOKボタンがクリックされたときプレビューを表示する 
        If dlgResult = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrintController = 印刷方法

            'PrintDialogで選択されたプリンタ設定を取得する(Document.PrinterSettingsより) 
            PrintDialog1.Document = PrintDocument1


            'プレビュー
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.Size = New System.Drawing.Size(500, 400)
            Form1.プレビュー(PrintPreviewDialog1)
        End If

    End Sub

    ''' <summary>
    ''' Keeps Button2 enabled only while a paper size is selected, since Button2_Click casts the
    ''' selected item to PaperSize.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged

        With Me.ComboBox1

            If .SelectedIndex < 0 Then
                Me.Button2.Enabled = False
            Else
                Me.Button2.Enabled = True
            End If

        End With

    End Sub

    Private Sub フォントFToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles フォントFToolStripMenuItem.Click
        With FontDialog1
            ' The dialog starts at fnt1. Mono's FontDialog changes Font while the user picks, so
            ' fnt1 takes it only after OK and Cancel leaves it unchanged.
            .Font = fnt1
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then fnt1 = .Font
            ' Repaints after either outcome; on Cancel the preview keeps the old font.
            PictureBox1.Refresh()
        End With
    End Sub
End Class
