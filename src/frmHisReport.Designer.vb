<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHisReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHisReport))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.cbRange = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.rbMin = New System.Windows.Forms.RadioButton
        Me.rbAvg = New System.Windows.Forms.RadioButton
        Me.rbMax = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbRptType = New System.Windows.Forms.ComboBox
        Me.DTPEDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnSearch = New System.Windows.Forms.Button
        Me.DTPSDate = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.MyTree = New System.Windows.Forms.TreeView
        Me.rpview = New Microsoft.Reporting.WinForms.ReportViewer
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.cbRange)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.DTPEDate)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.btnSearch)
        Me.Panel1.Controls.Add(Me.DTPSDate)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1112, 59)
        Me.Panel1.TabIndex = 2
        '
        'cbRange
        '
        Me.cbRange.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRange.FormattingEnabled = True
        Me.cbRange.Items.AddRange(New Object() {"1分", "5分", "10分", "30分", "60分", "1日", "1月"})
        Me.cbRange.Location = New System.Drawing.Point(351, 24)
        Me.cbRange.Name = "cbRange"
        Me.cbRange.Size = New System.Drawing.Size(65, 20)
        Me.cbRange.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(318, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 39
        Me.Label3.Text = "刻度:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbMin)
        Me.GroupBox3.Controls.Add(Me.rbAvg)
        Me.GroupBox3.Controls.Add(Me.rbMax)
        Me.GroupBox3.Location = New System.Drawing.Point(422, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 44)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "運算"
        '
        'rbMin
        '
        Me.rbMin.AutoSize = True
        Me.rbMin.Location = New System.Drawing.Point(126, 20)
        Me.rbMin.Name = "rbMin"
        Me.rbMin.Size = New System.Drawing.Size(59, 16)
        Me.rbMin.TabIndex = 31
        Me.rbMin.Text = "最小值"
        Me.rbMin.UseVisualStyleBackColor = True
        '
        'rbAvg
        '
        Me.rbAvg.AutoSize = True
        Me.rbAvg.Location = New System.Drawing.Point(71, 20)
        Me.rbAvg.Name = "rbAvg"
        Me.rbAvg.Size = New System.Drawing.Size(59, 16)
        Me.rbAvg.TabIndex = 30
        Me.rbAvg.Text = "平均值"
        Me.rbAvg.UseVisualStyleBackColor = True
        '
        'rbMax
        '
        Me.rbMax.AutoSize = True
        Me.rbMax.Checked = True
        Me.rbMax.Location = New System.Drawing.Point(15, 20)
        Me.rbMax.Name = "rbMax"
        Me.rbMax.Size = New System.Drawing.Size(59, 16)
        Me.rbMax.TabIndex = 29
        Me.rbMax.TabStop = True
        Me.rbMax.Text = "最大值"
        Me.rbMax.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbRptType)
        Me.GroupBox2.Location = New System.Drawing.Point(628, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(138, 44)
        Me.GroupBox2.TabIndex = 37
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "報表類型"
        '
        'cbRptType
        '
        Me.cbRptType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbRptType.FormattingEnabled = True
        Me.cbRptType.Items.AddRange(New Object() {"數值報表", "趨勢圖報表"})
        Me.cbRptType.Location = New System.Drawing.Point(6, 16)
        Me.cbRptType.Name = "cbRptType"
        Me.cbRptType.Size = New System.Drawing.Size(121, 20)
        Me.cbRptType.TabIndex = 29
        '
        'DTPEDate
        '
        Me.DTPEDate.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.DTPEDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEDate.Location = New System.Drawing.Point(194, 24)
        Me.DTPEDate.Name = "DTPEDate"
        Me.DTPEDate.Size = New System.Drawing.Size(122, 22)
        Me.DTPEDate.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(161, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "結束:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(772, 22)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(52, 23)
        Me.btnSearch.TabIndex = 32
        Me.btnSearch.Text = "查詢"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'DTPSDate
        '
        Me.DTPSDate.CustomFormat = "yyyy/MM/dd HH:mm"
        Me.DTPSDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPSDate.Location = New System.Drawing.Point(38, 24)
        Me.DTPSDate.Name = "DTPSDate"
        Me.DTPSDate.Size = New System.Drawing.Size(122, 22)
        Me.DTPSDate.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(5, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "開始:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 59)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1112, 520)
        Me.Panel2.TabIndex = 4
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel4)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.rpview)
        Me.SplitContainer1.Size = New System.Drawing.Size(1112, 520)
        Me.SplitContainer1.SplitterDistance = 226
        Me.SplitContainer1.TabIndex = 4
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.MyTree)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(226, 520)
        Me.Panel4.TabIndex = 5
        '
        'MyTree
        '
        Me.MyTree.CheckBoxes = True
        Me.MyTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyTree.Location = New System.Drawing.Point(0, 0)
        Me.MyTree.Name = "MyTree"
        Me.MyTree.ShowNodeToolTips = True
        Me.MyTree.Size = New System.Drawing.Size(226, 520)
        Me.MyTree.TabIndex = 3
        Me.MyTree.Tag = "1"
        '
        'rpview
        '
        Me.rpview.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.rpview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rpview.Location = New System.Drawing.Point(0, 0)
        Me.rpview.Name = "rpview"
        Me.rpview.Size = New System.Drawing.Size(882, 520)
        Me.rpview.TabIndex = 29
        Me.rpview.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.PageWidth
        '
        'frmHisReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1112, 579)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmHisReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "測點數據報表"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbRptType As System.Windows.Forms.ComboBox
    Friend WithEvents DTPEDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents DTPSDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents rpview As Microsoft.Reporting.WinForms.ReportViewer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMin As System.Windows.Forms.RadioButton
    Friend WithEvents rbAvg As System.Windows.Forms.RadioButton
    Friend WithEvents rbMax As System.Windows.Forms.RadioButton
    Friend WithEvents cbRange As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents MyTree As System.Windows.Forms.TreeView
End Class
