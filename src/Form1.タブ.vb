' Keeps the form's controls and menus in step with the two tab controls, and sends editor changes
' to the previews. TabControl1 switches between the list page (0) and the layout page (1).
' TabControl2 switches, inside the layout page, between the front pages (0, 1) and the back page
' (2). SplitContainer1 is one control that is moved between TabControl1's pages, and
' SplitContainer2 takes its place for the back page. The Selecting handlers run before each switch
' and can cancel it, and the SelectedIndexChanged handlers then enable commands, set the font
' labels and rebuild the lists. Many controls share two handlers: one calls ReLoad and the other
' repaints PictureBox3 and Panel4.
Imports System.IO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the IME mode of TextBox7 in ToolStripStatusLabel3 when the box gains focus. The enum
    ''' name is written first and then shortened, so a mode not listed below (for example On or Off)
    ''' stays in the label as its full name.
    ''' </summary>
    Private Sub TextBox7_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.GotFocus
        ' The label doubles as scratch space. Each branch compares its text with an enum name, and
        ' Replace on a string equal to that name leaves only the short mark: "Hiragana" becomes
        ' "あ".
        Me.ToolStripStatusLabel3.Text = TextBox7.ImeMode.ToString
        With TextBox7
            If Me.ToolStripStatusLabel3.Text = "Hiragana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Hiragana", "あ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Katakana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Katakana", "カ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Disable" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Disable", "A") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "NoControl" Then
                ' NoControl becomes an empty label, so no mark is shown.
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("NoControl", "") 'テキストボックスのImeModeプロパティの値を取得する
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping as TextBox7_GotFocus, applied to TextBox8.
    ''' </summary>
    Private Sub TextBox8_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.GotFocus
        Me.ToolStripStatusLabel3.Text = TextBox8.ImeMode.ToString
        With TextBox8
            If Me.ToolStripStatusLabel3.Text = "Hiragana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Hiragana", "あ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Katakana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Katakana", "カ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Disable" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Disable", "A") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "NoControl" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("NoControl", "") 'テキストボックスのImeModeプロパティの値を取得する
            End If
        End With
    End Sub
    ''' <summary>
    ''' Same mapping as TextBox7_GotFocus, applied to TextBox9.
    ''' </summary>
    Private Sub TextBox9_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.GotFocus
        Me.ToolStripStatusLabel3.Text = TextBox9.ImeMode.ToString
        With TextBox9
            If Me.ToolStripStatusLabel3.Text = "Hiragana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Hiragana", "あ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Katakana" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Katakana", "カ") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "Disable" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("Disable", "A") 'テキストボックスのImeModeプロパティの値を取得する
            ElseIf Me.ToolStripStatusLabel3.Text = "NoControl" Then
                Me.ToolStripStatusLabel3.Text = .ImeMode.ToString.Replace("NoControl", "") 'テキストボックスのImeModeプロパティの値を取得する
            End If
        End With
    End Sub

    ''' <summary>
    ''' One handler for every editor that affects the front preview: clicks and keys on the number
    ''' boxes, and changes to the combo boxes, text boxes, check boxes and radio buttons.
    ''' RadioButton1/2 and CheckBox6/11/12 also appear in NumericUpDown25_Click, so a change to any
    ''' of them runs both handlers. CheckBox1 also has its own CheckedChanged handler.
    ''' </summary>
    Public Sub NumericUpDown1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.KeyDown, _
                                                                                   NumericUpDown1.Click, _
                                                                                   NumericUpDown2.KeyDown, _
                                                                                   NumericUpDown2.Click, _
                                                                                   NumericUpDown3.KeyDown, _
                                                                                   NumericUpDown3.Click, _
                                                                                   NumericUpDown4.KeyDown, _
                                                                                   NumericUpDown4.Click, _
                                                                                   NumericUpDown5.KeyDown, _
                                                                                   NumericUpDown5.Click, _
                                                                                   NumericUpDown6.KeyDown, _
                                                                                   NumericUpDown6.Click, _
                                                                                   NumericUpDown7.KeyDown, _
                                                                                   NumericUpDown7.Click, _
                                                                                   NumericUpDown8.KeyDown, _
                                                                                   NumericUpDown8.Click, _
                                                                                   NumericUpDown9.KeyDown, _
                                                                                   NumericUpDown9.Click, _
                                                                                   NumericUpDown10.KeyDown, _
                                                                                   NumericUpDown10.Click, _
                                                                                   NumericUpDown11.KeyDown, _
                                                                                   NumericUpDown11.Click, _
                                                                                   NumericUpDown12.KeyDown, _
                                                                                   NumericUpDown12.Click, _
                                                                                   NumericUpDown13.KeyDown, _
                                                                                   NumericUpDown13.Click, _
                                                                                   NumericUpDown14.KeyDown, _
                                                                                   NumericUpDown14.Click, _
                                                                                   NumericUpDown15.KeyDown, _
                                                                                   NumericUpDown15.Click, _
                                                                                   NumericUpDown16.KeyDown, _
                                                                                   NumericUpDown16.Click, _
                                                                                   NumericUpDown17.KeyDown, _
                                                                                   NumericUpDown17.Click, _
                                                                                   NumericUpDown18.KeyDown, _
                                                                                   NumericUpDown18.Click, _
                                                                                   NumericUpDown19.KeyDown, _
                                                                                   NumericUpDown19.Click, _
                                                                                   NumericUpDown20.KeyDown, _
                                                                                   NumericUpDown20.Click, _
                                                                                   NumericUpDown21.KeyDown, _
                                                                                   NumericUpDown21.Click, _
                                                                                   NumericUpDown22.KeyDown, _
                                                                                   NumericUpDown22.Click, _
                                                                                   NumericUpDown23.KeyDown, _
                                                                                   NumericUpDown23.Click, _
                                                                                   NumericUpDown24.KeyDown, _
                                                                                   NumericUpDown24.Click, _
                                                                                   NumericUpDown42.KeyDown, _
                                                                                   NumericUpDown42.Click, _
                                                                                   NumericUpDown43.KeyDown, _
                                                                                   NumericUpDown43.Click, _
                                                                                   NumericUpDown44.KeyDown, _
                                                                                   NumericUpDown44.Click, _
                                                                                   ComboBox1.SelectedIndexChanged, _
                                                                                   ComboBox2.SelectedIndexChanged, _
                                                                                   ComboBox3.SelectedIndexChanged, _
                                                                                   ComboBox7.SelectedIndexChanged, _
                                                                                   TextBox1.TextChanged, _
                                                                                   TextBox2.TextChanged, _
                                                                                   TextBox3.TextChanged, _
                                                                                   TextBox4.TextChanged, _
                                                                                   TextBox8.TextChanged, _
                                                                                   TextBox9.TextChanged, _
                                                                                   CheckBox1.CheckedChanged, _
                                                                                   CheckBox2.CheckedChanged, _
                                                                                   CheckBox3.CheckedChanged, _
                                                                                   CheckBox4.CheckedChanged, _
                                                                                   CheckBox5.CheckedChanged, _
                                                                                   CheckBox6.CheckedChanged, _
                                                                                   CheckBox7.CheckedChanged, _
                                                                                   CheckBox8.CheckedChanged, _
                                                                                   CheckBox9.CheckedChanged, _
                                                                                   CheckBox10.CheckedChanged, _
                                                                                   CheckBox11.CheckedChanged, _
                                                                                   CheckBox12.CheckedChanged, _
                                                                                   RadioButton1.CheckedChanged, _
                                                                                   RadioButton2.CheckedChanged, _
                                                                                   RadioButton11.CheckedChanged, _
                                                                                   RadioButton12.CheckedChanged
        ' sender and e are ignored. Every listed event leads to the same refresh, whatever control
        ' raised it.
        ReLoad() 'プレビュー更新
    End Sub

    ''' <summary>
    ''' Shared handler for the back-side number boxes and the options that also touch the back view.
    ''' It only repaints and does not call ReLoad.
    ''' </summary>
    Public Sub NumericUpDown25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown25.KeyDown, _
                                                                                NumericUpDown25.Click, _
                                                                                NumericUpDown26.KeyDown, _
                                                                                NumericUpDown26.Click, _
                                                                                NumericUpDown27.KeyDown, _
                                                                                NumericUpDown27.Click, _
                                                                                NumericUpDown28.KeyDown, _
                                                                                NumericUpDown28.Click, _
                                                                                NumericUpDown29.KeyDown, _
                                                                                NumericUpDown29.Click, _
                                                                                NumericUpDown30.KeyDown, _
                                                                                NumericUpDown30.Click, _
                                                                                NumericUpDown31.KeyDown, _
                                                                                NumericUpDown31.Click, _
                                                                                NumericUpDown32.KeyDown, _
                                                                                NumericUpDown32.Click, _
                                                                                NumericUpDown33.KeyDown, _
                                                                                NumericUpDown33.Click, _
                                                                                NumericUpDown34.KeyDown, _
                                                                                NumericUpDown34.Click, _
                                                                                NumericUpDown35.KeyDown, _
                                                                                NumericUpDown35.Click, _
                                                                                NumericUpDown36.KeyDown, _
                                                                                NumericUpDown36.Click, _
                                                                                NumericUpDown40.KeyDown, _
                                                                                NumericUpDown40.Click, _
                                                                                NumericUpDown41.KeyDown, _
                                                                                NumericUpDown41.Click, _
                                                                                RadioButton1.CheckedChanged, _
                                                                                RadioButton2.CheckedChanged, _
                                                                                CheckBox6.CheckedChanged, _
                                                                                CheckBox11.CheckedChanged, _
                                                                                CheckBox12.CheckedChanged, _
                                                                                CheckBox14.CheckedChanged, _
                                                                                CheckBox16.CheckedChanged

        ' Refresh invalidates the control and repaints it at once, so the new values show before
        ' the handler returns.
        PictureBox3.Refresh()  'プレビュー更新
        Panel4.Refresh()  'ツールボタンバー背景色更新
    End Sub

    ''' <summary>
    ''' Turns CheckBox1's text black when it is checked. Unchecking leaves the colour as it is.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' No Else branch, so any other colour set elsewhere stays until the box is checked.
        If CheckBox1.Checked = True Then
            CheckBox1.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' Runs after TabControl1 has switched pages. TabControl1_Selecting may already have cancelled
    ''' a switch to page 1. Only pages 0 and 1 are handled, so any other index changes nothing here.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        Select Case Me.TabControl1.SelectedIndex
            ' List page: hides the layout font labels, moves the shared SplitContainer1 back into
            ' page 0, and turns the list commands on and the layout print commands off.
            Case 0
                Me.Label101.Visible = False
                Me.Label102.Visible = False
                Me.Label103.Visible = False
                Me.Label105.Visible = False
                Me.Label106.Visible = False
                Me.Label107.Visible = False
                Me.Label128.Visible = False
                Me.Label131.Visible = False
                Me.Label159.Visible = False
                Me.Label160.Visible = False
                Me.Label161.Visible = False
                Me.Label162.Visible = False
                Me.Label163.Visible = False
                Me.Label164.Visible = False
                Me.Label165.Visible = False
                Me.Label166.Visible = False
                Me.Text = "住所録（リスト表示/詳細表示）"
                ' Drops the "インフォメーション : " prefix from the group caption.
                ' TabControl2_SelectedIndexChanged copies the caption whole.
                Me.TextBox10.Text = Me.GroupBox20.Text.Replace("インフォメーション : ", "")
                Me.NumericUpDown37.Value = 1
                Me.ToolStripButton2.Visible = True
                Me.ToolStripButton3.Visible = True
                Me.ToolStripSeparator32.Visible = True
                Me.SplitContainer1.Visible = True
                ' SplitContainer1 takes SplitContainer2's position, so the two containers fill the
                ' same spot whichever one is shown.
                Me.SplitContainer1.Location = New Point(Me.SplitContainer2.Location.X, Me.SplitContainer2.Location.Y)
                ' Adding a control to another Controls collection removes it from its old parent.
                ' This moves the single SplitContainer1 from page 1 back to page 0, rather than
                ' making a copy.
                Me.TabControl1.TabPages(0).Controls.Add(Me.SplitContainer1)
                Me.SplitContainer1.BringToFront()
                ' Restores the splitter position kept in sp1sd2 for this page.
                Me.SplitContainer1.SplitterDistance = sp1sd2
                Me.宛名通信面印刷BToolStripMenuItem.Enabled = False
                Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                Me.選択項目印刷SToolStripMenuItem.Enabled = True
                Me.全項目印刷ToolStripMenuItem.Enabled = True
                Me.開くOToolStripButton.Enabled = True
                Me.開くOToolStripMenuItem.Enabled = True
                Me.追加ToolStripButton.Enabled = True
                Me.追加ToolStripMenuItem.Enabled = True
                Me.追加AToolStripMenuItem1.Enabled = True
                Me.修正ToolStripButton.Enabled = True
                Me.修正ToolStripMenuItem.Enabled = True
                Me.削除DToolStripButton.Enabled = True
                Me.削除DToolStripMenuItem1.Enabled = True
                Me.上書き保存SToolStripButton.Enabled = True

            ' Layout page: loads settings and owner details, sets the menus and labels for front
            ' or back (following TabControl2), refills the combo lists and loads the print layout.
            ' Nothing is set up if the owner file is missing.
            Case 1

                ' Set2 is loaded from its store if one exists. Otherwise it takes defaults, so the
                ' code below always has settings to work with.
                If Set2.Exists Then
                    Set2.Read()
                Else
                    Set2.SetDefault()
                End If

                ' Everything in this branch depends on the owner file in the program folder.
                ' Without it, the user is asked to register instead.
                If System.IO.File.Exists((System.Windows.Forms.Application.StartupPath + "\オーナー情報.txt")) Then

                    Dim fname As String = Application.StartupPath + "\オーナー情報.txt"
                    ' Encoding.Default is the system's ANSI code page, so the file must be saved
                    ' in that encoding for the Japanese text to read correctly.
                    Dim r As New System.IO.StreamReader(fname, System.Text.Encoding.Default)

                    ' The owner file is read by position: five lines in a fixed order, and the
                    ' second to fifth become the ComboBox4 items below. ReadLine returns Nothing
                    ' past the end of the file, so a line a shorter file lacks is taken as empty,
                    ' as オーナー情報.読込 does.
                    Dim userName As String = r.ReadLine
                    Dim Mycompany As String = If(r.ReadLine, "")
                    Dim MyDept As String = If(r.ReadLine, "")
                    Dim MyPost As String = If(r.ReadLine, "")
                    Dim MyMemo As String = If(r.ReadLine, "")
                    ' Only these five lines are read, so the reader is closed at once.
                    r.Close()

                    ' The title carries the current ComboBox6 choice, which is the paper type that
                    ' TabControl2's handlers also test.
                    Me.Text = "宛名印刷 基本レイアウト（" + Me.ComboBox6.Text + "）"

                    ' The continuous-print command follows CheckBox15. The back branch below turns
                    ' it off again whatever CheckBox15 says.
                    If Me.CheckBox15.Checked = True Then
                        Me.宛名連続印刷TToolStripMenuItem.Enabled = True
                    Else
                        Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                    End If

                    ' Label104 follows CheckBox12, the same check that shows ComboBox4 and its
                    ' button further down.
                    If Me.CheckBox12.Checked = True Then
                        Me.Label104.Visible = True
                    Else
                        Me.Label104.Visible = False
                    End If

                    ' When CheckBox13 is checked, both print commands carry the "（プレビュー）" suffix
                    ' in their menu text.
                    If Me.CheckBox13.Checked = True Then
                        Me.宛名通信面印刷BToolStripMenuItem.Text = "宛名・通信面印刷(&B)...（プレビュー）"
                        Me.宛名連続印刷TToolStripMenuItem.Text = "宛名連続印刷(&T)...（プレビュー）"
                    Else
                        Me.宛名通信面印刷BToolStripMenuItem.Text = "宛名・通信面印刷(&B)..."
                        Me.宛名連続印刷TToolStripMenuItem.Text = "宛名連続印刷(&T)..."
                    End If

                    Me.GroupBox21.Visible = False
                    連名表示()
                    ' Both lists are cleared before they are refilled below, so entering the tab
                    ' again does not add the items a second time.
                    Me.ComboBox4.Items.Clear()

                    Me.ComboBox7.Items.Clear()

                    Me.NumericUpDown37.Value = 1

                    ' Shows the name of the printer that PrintDocument1 is set to use.
                    Me.Label169.Text = Me.PrintDocument1.PrinterSettings.PrinterName
                    Me.宛名通信面印刷BToolStripMenuItem.Enabled = True
                    Me.宛名印刷ToolStripButton.Enabled = True
                    Me.宛名印刷HToolStripMenuItem1.Enabled = True

                    ' Index 2 of TabControl2 is the back layout. This branch matches
                    ' TabControl2_SelectedIndexChanged Case 2, so returning to this tab with the
                    ' back page still selected gives the same state as choosing it there.
                    If Me.TabControl2.SelectedIndex = 2 Then

                        ' Address-book and front-side commands are turned off while the back side
                        ' is being edited.
                        Me.開くOToolStripButton.Enabled = False
                        Me.開くOToolStripMenuItem.Enabled = False
                        Me.追加ToolStripButton.Enabled = False
                        Me.追加ToolStripMenuItem.Enabled = False
                        Me.追加AToolStripMenuItem1.Enabled = False
                        Me.修正ToolStripButton.Enabled = False
                        Me.修正ToolStripMenuItem.Enabled = False
                        Me.削除DToolStripButton.Enabled = False
                        Me.削除DToolStripMenuItem1.Enabled = False
                        Me.上書き保存SToolStripButton.Enabled = False
                        Me.郵便番号PToolStripMenuItem.Enabled = False
                        Me.選択項目印刷SToolStripMenuItem.Enabled = False
                        Me.全項目印刷ToolStripMenuItem.Enabled = False
                        Me.住所AToolStripMenuItem.Enabled = False
                        Me.宛名NToolStripMenuItem.Enabled = False
                        Me.差出人名MToolStripMenuItem.Enabled = False
                        Me.表面添字RToolStripMenuItem.Enabled = False

                        ' Only the back-side item commands are enabled here. They are turned off
                        ' again in the front branch below.
                        Me.裏面文面SToolStripMenuItem.Enabled = True
                        Me.裏面文面2JToolStripMenuItem.Enabled = True
                        Me.裏面文面3GToolStripMenuItem.Enabled = True
                        Me.裏面差出人郵便番号OToolStripMenuItem.Enabled = True
                        Me.裏面差出人住所NToolStripMenuItem.Enabled = True
                        Me.裏面差出人名QToolStripMenuItem.Enabled = True
                        Me.裏面電話番号TToolStripMenuItem.Enabled = True

                        ' The back layout uses SplitContainer2, so SplitContainer1 is hidden
                        ' rather than moved.
                        Me.SplitContainer1.Visible = False
                        Me.SplitContainer2.Visible = True
                        Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                        Me.ToolStripButton2.Visible = False
                        Me.ToolStripButton3.Visible = False
                        Me.Label128.Visible = True
                        Me.Label131.Visible = True
                        Me.Label165.Visible = True
                        Me.Label166.Visible = True
                        ' Each heading label is paired with a font label showing that item's font
                        ' name and size. fnt7–fnt12 and fnt16 hold the back-side fonts.
                        Me.Label101.Text = "（裏面）文面 1"
                        Me.Label159.Text = fnt7.Name & "  " & fnt7.Size
                        Me.Label102.Text = "（裏面）文面 2"
                        Me.Label160.Text = fnt8.Name & "  " & fnt8.Size
                        Me.Label103.Text = "（裏面）文面 3"
                        Me.Label161.Text = fnt9.Name & "  " & fnt9.Size
                        Me.Label105.Text = "（裏面）郵便番号"
                        Me.Label162.Text = fnt6.Name & "  " & fnt6.Size
                        Me.Label106.Text = "（裏面）住所"
                        Me.Label163.Text = fnt11.Name & "  " & fnt11.Size
                        Me.Label107.Text = "（裏面）差出人名"
                        Me.Label164.Text = fnt10.Name & "  " & fnt10.Size
                        Me.Label128.Text = "（裏面）電話 縦書き"
                        Me.Label165.Text = fnt12.Name & "  " & fnt12.Size
                        Me.Label131.Text = "（裏面）電話 横書き"
                        Me.Label166.Text = fnt16.Name & "  " & fnt16.Size

                        ' V_point2 is always called here, and H_point is added when RadioButton2
                        ' is checked. TabControl2's Case 2 calls V_point first, and calls V_point2
                        ' only for RadioButton1.
                        V_point2() '指定範囲内の座標取得
                        If Me.RadioButton2.Checked = True Then
                            H_point()
                        End If

                    Else
                        ' Front layout: the reverse of the back branch. List and front commands
                        ' are on and back commands are off.
                        Me.開くOToolStripButton.Enabled = True
                        Me.開くOToolStripMenuItem.Enabled = True
                        Me.追加ToolStripButton.Enabled = True
                        Me.追加ToolStripMenuItem.Enabled = True
                        Me.追加AToolStripMenuItem1.Enabled = True
                        Me.修正ToolStripButton.Enabled = True
                        Me.修正ToolStripMenuItem.Enabled = True
                        Me.削除DToolStripButton.Enabled = True
                        Me.削除DToolStripMenuItem1.Enabled = True
                        Me.上書き保存SToolStripButton.Enabled = True
                        Me.郵便番号PToolStripMenuItem.Enabled = True
                        Me.選択項目印刷SToolStripMenuItem.Enabled = True
                        Me.全項目印刷ToolStripMenuItem.Enabled = True
                        Me.住所AToolStripMenuItem.Enabled = True
                        Me.宛名NToolStripMenuItem.Enabled = True
                        Me.差出人名MToolStripMenuItem.Enabled = True

                        Me.裏面文面SToolStripMenuItem.Enabled = False
                        Me.裏面文面2JToolStripMenuItem.Enabled = False
                        Me.裏面文面3GToolStripMenuItem.Enabled = False
                        Me.裏面差出人郵便番号OToolStripMenuItem.Enabled = False
                        Me.裏面差出人住所NToolStripMenuItem.Enabled = False
                        Me.裏面差出人名QToolStripMenuItem.Enabled = False
                        Me.裏面電話番号TToolStripMenuItem.Enabled = False

                        Me.SplitContainer2.Visible = False
                        Me.ToolStripButton2.Visible = True
                        Me.ToolStripButton3.Visible = True
                        If Me.CheckBox15.Checked = True Then
                            Me.宛名連続印刷TToolStripMenuItem.Enabled = True
                        Else
                            Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                        End If

                        ' Same reparenting as page 0, but into page 1, so SplitContainer1 is shown
                        ' on whichever page is active.
                        Me.SplitContainer1.Location = New Point(Me.SplitContainer2.Location.X, Me.SplitContainer2.Location.Y)
                        Me.TabControl1.TabPages(1).Controls.Add(Me.SplitContainer1)

                        Me.Label101.Text = "（宛名）郵便番号"
                        ' fnt, fnt2 and fnt3 are the address fonts, and fnt0, fnt1 and fnt5 are
                        ' the sender fonts.
                        Me.Label159.Text = fnt.Name & "  " & fnt.Size
                        Me.Label102.Text = "（宛名）住所"
                        Me.Label160.Text = fnt2.Name & "  " & fnt2.Size
                        Me.Label103.Text = "（宛名）名前"
                        Me.Label161.Text = fnt3.Name & "  " & fnt3.Size
                        Me.Label105.Text = "（差出人）郵便番号"
                        Me.Label162.Text = fnt0.Name & "  " & fnt0.Size
                        Me.Label106.Text = "（差出人）住所"
                        Me.Label163.Text = fnt1.Name & "  " & fnt1.Size
                        Me.Label107.Text = "（差出人）名前"
                        Me.Label164.Text = fnt5.Name & "  " & fnt5.Size

                        ' The "（封筒）添字" row and its menu command are only offered while CheckBox17
                        ' is checked.
                        If Me.CheckBox17.Checked = True Then
                            Me.表面添字RToolStripMenuItem.Enabled = True
                            Me.Label128.Visible = True
                            Me.Label165.Visible = True
                            Me.Label128.Text = "（封筒）添字"
                            Me.Label165.Text = fnt15.Name & "  " & fnt15.Size
                        Else
                            Me.表面添字RToolStripMenuItem.Enabled = False
                            Me.Label128.Visible = False
                            Me.Label165.Visible = False
                        End If
                        Me.Label131.Visible = False
                        Me.Label166.Visible = False
                    End If

                    ' 各ハンドラーは Handles で結ばれている。外してから結び直し、タブに入るたびに重ならないようにする。
                    RemoveHandler Me.ListBox1.Click, AddressOf ListBox1_Click
                    AddHandler Me.ListBox1.Click, AddressOf ListBox1_Click
                    RemoveHandler Me.ListBox1.KeyUp, AddressOf ListBox1_KeyUp
                    AddHandler Me.ListBox1.KeyUp, AddressOf ListBox1_KeyUp
                    RemoveHandler Me.ListBox2.Click, AddressOf ListBox2_Click
                    AddHandler Me.ListBox2.Click, AddressOf ListBox2_Click
                    RemoveHandler Me.ListBox2.KeyUp, AddressOf ListBox2_KeyUp
                    AddHandler Me.ListBox2.KeyUp, AddressOf ListBox2_KeyUp
                    RemoveHandler Me.ListBox3.Click, AddressOf ListBox3_Click
                    AddHandler Me.ListBox3.Click, AddressOf ListBox3_Click
                    RemoveHandler Me.ListBox3.KeyUp, AddressOf ListBox3_KeyUp
                    AddHandler Me.ListBox3.KeyUp, AddressOf ListBox3_KeyUp
                    RemoveHandler Me.進むToolStripButton.Click, AddressOf 進むToolStripMenuItem_Click
                    AddHandler Me.進むToolStripButton.Click, AddressOf 進むToolStripMenuItem_Click
                    RemoveHandler Me.戻るToolStripButton.Click, AddressOf 戻るToolStripMenuItem_Click
                    AddHandler Me.戻るToolStripButton.Click, AddressOf 戻るToolStripMenuItem_Click
                    RemoveHandler Me.連続進ToolStripButton.Click, AddressOf 連続進ToolStripMenuItem_Click
                    AddHandler Me.連続進ToolStripButton.Click, AddressOf 連続進ToolStripMenuItem_Click
                    RemoveHandler Me.連続戻ToolStripButton.Click, AddressOf 連続戻ToolStripMenuItem_Click
                    AddHandler Me.連続戻ToolStripButton.Click, AddressOf 連続戻ToolStripMenuItem_Click
                    RemoveHandler Me.最初ToolStripButton.Click, AddressOf 最初ToolStripMenuItem_Click
                    AddHandler Me.最初ToolStripButton.Click, AddressOf 最初ToolStripMenuItem_Click
                    RemoveHandler Me.最後ToolStripButton.Click, AddressOf 最後ToolStripMenuItem_Click
                    AddHandler Me.最後ToolStripButton.Click, AddressOf 最後ToolStripMenuItem_Click
                    RemoveHandler Me.開くOToolStripButton.Click, AddressOf 開くToolStripMenuItem_Click
                    AddHandler Me.開くOToolStripButton.Click, AddressOf 開くToolStripMenuItem_Click

                    ' These six heading/font pairs are shown for both sides. Only the 128/165 and
                    ' 131/166 pairs vary between front and back.
                    Me.Label101.Visible = True
                    Me.Label102.Visible = True
                    Me.Label103.Visible = True
                    Me.Label105.Visible = True
                    Me.Label106.Visible = True
                    Me.Label107.Visible = True
                    Me.Label159.Visible = True
                    Me.Label160.Visible = True
                    Me.Label161.Visible = True
                    Me.Label162.Visible = True
                    Me.Label163.Visible = True
                    Me.Label164.Visible = True

                    ' Label colours come from the saved application setting, not from the
                    ' designer.
                    Me.GroupBox22.ForeColor = My.Settings.LabelText
                    Me.Label135.ForeColor = My.Settings.LabelText

                    ' The preview boxes are reset to white on every entry to the tab.
                    Me.PictureBox1.BackColor = System.Drawing.Color.White
                    Me.PictureBox3.BackColor = System.Drawing.Color.White

                    ' Each entry to the tab disables these inputs again, whatever state they were
                    ' left in.
                    Me.NumericUpDown7.Enabled = False
                    Me.NumericUpDown8.Enabled = False
                    Me.NumericUpDown23.Enabled = False
                    Me.NumericUpDown24.Enabled = False
                    Me.NumericUpDown42.Enabled = False
                    Me.Label34.Enabled = False
                    Me.Label36.Enabled = False
                    Me.TextBox2.Enabled = False
                    Me.Label35.Enabled = False
                    Me.Label40.Enabled = False
                    Me.Label41.Enabled = False
                    Me.Label42.Enabled = False
                    Me.Label136.Enabled = False
                    Me.TextBox4.Enabled = False

                    ' The honorific boxes are set back to "様" each time the tab is entered.
                    Me.ComboBox1.Text = "様"
                    Me.ComboBox2.Text = "様"
                    Me.ComboBox3.Text = "様"

                    ' The four items are the owner file's lines two to five, in file order. Line
                    ' one is not added.
                    With Me.ComboBox4
                        .Items.Add(Mycompany)
                        .Items.Add(MyDept)
                        .Items.Add(MyPost)
                        .Items.Add(MyMemo)
                        ' ComboBox4, Button10 and Label39 are shown or hidden together, following
                        ' CheckBox12.
                        If Me.CheckBox12.Checked = True Then
                            .Visible = True
                            Me.Button10.Visible = True
                            Me.Label39.Visible = True
                        Else
                            .Visible = False
                            Me.Button10.Visible = False
                            Me.Label39.Visible = False
                        End If
                    End With

                    ' ComboBox7 is rebuilt with the two honorifics, and "様" is selected by
                    ' default.
                    With Me.ComboBox7
                        .Items.Add("様")
                        .Items.Add("御中")
                        .Text = "様"
                    End With

                    ' The layout is loaded last, after the controls above are set. When no saved
                    ' layout exists, defaults are used instead.
                    If 宛名印刷レイアウト.Exists Then
                        宛名印刷レイアウト.Read()
                    Else
                        宛名印刷レイアウト.SetDefault()
                    End If

                Else

                    ' With YesNo buttons, MessageBox.Show returns only Yes or No.
                    Select Case (MessageBox.Show("オーナー情報が登録されていません。 今すぐ登録しますか?", "確認", MessageBoxButtons.YesNo))
                        Case DialogResult.Yes
                            ' Opens the owner form modally in registration mode, with today's date
                            ' in yyyy/MM/dd form (for example "2024/05/01 現在"). The tab is not set
                            ' up again after the form closes.
                            With オーナー情報
                                .Text = "オーナー情報登録"
                                .Button1.Text = "登録(&S)"
                                .現在日時.Visible = True
                                .現在日時.Text = DateTime.Now.ToString("yyyy/MM/dd") + " 現在"
                                .ShowDialog()
                            End With
                        Case DialogResult.No
                            ' Choosing No sends the user back to the list page, so the layout page
                            ' is never left showing without owner data.
                            Me.TabControl1.SelectedTab = TabPage1
                        Case DialogResult.Cancel

                    End Select

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Runs before TabControl1 switches. e.TabPageIndex is the page being entered, and setting
    ''' e.Cancel keeps the current page.
    ''' </summary>
    Private Sub TabControl1_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Selecting
        'タブ切替時にエラーチェック
        If (Me.名前TextBox.Text = "" Or Me.郵便番号1TextBox.Text = "" Or Me.郵便番号2TextBox.Text = "" Or Me.都道府県ComboBox.Text = "" Or Me.市町村TextBox.Text = "") AndAlso e.TabPageIndex = 1 Then
            '前のタブに移動する
            e.Cancel = True
            ' Shown only when the switch has been blocked, after e.Cancel is set. Leaving page 1
            ' and switching to page 0 are never blocked by this check.
            MessageBox.Show("名前 , 郵便番号 , 都道府県名 , 市町村名 すべて記入して下さい。", "宛名印刷", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End If

        ' Button18 is hidden only while tab 1 shows the back layout. Selecting comes before the
        ' switch, so the page being entered is e.TabPageIndex.
        ' TabControl2_SelectedIndexChanged sets it the same way.
        If e.TabPageIndex = 1 And Me.TabControl2.SelectedIndex = 2 Then
            Me.Button18.Visible = False
        Else
            Me.Button18.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Switches the layout page between the front pages (0, 1) and the back page (2), by showing
    ''' the matching preview and container and swapping the enabled commands and font labels.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        Select Case Me.TabControl2.SelectedIndex
            ' Both front pages share the same setup. Page 1 can only be reached when CheckBox6 is
            ' checked, which TabControl2_Selecting enforces.
            Case 0, 1

                ' Puts back the list and front commands that Case 2 disabled.
                Me.開くOToolStripButton.Enabled = True
                Me.開くOToolStripMenuItem.Enabled = True
                Me.追加ToolStripButton.Enabled = True
                Me.追加ToolStripMenuItem.Enabled = True
                Me.追加AToolStripMenuItem1.Enabled = True
                Me.修正ToolStripButton.Enabled = True
                Me.修正ToolStripMenuItem.Enabled = True
                Me.削除DToolStripButton.Enabled = True
                Me.削除DToolStripMenuItem1.Enabled = True
                Me.上書き保存SToolStripButton.Enabled = True
                Me.郵便番号PToolStripMenuItem.Enabled = True
                Me.選択項目印刷SToolStripMenuItem.Enabled = True
                Me.全項目印刷ToolStripMenuItem.Enabled = True
                Me.住所AToolStripMenuItem.Enabled = True
                Me.宛名NToolStripMenuItem.Enabled = True
                Me.差出人名MToolStripMenuItem.Enabled = True

                Me.裏面文面SToolStripMenuItem.Enabled = False
                Me.裏面文面2JToolStripMenuItem.Enabled = False
                Me.裏面文面3GToolStripMenuItem.Enabled = False
                Me.裏面差出人郵便番号OToolStripMenuItem.Enabled = False
                Me.裏面差出人住所NToolStripMenuItem.Enabled = False
                Me.裏面差出人名QToolStripMenuItem.Enabled = False
                Me.裏面電話番号TToolStripMenuItem.Enabled = False
                Me.Button18.Visible = True
                ' The back page disables these for envelopes; the front pages always use them.
                Me.GroupBox6.Enabled = True
                Me.GroupBox9.Enabled = True
                Me.GroupBox10.Enabled = True
                Me.GroupBox13.Enabled = True
                Me.GroupBox23.Enabled = True
                Me.GroupBox18.Enabled = True

                ' The form title and the tab caption both name the current ComboBox6 choice.
                Me.Text = "宛名印刷 基本レイアウト（" + Me.ComboBox6.Text + "）"
                Me.TabPage2.Text = "宛名印刷 基本レイアウト（" + Me.ComboBox6.Text + "）"
                ' The caption is copied whole here. TabControl1 page 0 strips its prefix first.
                Me.TextBox10.Text = Me.GroupBox20.Text
                Me.NumericUpDown37.Value = 1

                If Me.CheckBox15.Checked = True Then
                    Me.宛名連続印刷TToolStripMenuItem.Enabled = True
                Else
                    Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                End If
                Me.ToolStripButton2.Visible = True
                Me.ToolStripButton3.Visible = True
                Me.ToolStripSeparator32.Visible = True

                ' Panel6 with PictureBox1 is the front preview, and Panel4 with PictureBox3 is the
                ' back one. Only one pair is visible at a time.
                Me.Panel6.Visible = True
                Me.PictureBox1.Visible = True
                Me.Panel4.Visible = False
                Me.PictureBox3.Visible = False

                ' V_point runs for both front and back, and Case 2 then adds V_point2 or H_point.
                V_point()

                ' Image commands belong to the back side only.
                Me.画像ファイルを開くOToolStripMenuItem1.Enabled = False
                Me.画像消去DToolStripMenuItem.Enabled = False

                ' Brings SplitContainer1 back into page 1 in SplitContainer2's place, undoing Case
                ' 2's swap.
                Me.SplitContainer2.Visible = False
                Me.SplitContainer1.Visible = True
                Me.SplitContainer1.Location = New Point(Me.SplitContainer2.Location.X, Me.SplitContainer2.Location.Y)
                Me.TabControl1.TabPages(1).Controls.Add(Me.SplitContainer1)
                With Me.ComboBox6
                    ' Right-aligns ComboBox6 with Panel6's right edge, and puts Label135 2 px to
                    ' its left. With Panel6 at X=10, width 400, a combo width of 100 and a label
                    ' width of 50, the combo goes to X=310 and the label to X=258.
                    .Location = New Point(Me.Panel6.Location.X + Me.Panel6.Width - .Width, .Location.Y)
                    Me.Label135.Location = New Point(.Location.X - Me.Label135.Width - 2, Me.Label135.Location.Y)
                End With

                ' CheckBox17 can only be used when the paper is not "はがき". Case 2 always disables
                ' it.
                If Me.ComboBox6.Text <> "はがき" Then
                    Me.CheckBox17.Enabled = True
                Else
                    Me.CheckBox17.Enabled = False
                End If
                ' Same front heading and font pairs as in TabControl1's front branch.
                Me.Label101.Text = "（宛名）郵便番号"
                Me.Label159.Text = fnt.Name & "  " & fnt.Size
                Me.Label102.Text = "（宛名）住所"
                Me.Label160.Text = fnt2.Name & "  " & fnt2.Size
                Me.Label103.Text = "（宛名）名前"
                Me.Label161.Text = fnt3.Name & "  " & fnt3.Size
                Me.Label105.Text = "（差出人）郵便番号"
                Me.Label162.Text = fnt0.Name & "  " & fnt0.Size
                Me.Label106.Text = "（差出人）住所"
                Me.Label163.Text = fnt1.Name & "  " & fnt1.Size
                Me.Label107.Text = "（差出人）名前"
                Me.Label164.Text = fnt5.Name & "  " & fnt5.Size
                ' Same CheckBox17 rule as in TabControl1's front branch.
                If Me.CheckBox17.Checked = True Then
                    Me.表面添字RToolStripMenuItem.Enabled = True
                    Me.Label128.Visible = True
                    Me.Label165.Visible = True
                    Me.Label128.Text = "（封筒）添字"
                    Me.Label165.Text = fnt15.Name & "  " & fnt15.Size
                Else
                    Me.表面添字RToolStripMenuItem.Enabled = False
                    Me.Label128.Visible = False
                    Me.Label165.Visible = False
                End If
                Me.Label131.Visible = False
                Me.Label166.Visible = False

            ' Back page: turns off list and front commands, turns on back and image commands,
            ' swaps in SplitContainer2 and the back preview, and recomputes points for the chosen
            ' orientation.
            Case 2

                Me.開くOToolStripButton.Enabled = False
                Me.開くOToolStripMenuItem.Enabled = False
                Me.追加ToolStripButton.Enabled = False
                Me.追加ToolStripMenuItem.Enabled = False
                Me.追加AToolStripMenuItem1.Enabled = False
                Me.修正ToolStripButton.Enabled = False
                Me.修正ToolStripMenuItem.Enabled = False
                Me.削除DToolStripButton.Enabled = False
                Me.削除DToolStripMenuItem1.Enabled = False
                Me.上書き保存SToolStripButton.Enabled = False
                Me.郵便番号PToolStripMenuItem.Enabled = False
                Me.選択項目印刷SToolStripMenuItem.Enabled = False
                Me.全項目印刷ToolStripMenuItem.Enabled = False
                Me.住所AToolStripMenuItem.Enabled = False
                Me.宛名NToolStripMenuItem.Enabled = False
                Me.差出人名MToolStripMenuItem.Enabled = False
                Me.表面添字RToolStripMenuItem.Enabled = False

                Me.裏面文面SToolStripMenuItem.Enabled = True
                Me.裏面文面2JToolStripMenuItem.Enabled = True
                Me.裏面文面3GToolStripMenuItem.Enabled = True
                Me.裏面差出人郵便番号OToolStripMenuItem.Enabled = True
                Me.裏面差出人住所NToolStripMenuItem.Enabled = True
                Me.裏面差出人名QToolStripMenuItem.Enabled = True
                Me.裏面電話番号TToolStripMenuItem.Enabled = True
                ' The six group boxes stay usable on the back only when the paper is "はがき". For
                ' any other type they are disabled, and Case 0/1 always enables them again.
                If Me.ComboBox6.Text <> "はがき" Then
                    Me.GroupBox6.Enabled = False
                    Me.GroupBox9.Enabled = False
                    Me.GroupBox10.Enabled = False
                    Me.GroupBox13.Enabled = False
                    Me.GroupBox23.Enabled = False
                    Me.GroupBox18.Enabled = False
                Else
                    Me.GroupBox6.Enabled = True
                    Me.GroupBox9.Enabled = True
                    Me.GroupBox10.Enabled = True
                    Me.GroupBox13.Enabled = True
                    Me.GroupBox23.Enabled = True
                    Me.GroupBox18.Enabled = True
                End If

                ' Same back heading and font pairs as in TabControl1's back branch.
                Me.Label101.Text = "（裏面）文面 1"
                Me.Label159.Text = fnt7.Name & "  " & fnt7.Size
                Me.Label102.Text = "（裏面）文面 2"
                Me.Label160.Text = fnt8.Name & "  " & fnt8.Size
                Me.Label103.Text = "（裏面）文面 3"
                Me.Label161.Text = fnt9.Name & "  " & fnt9.Size
                Me.Label105.Text = "（裏面）郵便番号"
                Me.Label162.Text = fnt6.Name & "  " & fnt6.Size
                Me.Label106.Text = "（裏面）住所"
                Me.Label163.Text = fnt11.Name & "  " & fnt11.Size
                Me.Label107.Text = "（裏面）差出人名"
                Me.Label164.Text = fnt10.Name & "  " & fnt10.Size
                Me.Label128.Text = "（裏面）電話 縦書き"
                Me.Label165.Text = fnt12.Name & "  " & fnt12.Size
                Me.Label131.Text = "（裏面）電話 横書き"
                Me.Label166.Text = fnt16.Name & "  " & fnt16.Size
                Me.Label128.Visible = True
                Me.Label131.Visible = True
                Me.Label165.Visible = True
                Me.Label166.Visible = True

                ' The information box is emptied on the back. The front pages refill it from
                ' GroupBox20.
                Me.TextBox10.Text = ""
                Me.TabPage2.Text = "裏面 基本レイアウト（" + Me.ComboBox6.Text + "）"
                Me.Text = "裏面 基本レイアウト（" + Me.ComboBox6.Text + "）"

                ' Continuous printing is always off on the back, whatever CheckBox15 says.
                Me.宛名連続印刷TToolStripMenuItem.Enabled = False
                Me.Button18.Visible = False
                Me.SplitContainer1.Visible = False
                Me.SplitContainer2.Visible = True

                ' Shows the back preview, and the folder tree and list beside it.
                Me.Panel6.Visible = False
                Me.PictureBox1.Visible = False
                Me.Panel4.Visible = True
                Me.PictureBox3.Visible = True
                Me.tvFolders.Visible = True
                Me.lvFolder.Visible = True

                Me.ToolStripButton2.Visible = False
                Me.ToolStripButton3.Visible = False
                Me.ToolStripSeparator32.Visible = False
                Me.画像ファイルを開くOToolStripMenuItem1.Enabled = True
                Me.画像消去DToolStripMenuItem.Enabled = True
                Me.NumericUpDown37.Enabled = True

                ' Label125 shows the current zoom value as text.
                Me.Label125.Text = zoom
                Me.Label126.Visible = False
                Me.Label127.Visible = False
                Me.CheckBox17.Enabled = False

                ' V_point always runs. Then V_point2 runs for RadioButton1 and H_point for
                ' RadioButton2, so exactly one of them runs if one button is checked.
                V_point()

                If Me.RadioButton1.Checked = True Then
                    V_point2()
                End If

                If Me.RadioButton2.Checked = True Then
                    H_point()
                End If

        End Select
    End Sub

    ''' <summary>
    ''' Blocks entry to front page 1 of TabControl2 unless CheckBox6 is checked. Pages 0 and 2 can
    ''' always be entered.
    ''' </summary>
    Private Sub TabControl2_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl2.Selecting
        ' Checking CheckBox6 does not switch pages, and unchecking it while page 1 is shown does
        ' not leave that page.
        If Me.CheckBox6.Checked = False AndAlso e.TabPageIndex = 1 Then
            'タブを移動しない
            e.Cancel = True
        End If

    End Sub

End Class
