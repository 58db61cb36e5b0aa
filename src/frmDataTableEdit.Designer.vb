<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDataTableEdit
    Inherits System.Windows.Forms.Form

    'Form 覆寫 Dispose 以清除元件清單。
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

    '為 Windows Form 設計工具的必要項
    Private components As System.ComponentModel.IContainer

    '注意: 以下為 Windows Form 設計工具所需的程序
    '可以使用 Windows Form 設計工具進行修改。
    '請不要使用程式碼編輯器進行修改。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDataTableEdit))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnTagSet = New System.Windows.Forms.Button()
        Me.btnSetRecCycle = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRecCycle = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRebuildField = New System.Windows.Forms.Button()
        Me.dgvTagList = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.紀錄 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DescName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.YN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvTagList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgvTagList)
        Me.GroupBox2.Controls.Add(Me.btnRebuildField)
        Me.GroupBox2.Controls.Add(Me.btnTagSet)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 48)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(434, 463)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "紀錄測點"
        '
        'btnTagSet
        '
        Me.btnTagSet.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnTagSet.Location = New System.Drawing.Point(132, 435)
        Me.btnTagSet.Name = "btnTagSet"
        Me.btnTagSet.Size = New System.Drawing.Size(69, 22)
        Me.btnTagSet.TabIndex = 50
        Me.btnTagSet.Text = "設定"
        Me.btnTagSet.UseVisualStyleBackColor = True
        '
        'btnSetRecCycle
        '
        Me.btnSetRecCycle.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnSetRecCycle.Location = New System.Drawing.Point(237, 9)
        Me.btnSetRecCycle.Name = "btnSetRecCycle"
        Me.btnSetRecCycle.Size = New System.Drawing.Size(69, 23)
        Me.btnSetRecCycle.TabIndex = 68
        Me.btnSetRecCycle.Text = "設定"
        Me.btnSetRecCycle.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "紀錄週期"
        '
        'txtRecCycle
        '
        Me.txtRecCycle.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtRecCycle.Location = New System.Drawing.Point(90, 6)
        Me.txtRecCycle.Name = "txtRecCycle"
        Me.txtRecCycle.Size = New System.Drawing.Size(73, 27)
        Me.txtRecCycle.TabIndex = 53
        Me.txtRecCycle.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(165, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 16)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "分(1~59)"
        '
        'btnRebuildField
        '
        Me.btnRebuildField.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnRebuildField.Location = New System.Drawing.Point(207, 435)
        Me.btnRebuildField.Name = "btnRebuildField"
        Me.btnRebuildField.Size = New System.Drawing.Size(87, 22)
        Me.btnRebuildField.TabIndex = 51
        Me.btnRebuildField.Text = "欄位重整"
        Me.btnRebuildField.UseVisualStyleBackColor = True
        '
        'dgvTagList
        '
        Me.dgvTagList.AllowUserToAddRows = False
        Me.dgvTagList.AllowUserToDeleteRows = False
        Me.dgvTagList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTagList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.紀錄, Me.DescName, Me.YN})
        Me.dgvTagList.Location = New System.Drawing.Point(6, 21)
        Me.dgvTagList.Name = "dgvTagList"
        Me.dgvTagList.RowTemplate.Height = 24
        Me.dgvTagList.Size = New System.Drawing.Size(424, 410)
        Me.dgvTagList.TabIndex = 71
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Width = 40
        '
        '紀錄
        '
        Me.紀錄.HeaderText = "紀錄"
        Me.紀錄.Name = "紀錄"
        Me.紀錄.Width = 50
        '
        'DescName
        '
        Me.DescName.HeaderText = "DescName"
        Me.DescName.Name = "DescName"
        Me.DescName.ReadOnly = True
        Me.DescName.Width = 200
        '
        'YN
        '
        Me.YN.HeaderText = "OK"
        Me.YN.Name = "YN"
        Me.YN.ReadOnly = True
        Me.YN.Width = 40
        '
        'frmDataTableEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(458, 523)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnSetRecCycle)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtRecCycle)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDataTableEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "測點記錄設定"
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgvTagList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTagSet As System.Windows.Forms.Button
    Friend WithEvents btnSetRecCycle As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRecCycle As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRebuildField As System.Windows.Forms.Button
    Friend WithEvents dgvTagList As System.Windows.Forms.DataGridView
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 紀錄 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DescName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents YN As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
