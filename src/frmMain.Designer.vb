<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.結束ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.連線設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.簡訊設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.測點記錄設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.測點設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.tsEditTelList = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.事件警報記錄報表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.結束ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlTop = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.tsslblDriver = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssConnState = New System.Windows.Forms.ToolStripStatusLabel
        Me.TXRXState = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssSMSType = New System.Windows.Forms.ToolStripStatusLabel
        Me.tssConnMsg = New System.Windows.Forms.ToolStripStatusLabel
        Me.dgvTagList = New System.Windows.Forms.DataGridView
        Me.TagID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CmdID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TagName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UnitName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataMode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HH = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LL = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Length = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TagValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.歷史資料報表ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.pnlTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgvTagList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.結束ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(99, 26)
        '
        '結束ToolStripMenuItem
        '
        Me.結束ToolStripMenuItem.Name = "結束ToolStripMenuItem"
        Me.結束ToolStripMenuItem.Size = New System.Drawing.Size(98, 22)
        Me.結束ToolStripMenuItem.Text = "結束"
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "DataLog"
        Me.NotifyIcon1.Visible = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.測點設定ToolStripMenuItem, Me.ToolStripMenuItem1, Me.tsEditTelList, Me.ToolStripMenuItem2, Me.結束ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(959, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.連線設定ToolStripMenuItem, Me.ToolStripMenuItem4, Me.簡訊設定ToolStripMenuItem, Me.測點記錄設定ToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(67, 20)
        Me.ToolStripMenuItem3.Text = "系統設定"
        '
        '連線設定ToolStripMenuItem
        '
        Me.連線設定ToolStripMenuItem.Name = "連線設定ToolStripMenuItem"
        Me.連線設定ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.連線設定ToolStripMenuItem.Text = "連線設定"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(152, 22)
        Me.ToolStripMenuItem4.Text = "通訊命令編輯"
        '
        '簡訊設定ToolStripMenuItem
        '
        Me.簡訊設定ToolStripMenuItem.Name = "簡訊設定ToolStripMenuItem"
        Me.簡訊設定ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.簡訊設定ToolStripMenuItem.Text = "簡訊設定"
        '
        '測點記錄設定ToolStripMenuItem
        '
        Me.測點記錄設定ToolStripMenuItem.Name = "測點記錄設定ToolStripMenuItem"
        Me.測點記錄設定ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.測點記錄設定ToolStripMenuItem.Text = "測點記錄設定"
        '
        '測點設定ToolStripMenuItem
        '
        Me.測點設定ToolStripMenuItem.Name = "測點設定ToolStripMenuItem"
        Me.測點設定ToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.測點設定ToolStripMenuItem.Text = "測點設定"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(91, 20)
        Me.ToolStripMenuItem1.Text = "簡訊群組設定"
        '
        'tsEditTelList
        '
        Me.tsEditTelList.Name = "tsEditTelList"
        Me.tsEditTelList.Size = New System.Drawing.Size(67, 20)
        Me.tsEditTelList.Text = "電話設定"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.事件警報記錄報表ToolStripMenuItem, Me.歷史資料報表ToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(67, 20)
        Me.ToolStripMenuItem2.Text = "各式報表"
        '
        '事件警報記錄報表ToolStripMenuItem
        '
        Me.事件警報記錄報表ToolStripMenuItem.Name = "事件警報記錄報表ToolStripMenuItem"
        Me.事件警報記錄報表ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.事件警報記錄報表ToolStripMenuItem.Text = "事件/警報記錄報表"
        '
        '結束ToolStripMenuItem1
        '
        Me.結束ToolStripMenuItem1.Name = "結束ToolStripMenuItem1"
        Me.結束ToolStripMenuItem1.Size = New System.Drawing.Size(43, 20)
        Me.結束ToolStripMenuItem1.Text = "結束"
        '
        'pnlTop
        '
        Me.pnlTop.BackColor = System.Drawing.Color.White
        Me.pnlTop.Controls.Add(Me.MenuStrip1)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(959, 29)
        Me.pnlTop.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.StatusStrip1)
        Me.Panel1.Controls.Add(Me.dgvTagList)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 29)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(959, 546)
        Me.Panel1.TabIndex = 2
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslblDriver, Me.tssConnState, Me.TXRXState, Me.tssSMSType, Me.tssConnMsg})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 524)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(959, 22)
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsslblDriver
        '
        Me.tsslblDriver.Name = "tsslblDriver"
        Me.tsslblDriver.Size = New System.Drawing.Size(131, 17)
        Me.tsslblDriver.Text = "ToolStripStatusLabel1"
        '
        'tssConnState
        '
        Me.tssConnState.BackColor = System.Drawing.Color.Red
        Me.tssConnState.Name = "tssConnState"
        Me.tssConnState.Size = New System.Drawing.Size(31, 17)
        Me.tssConnState.Text = "離線"
        '
        'TXRXState
        '
        Me.TXRXState.BackColor = System.Drawing.Color.Green
        Me.TXRXState.Name = "TXRXState"
        Me.TXRXState.Size = New System.Drawing.Size(22, 17)
        Me.TXRXState.Text = "TX"
        '
        'tssSMSType
        '
        Me.tssSMSType.Name = "tssSMSType"
        Me.tssSMSType.Size = New System.Drawing.Size(131, 17)
        Me.tssSMSType.Text = "ToolStripStatusLabel1"
        '
        'tssConnMsg
        '
        Me.tssConnMsg.Name = "tssConnMsg"
        Me.tssConnMsg.Size = New System.Drawing.Size(0, 17)
        '
        'dgvTagList
        '
        Me.dgvTagList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvTagList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TagID, Me.CmdID, Me.TagName, Me.DescName, Me.UnitName, Me.DataMode, Me.HH, Me.LL, Me.DataType, Me.Length, Me.TagValue})
        Me.dgvTagList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvTagList.Location = New System.Drawing.Point(0, 0)
        Me.dgvTagList.Name = "dgvTagList"
        Me.dgvTagList.RowTemplate.Height = 24
        Me.dgvTagList.Size = New System.Drawing.Size(959, 546)
        Me.dgvTagList.TabIndex = 8
        '
        'TagID
        '
        Me.TagID.DataPropertyName = "TagID"
        Me.TagID.HeaderText = "TagID"
        Me.TagID.Name = "TagID"
        Me.TagID.Width = 50
        '
        'CmdID
        '
        Me.CmdID.HeaderText = "CmdID"
        Me.CmdID.Name = "CmdID"
        Me.CmdID.Width = 50
        '
        'TagName
        '
        Me.TagName.DataPropertyName = "TagName"
        Me.TagName.HeaderText = "Register"
        Me.TagName.Name = "TagName"
        Me.TagName.Width = 50
        '
        'DescName
        '
        Me.DescName.DataPropertyName = "DescName"
        Me.DescName.HeaderText = "Desc"
        Me.DescName.Name = "DescName"
        Me.DescName.Width = 200
        '
        'UnitName
        '
        Me.UnitName.DataPropertyName = "UnitName"
        Me.UnitName.HeaderText = "UnitName"
        Me.UnitName.Name = "UnitName"
        Me.UnitName.Width = 80
        '
        'DataMode
        '
        Me.DataMode.DataPropertyName = "DataMode"
        Me.DataMode.HeaderText = "DataMode"
        Me.DataMode.Name = "DataMode"
        Me.DataMode.Width = 60
        '
        'HH
        '
        Me.HH.HeaderText = "HH"
        Me.HH.Name = "HH"
        Me.HH.Width = 50
        '
        'LL
        '
        Me.LL.HeaderText = "LL"
        Me.LL.Name = "LL"
        Me.LL.Width = 50
        '
        'DataType
        '
        Me.DataType.HeaderText = "DataType"
        Me.DataType.Name = "DataType"
        Me.DataType.Width = 80
        '
        'Length
        '
        Me.Length.HeaderText = "Length"
        Me.Length.Name = "Length"
        Me.Length.Width = 40
        '
        'TagValue
        '
        Me.TagValue.DataPropertyName = "TagValue"
        Me.TagValue.HeaderText = "TagValue"
        Me.TagValue.Name = "TagValue"
        '
        '歷史資料報表ToolStripMenuItem
        '
        Me.歷史資料報表ToolStripMenuItem.Name = "歷史資料報表ToolStripMenuItem"
        Me.歷史資料報表ToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.歷史資料報表ToolStripMenuItem.Text = "歷史資料報表"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(959, 575)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DataLog"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgvTagList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 結束ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents 測點設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlTop As System.Windows.Forms.Panel
    Friend WithEvents 結束ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 事件警報記錄報表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 連線設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 簡訊設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslblDriver As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssSMSType As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvTagList As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tssConnState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tssConnMsg As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsEditTelList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 測點記錄設定ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TXRXState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TagID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CmdID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnitName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataMode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HH As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LL As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Length As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TagValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents 歷史資料報表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
