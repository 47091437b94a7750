<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class User_Form
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tbx_input = New System.Windows.Forms.TextBox()
        Me.chk_ClipBoard = New System.Windows.Forms.CheckBox()
        Me.btn_Change = New System.Windows.Forms.Button()
        Me.tbx_output = New System.Windows.Forms.TextBox()
        Me.cbx_From = New System.Windows.Forms.ComboBox()
        Me.cbx_To = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'tbx_input
        '
        Me.tbx_input.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_input.Location = New System.Drawing.Point(12, 12)
        Me.tbx_input.Multiline = True
        Me.tbx_input.Name = "tbx_input"
        Me.tbx_input.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbx_input.Size = New System.Drawing.Size(555, 202)
        Me.tbx_input.TabIndex = 0
        '
        'chk_ClipBoard
        '
        Me.chk_ClipBoard.AutoSize = True
        Me.chk_ClipBoard.Location = New System.Drawing.Point(412, 226)
        Me.chk_ClipBoard.Name = "chk_ClipBoard"
        Me.chk_ClipBoard.Size = New System.Drawing.Size(74, 16)
        Me.chk_ClipBoard.TabIndex = 1
        Me.chk_ClipBoard.Text = "ClipBoard"
        Me.chk_ClipBoard.UseVisualStyleBackColor = True
        '
        'btn_Change
        '
        Me.btn_Change.Font = New System.Drawing.Font("ＤＦＰ中丸ゴシック体", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btn_Change.Location = New System.Drawing.Point(492, 219)
        Me.btn_Change.Name = "btn_Change"
        Me.btn_Change.Size = New System.Drawing.Size(75, 23)
        Me.btn_Change.TabIndex = 2
        Me.btn_Change.Text = "つくる！"
        Me.btn_Change.UseVisualStyleBackColor = True
        '
        'tbx_output
        '
        Me.tbx_output.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.tbx_output.Location = New System.Drawing.Point(12, 248)
        Me.tbx_output.Multiline = True
        Me.tbx_output.Name = "tbx_output"
        Me.tbx_output.ReadOnly = True
        Me.tbx_output.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbx_output.Size = New System.Drawing.Size(555, 202)
        Me.tbx_output.TabIndex = 3
        '
        'cbx_From
        '
        Me.cbx_From.BackColor = System.Drawing.Color.White
        Me.cbx_From.FormattingEnabled = True
        Me.cbx_From.Location = New System.Drawing.Point(50, 219)
        Me.cbx_From.Name = "cbx_From"
        Me.cbx_From.Size = New System.Drawing.Size(71, 20)
        Me.cbx_From.TabIndex = 4
        '
        'cbx_To
        '
        Me.cbx_To.FormattingEnabled = True
        Me.cbx_To.Location = New System.Drawing.Point(157, 219)
        Me.cbx_To.Name = "cbx_To"
        Me.cbx_To.Size = New System.Drawing.Size(71, 20)
        Me.cbx_To.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 219)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 12)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "From"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 222)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 12)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "From"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(133, 221)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(18, 12)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "To"
        '
        'User_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(580, 464)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbx_To)
        Me.Controls.Add(Me.cbx_From)
        Me.Controls.Add(Me.tbx_output)
        Me.Controls.Add(Me.btn_Change)
        Me.Controls.Add(Me.chk_ClipBoard)
        Me.Controls.Add(Me.tbx_input)
        Me.Name = "User_Form"
        Me.Text = "グラデっす。"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbx_input As System.Windows.Forms.TextBox
    Friend WithEvents chk_ClipBoard As System.Windows.Forms.CheckBox
    Friend WithEvents btn_Change As System.Windows.Forms.Button
    Friend WithEvents tbx_output As System.Windows.Forms.TextBox
    Friend WithEvents cbx_From As System.Windows.Forms.ComboBox
    Friend WithEvents cbx_To As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
