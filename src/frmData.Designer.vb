<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmData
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmData))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.cboCook = New System.Windows.Forms.ComboBox()
        Me.cboShokuzai = New System.Windows.Forms.ComboBox()
        Me.cboBunrui = New System.Windows.Forms.ComboBox()
        Me.btnAll = New System.Windows.Forms.Button()
        Me.optCook = New System.Windows.Forms.RadioButton()
        Me.optShokuzai = New System.Windows.Forms.RadioButton()
        Me.lblBunrui = New System.Windows.Forms.Label()
        Me.btnFilter = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.dgvData = New System.Windows.Forms.DataGridView()
        Me.Panel1.SuspendLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(70, 16)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "決定"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.cboCook)
        Me.Panel1.Controls.Add(Me.cboShokuzai)
        Me.Panel1.Controls.Add(Me.cboBunrui)
        Me.Panel1.Controls.Add(Me.btnAll)
        Me.Panel1.Controls.Add(Me.optCook)
        Me.Panel1.Controls.Add(Me.optShokuzai)
        Me.Panel1.Controls.Add(Me.lblBunrui)
        Me.Panel1.Controls.Add(Me.btnFilter)
        Me.Panel1.Controls.Add(Me.btnCancel)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 501)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(784, 51)
        Me.Panel1.TabIndex = 2
        '
        'cboCook
        '
        Me.cboCook.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCook.FormattingEnabled = True
        Me.cboCook.Location = New System.Drawing.Point(414, 18)
        Me.cboCook.MaxDropDownItems = 50
        Me.cboCook.Name = "cboCook"
        Me.cboCook.Size = New System.Drawing.Size(196, 20)
        Me.cboCook.TabIndex = 14
        Me.cboCook.Visible = False
        '
        'cboShokuzai
        '
        Me.cboShokuzai.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboShokuzai.FormattingEnabled = True
        Me.cboShokuzai.Location = New System.Drawing.Point(414, 18)
        Me.cboShokuzai.MaxDropDownItems = 50
        Me.cboShokuzai.Name = "cboShokuzai"
        Me.cboShokuzai.Size = New System.Drawing.Size(196, 20)
        Me.cboShokuzai.TabIndex = 13
        Me.cboShokuzai.Visible = False
        '
        'cboBunrui
        '
        Me.cboBunrui.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBunrui.FormattingEnabled = True
        Me.cboBunrui.Location = New System.Drawing.Point(414, 18)
        Me.cboBunrui.MaxDropDownItems = 50
        Me.cboBunrui.Name = "cboBunrui"
        Me.cboBunrui.Size = New System.Drawing.Size(196, 20)
        Me.cboBunrui.TabIndex = 12
        Me.cboBunrui.Visible = False
        '
        'btnAll
        '
        Me.btnAll.Location = New System.Drawing.Point(697, 16)
        Me.btnAll.Name = "btnAll"
        Me.btnAll.Size = New System.Drawing.Size(75, 23)
        Me.btnAll.TabIndex = 11
        Me.btnAll.Text = "全表示"
        Me.btnAll.UseVisualStyleBackColor = True
        Me.btnAll.Visible = False
        '
        'optCook
        '
        Me.optCook.AutoSize = True
        Me.optCook.Location = New System.Drawing.Point(361, 28)
        Me.optCook.Name = "optCook"
        Me.optCook.Size = New System.Drawing.Size(47, 16)
        Me.optCook.TabIndex = 7
        Me.optCook.Text = "料理"
        Me.optCook.UseVisualStyleBackColor = True
        Me.optCook.Visible = False
        '
        'optShokuzai
        '
        Me.optShokuzai.AutoSize = True
        Me.optShokuzai.Checked = True
        Me.optShokuzai.Location = New System.Drawing.Point(361, 10)
        Me.optShokuzai.Name = "optShokuzai"
        Me.optShokuzai.Size = New System.Drawing.Size(47, 16)
        Me.optShokuzai.TabIndex = 6
        Me.optShokuzai.TabStop = True
        Me.optShokuzai.Text = "食材"
        Me.optShokuzai.UseVisualStyleBackColor = True
        Me.optShokuzai.Visible = False
        '
        'lblBunrui
        '
        Me.lblBunrui.AutoSize = True
        Me.lblBunrui.Location = New System.Drawing.Point(379, 21)
        Me.lblBunrui.Name = "lblBunrui"
        Me.lblBunrui.Size = New System.Drawing.Size(29, 12)
        Me.lblBunrui.TabIndex = 5
        Me.lblBunrui.Text = "分類"
        Me.lblBunrui.Visible = False
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(616, 16)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(75, 23)
        Me.btnFilter.TabIndex = 4
        Me.btnFilter.Text = "抽出"
        Me.btnFilter.UseVisualStyleBackColor = True
        Me.btnFilter.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(214, 16)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "取り消し"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'dgvData
        '
        Me.dgvData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvData.Location = New System.Drawing.Point(0, 0)
        Me.dgvData.Name = "dgvData"
        Me.dgvData.RowTemplate.Height = 21
        Me.dgvData.Size = New System.Drawing.Size(784, 501)
        Me.dgvData.TabIndex = 3
        '
        'frmData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(784, 552)
        Me.Controls.Add(Me.dgvData)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmData"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "データ管理"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.dgvData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgvData As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents optCook As System.Windows.Forms.RadioButton
    Friend WithEvents optShokuzai As System.Windows.Forms.RadioButton
    Friend WithEvents lblBunrui As System.Windows.Forms.Label
    Friend WithEvents btnAll As System.Windows.Forms.Button
    Friend WithEvents cboBunrui As System.Windows.Forms.ComboBox
    Friend WithEvents cboCook As System.Windows.Forms.ComboBox
    Friend WithEvents cboShokuzai As System.Windows.Forms.ComboBox

End Class
