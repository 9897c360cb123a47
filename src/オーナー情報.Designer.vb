<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class オーナー情報
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.名前TextBox = New System.Windows.Forms.TextBox()
        Me.会社TextBox = New System.Windows.Forms.TextBox()
        Me.部署TextBox = New System.Windows.Forms.TextBox()
        Me.役職TextBox = New System.Windows.Forms.TextBox()
        Me.メモTextBox = New System.Windows.Forms.TextBox()
        Me.現在日時 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1 ～ Label5
        '
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Size = New System.Drawing.Size(70, 18)
        Me.Label1.Text = "名前"
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Size = New System.Drawing.Size(70, 18)
        Me.Label2.Text = "会社名"
        Me.Label3.Location = New System.Drawing.Point(12, 75)
        Me.Label3.Size = New System.Drawing.Size(70, 18)
        Me.Label3.Text = "部署"
        Me.Label4.Location = New System.Drawing.Point(12, 105)
        Me.Label4.Size = New System.Drawing.Size(70, 18)
        Me.Label4.Text = "役職"
        Me.Label5.Location = New System.Drawing.Point(12, 135)
        Me.Label5.Size = New System.Drawing.Size(70, 18)
        Me.Label5.Text = "メモ"
        '
        'TextBox
        '
        Me.名前TextBox.Location = New System.Drawing.Point(88, 12)
        Me.名前TextBox.Size = New System.Drawing.Size(260, 22)
        Me.名前TextBox.TabIndex = 0
        Me.会社TextBox.Location = New System.Drawing.Point(88, 42)
        Me.会社TextBox.Size = New System.Drawing.Size(260, 22)
        Me.会社TextBox.TabIndex = 1
        Me.部署TextBox.Location = New System.Drawing.Point(88, 72)
        Me.部署TextBox.Size = New System.Drawing.Size(260, 22)
        Me.部署TextBox.TabIndex = 2
        Me.役職TextBox.Location = New System.Drawing.Point(88, 102)
        Me.役職TextBox.Size = New System.Drawing.Size(260, 22)
        Me.役職TextBox.TabIndex = 3
        Me.メモTextBox.Location = New System.Drawing.Point(88, 132)
        Me.メモTextBox.Size = New System.Drawing.Size(260, 22)
        Me.メモTextBox.TabIndex = 4
        '
        '現在日時
        '
        Me.現在日時.Location = New System.Drawing.Point(12, 172)
        Me.現在日時.Name = "現在日時"
        Me.現在日時.Size = New System.Drawing.Size(170, 18)
        Me.現在日時.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(273, 168)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "変更(&S)"
        '
        'オーナー情報
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(360, 202)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Label5, Me.名前TextBox, Me.会社TextBox, Me.部署TextBox, Me.役職TextBox, Me.メモTextBox, Me.現在日時, Me.Button1})
        Me.Font = New System.Drawing.Font("MeiryoKe_UIGothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "オーナー情報"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オーナー情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents 名前TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 会社TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 部署TextBox As System.Windows.Forms.TextBox
    Friend WithEvents 役職TextBox As System.Windows.Forms.TextBox
    Friend WithEvents メモTextBox As System.Windows.Forms.TextBox
    Friend WithEvents 現在日時 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
