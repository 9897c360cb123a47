' Declares the controls, fonts and text-box accessors of the main form, plus its paint handlers
' for panel rules and borders. The string properties read and write the Text of individual input
' boxes, so other code can fill or collect the address fields without touching the controls.
' ChangeProgressState uses a Win32 message to recolor ProgressBar1 once its window exists.
' Panel1_Paint positions its rule lines from the current locations of nearby labels, buttons and
' boxes, so the lines follow those controls when the layout moves. Panel3 and Panel7 get full-size
' 3D borders in different styles.
Imports System.Drawing.Printing
Imports System.Security.AccessControl
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets handlers in this class bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ファイルFToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 名前を付けて保存AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 書式OToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents フォントカラーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ヘルプHToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents バージョン情報AToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 表示VToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 全画面表示UToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 終了XToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 通常表示NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 開くOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 新規作成NToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 追加ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 編集EToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 元に戻すToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 切り取りTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents コピーCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 貼り付けPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 宛名通信面印刷BToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 宛名連続印刷TToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents カナTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

    ''' <summary>
    ''' Win32 progress-bar message that sets the bar's state; it is sent only from
    ''' ChangeProgressState.
    ''' </summary>
    Const PBM_SETSTATE As UInt32 = &H410
    ''' <summary>
    ''' Passing a HandleRef keeps the owning ProgressBar from being collected while the native call
    ''' uses its handle.
    ''' </summary>
    <DllImport("user32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function SendMessage(ByVal hWnd As HandleRef, ByVal msg As UInt32, ByVal wParam As Integer, ByVal lParam As IntPtr) As IntPtr
    End Function

    '設定2 の OK/キャンセル
    Public Property ReturnDialog As Boolean
    'リスト表示タブのスプリッター位置
    Dim sp1sd2 As Integer = 200
    'レイアウト各要素のフォント（表面: 宛名 fnt, fnt2, fnt3 / 差出人 fnt0, fnt1, fnt5 / 添字 fnt15、裏面: fnt6～fnt12, fnt16）
    Friend fnt As New Font("ＭＳ 明朝", 16)
    Friend fnt0 As New Font("ＭＳ 明朝", 9)
    Friend fnt1 As New Font("ＭＳ 明朝", 9)
    Friend fnt2 As New Font("ＭＳ 明朝", 14)
    Friend fnt3 As New Font("ＭＳ 明朝", 24)
    Friend fnt5 As New Font("ＭＳ 明朝", 11)
    Friend fnt6 As New Font("ＭＳ 明朝", 9)
    Friend fnt7 As New Font("ＭＳ 明朝", 14)
    Friend fnt8 As New Font("ＭＳ 明朝", 12)
    Friend fnt9 As New Font("ＭＳ 明朝", 12)
    Friend fnt10 As New Font("ＭＳ 明朝", 11)
    Friend fnt11 As New Font("ＭＳ 明朝", 9)
    Friend fnt12 As New Font("ＭＳ 明朝", 9)
    Friend fnt15 As New Font("ＭＳ 明朝", 12)
    Friend fnt16 As New Font("ＭＳ 明朝", 9)


    ''' <summary>
    ''' Sends wParam 2, the Win32 error state, so the bar is drawn in the error color instead of the
    ''' normal color.
    ''' </summary>
    Public Sub ChangeProgressState()

        ' Reading Handle on a control with no window would create that window, so nothing is sent
        ' before the handle exists.
        If ProgressBar1.IsHandleCreated = True Then
            Dim h As New HandleRef(ProgressBar1, ProgressBar1.Handle)
            SendMessage(h, PBM_SETSTATE, &H2, IntPtr.Zero)
        End If
    End Sub
    ''' <summary>
    ''' Each of these properties maps straight to the Text of one control, with no validation or
    ''' trimming; an empty box returns an empty string.
    ''' </summary>
    Public Property 名前TextBoxText() As String
        Get
            Return 名前TextBox.Text
        End Get
        Set(ByVal Value As String)
            名前TextBox.Text = Value
        End Set
    End Property
    Public Property 郵便番号1TextBoxText() As String
        Get
            Return 郵便番号1TextBox.Text
        End Get
        Set(ByVal Value As String)
            郵便番号1TextBox.Text = Value
        End Set
    End Property
    Public Property 郵便番号2TextBoxText() As String
        Get
            Return 郵便番号2TextBox.Text
        End Get
        Set(ByVal Value As String)
            郵便番号2TextBox.Text = Value
        End Set
    End Property
    Public Property 都道府県ComboBoxText() As String
        Get
            Return 都道府県ComboBox.Text
        End Get
        Set(ByVal Value As String)
            都道府県ComboBox.Text = Value
        End Set
    End Property
    Public Property 市町村TextBoxText() As String
        Get
            Return 市町村TextBox.Text
        End Get
        Set(ByVal Value As String)
            市町村TextBox.Text = Value
        End Set
    End Property
    Public Property 電話番号TextBoxText() As String
        Get
            Return 電話番号TextBox.Text
        End Get
        Set(ByVal Value As String)
            電話番号TextBox.Text = Value
        End Set
    End Property
    Public Property 携帯番号TextBoxText() As String
        Get
            Return 携帯番号TextBox.Text
        End Get
        Set(ByVal Value As String)
            携帯番号TextBox.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' VB names are case-insensitive, so faxTextBoxText and FAXTextBox refer as written.
    ''' </summary>
    Public Property faxTextBoxText() As String
        Get
            Return FAXTextBox.Text
        End Get
        Set(ByVal Value As String)
            FAXTextBox.Text = Value
        End Set
    End Property
    Public Property 備考TextBoxText() As String
        Get
            Return 備考TextBox.Text
        End Get
        Set(ByVal Value As String)
            備考TextBox.Text = Value
        End Set
    End Property
    Public Property 携帯メールTextBoxText() As String
        Get
            Return 携帯メールTextBox.Text
        End Get
        Set(ByVal Value As String)
            携帯メールTextBox.Text = Value
        End Set
    End Property
    Public Property PCメールTextBoxText() As String
        Get
            Return PCメールTextBox.Text
        End Get
        Set(ByVal Value As String)
            PCメールTextBox.Text = Value
        End Set
    End Property
    Public Property URLTextBoxText() As String
        Get
            Return URLTextBox.Text
        End Get
        Set(ByVal Value As String)
            URLTextBox.Text = Value
        End Set
    End Property
    ''' <summary>
    ''' Passes no border style, so ControlPaint's default is used; the panel handlers below call
    ''' ControlPaint directly with an explicit style.
    ''' </summary>
    Public Shared Sub DrawBorder3D(ByVal graphics As System.Drawing.Graphics, ByVal rectangle As System.Drawing.Rectangle)
        ControlPaint.DrawBorder3D(graphics, rectangle)
    End Sub
#Region "パネル1の罫線"
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Builds a small L-shaped mark offset from Label54: with Label54 at (10, 40), XX=25,
        ' YY=69, YY2=75 gives a vertical stroke from (25,69) to (25,75), and XX1=26, XX2=59,
        ' YY1=70 gives a horizontal stroke from (26,70) to (59,70).
        Dim XX As Integer = Label54.Location.X + 15
        Dim XX1 As Integer = XX + 1
        Dim XX2 As Integer = XX + 34
        Dim YY As Integer = Label54.Location.Y + 29
        Dim YY1 As Integer = YY + 1
        Dim YY2 As Integer = YY + 6
        ' Hook under Label64: a 5-pixel horizontal stroke at Label64.Y+20 from its left edge, then
        ' a vertical stroke at X+4 running from one pixel below that line down to Label64.Y+35.
        Dim aaa As Integer = Label64.Location.X
        Dim aaa2 As Integer = Label64.Location.Y + 20
        Dim aaa3 As Integer = aaa2 + 1
        Dim aaa1 As Integer = aaa + 5
        Dim aaa11 As Integer = aaa1 - 1
        Dim aaa4 As Integer = aaa2 + 15
        ' Mark at Label75: a vertical stroke at X+4 from the label's top down to Y+12, and a
        ' horizontal stroke at Y+11 from X to X+3.
        Dim bbb As Integer = Label75.Location.X
        Dim bbb1 As Integer = Label75.Location.Y
        Dim bbb2 As Integer = bbb + 3
        Dim bbb3 As Integer = bbb2 + 1
        Dim bbb4 As Integer = bbb1 + 11
        Dim bbb5 As Integer = bbb4 + 1
        ' Dotted separator pen colored from the LabelText user setting, so those lines follow the
        ' configured label color while the marks above stay DimGray.
        Dim Pen1 As New Pen(My.Settings.LabelText, 1)
        Dim g As Graphics = Panel1.CreateGraphics()
        g.DrawLine(Pens.DimGray, XX, YY, XX, YY2)
        g.DrawLine(Pens.DimGray, XX1, YY1, XX2, YY1)
        g.DrawLine(Pens.DimGray, aaa, aaa2, aaa1, aaa2)
        g.DrawLine(Pens.DimGray, aaa11, aaa3, aaa11, aaa4)
        g.DrawLine(Pens.DimGray, bbb3, bbb1, bbb3, bbb5)
        g.DrawLine(Pens.DimGray, bbb, bbb4, bbb2, bbb4)
        Pen1.DashStyle = System.Drawing.Drawing2D.DashStyle.Dot
        ' Two dotted separators, each 30 pixels above Button1 and 電話番号TextBox, running from
        ' Label5's left edge to the right edge of 検索Button and 地図Button respectively.
        g.DrawLine(Pen1, Label5.Location.X, Button1.Location.Y - 30, 検索Button.Location.X + 検索Button.Width, Button1.Location.Y - 30)
        g.DrawLine(Pen1, Label5.Location.X, 電話番号TextBox.Location.Y - 30, 地図Button.Location.X + 地図Button.Width, 電話番号TextBox.Location.Y - 30)

        ' Pen1 and the created Graphics belong to this handler and are released here; Pens.DimGray
        ' is a shared stock pen and is left alone.
        Pen1.Dispose()
        g.Dispose()
        g = Nothing
    End Sub
#End Region
#Region "パネル3の罫線"
    Private Sub Panel3_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
        Dim R As System.Drawing.Rectangle = Panel3.ClientRectangle
        ' Inflating by zero leaves the rectangle unchanged, so the border covers the whole client
        ' area.
        R.Inflate(0, 0)
        ' Raised style; Panel7 below uses Etched, so the two panels are told apart only by this
        ' argument.
        ControlPaint.DrawBorder3D(e.Graphics, R, Border3DStyle.Raised)

    End Sub

#End Region
#Region "パネル7の罫線"
    Private Sub Panel7_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel7.Paint
        Dim R As System.Drawing.Rectangle = Panel7.ClientRectangle
        R.Inflate(0, 0)
        ' Drawn with the Graphics from the paint event, so the border is repainted whenever Panel7
        ' is invalidated.
        ControlPaint.DrawBorder3D(e.Graphics, R, Border3DStyle.Etched)
    End Sub
#End Region

End Class
