<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCook
    Inherits System.Windows.Forms.Form

    'Form is overriding Dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lvwCook = New System.Windows.Forms.ListView
        Me.ColumnHeader0 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.txtBikou = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblItiran = New System.Windows.Forms.Label
        Me.txtItiran = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lvwCook
        '
        Me.lvwCook.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader0, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvwCook.FullRowSelect = True
        Me.lvwCook.HideSelection = False
        Me.lvwCook.Location = New System.Drawing.Point(12, 12)
        Me.lvwCook.Name = "lvwCook"
        Me.lvwCook.Size = New System.Drawing.Size(504, 362)
        Me.lvwCook.TabIndex = 0
        Me.lvwCook.UseCompatibleStateImageBehavior = False
        Me.lvwCook.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader0
        '
        Me.ColumnHeader0.Text = "数"
        Me.ColumnHeader0.Width = 30
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "料理名"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "食材"
        Me.ColumnHeader2.Width = 200
        '
        'txtBikou
        '
        Me.txtBikou.BackColor = System.Drawing.Color.White
        Me.txtBikou.Location = New System.Drawing.Point(15, 395)
        Me.txtBikou.Multiline = True
        Me.txtBikou.Name = "txtBikou"
        Me.txtBikou.ReadOnly = True
        Me.txtBikou.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBikou.Size = New System.Drawing.Size(504, 58)
        Me.txtBikou.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 377)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "備考："
        '
        'lblItiran
        '
        Me.lblItiran.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblItiran.Location = New System.Drawing.Point(522, 12)
        Me.lblItiran.Name = "lblItiran"
        Me.lblItiran.Size = New System.Drawing.Size(180, 30)
        Me.lblItiran.TabIndex = 3
        '
        'txtItiran
        '
        Me.txtItiran.BackColor = System.Drawing.Color.White
        Me.txtItiran.Location = New System.Drawing.Point(525, 45)
        Me.txtItiran.Multiline = True
        Me.txtItiran.Name = "txtItiran"
        Me.txtItiran.ReadOnly = True
        Me.txtItiran.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtItiran.Size = New System.Drawing.Size(177, 408)
        Me.txtItiran.TabIndex = 4
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(320, 468)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmCook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(714, 505)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.txtItiran)
        Me.Controls.Add(Me.lblItiran)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBikou)
        Me.Controls.Add(Me.lvwCook)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCook"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "料理方法"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lvwCook As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtBikou As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblItiran As System.Windows.Forms.Label
    Friend WithEvents txtItiran As System.Windows.Forms.TextBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
