<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMenu))
        Me.btnStart = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnShokuzai = New System.Windows.Forms.Button
        Me.btnCook = New System.Windows.Forms.Button
        Me.btnKumiawase = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnStart
        '
        Me.btnStart.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnStart.ForeColor = System.Drawing.Color.Blue
        Me.btnStart.Location = New System.Drawing.Point(84, 43)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(178, 39)
        Me.btnStart.TabIndex = 7
        Me.btnStart.Text = "あるもの de クッキング"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(49, 319)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "2008 fentedex All Right Reserved."
        '
        'btnShokuzai
        '
        Me.btnShokuzai.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnShokuzai.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnShokuzai.Location = New System.Drawing.Point(84, 155)
        Me.btnShokuzai.Name = "btnShokuzai"
        Me.btnShokuzai.Size = New System.Drawing.Size(178, 39)
        Me.btnShokuzai.TabIndex = 13
        Me.btnShokuzai.Text = "食材名データ管理"
        Me.btnShokuzai.UseVisualStyleBackColor = True
        '
        'btnCook
        '
        Me.btnCook.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnCook.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnCook.Location = New System.Drawing.Point(84, 200)
        Me.btnCook.Name = "btnCook"
        Me.btnCook.Size = New System.Drawing.Size(178, 39)
        Me.btnCook.TabIndex = 14
        Me.btnCook.Text = "料理名データ管理"
        Me.btnCook.UseVisualStyleBackColor = True
        '
        'btnKumiawase
        '
        Me.btnKumiawase.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnKumiawase.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnKumiawase.Location = New System.Drawing.Point(84, 245)
        Me.btnKumiawase.Name = "btnKumiawase"
        Me.btnKumiawase.Size = New System.Drawing.Size(178, 39)
        Me.btnKumiawase.TabIndex = 15
        Me.btnKumiawase.Text = "料理組合せデータ管理"
        Me.btnKumiawase.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(71, 133)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(205, 19)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "★☆　データ管理　☆★"
        '
        'frmMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(347, 370)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnKumiawase)
        Me.Controls.Add(Me.btnCook)
        Me.Controls.Add(Me.btnShokuzai)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnStart)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMenu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "あるもの de クッキング"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnStart As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnShokuzai As System.Windows.Forms.Button
    Friend WithEvents btnCook As System.Windows.Forms.Button
    Friend WithEvents btnKumiawase As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
