<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlarmGroupSet_GSM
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlarmGroupSet_GSM))
        Me.txtCOMTel = New System.Windows.Forms.TextBox()
        Me.txtCOMMsg = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnSendMsg = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnSMSSet = New System.Windows.Forms.Button()
        Me.clbAlarmList = New System.Windows.Forms.CheckedListBox()
        Me.lbAlarmGroupList = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.flpTelChk = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnTelSet = New System.Windows.Forms.Button()
        Me.btnSetName = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtCOMTel
        '
        Me.txtCOMTel.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtCOMTel.Location = New System.Drawing.Point(42, 21)
        Me.txtCOMTel.Name = "txtCOMTel"
        Me.txtCOMTel.Size = New System.Drawing.Size(97, 25)
        Me.txtCOMTel.TabIndex = 37
        Me.txtCOMTel.Text = "0900123456"
        '
        'txtCOMMsg
        '
        Me.txtCOMMsg.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtCOMMsg.Location = New System.Drawing.Point(177, 21)
        Me.txtCOMMsg.Name = "txtCOMMsg"
        Me.txtCOMMsg.Size = New System.Drawing.Size(206, 25)
        Me.txtCOMMsg.TabIndex = 36
        Me.txtCOMMsg.Text = "中文測試"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label4.Location = New System.Drawing.Point(140, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(37, 15)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "訊息"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(3, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 15)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "電話"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtCOMMsg)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtCOMTel)
        Me.GroupBox1.Controls.Add(Me.btnSendMsg)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(680, 53)
        Me.GroupBox1.TabIndex = 43
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SIM卡簡訊"
        '
        'btnSendMsg
        '
        Me.btnSendMsg.Location = New System.Drawing.Point(389, 21)
        Me.btnSendMsg.Name = "btnSendMsg"
        Me.btnSendMsg.Size = New System.Drawing.Size(70, 23)
        Me.btnSendMsg.TabIndex = 40
        Me.btnSendMsg.Text = "測試簡訊"
        Me.btnSendMsg.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnSMSSet)
        Me.GroupBox2.Controls.Add(Me.clbAlarmList)
        Me.GroupBox2.Location = New System.Drawing.Point(290, 305)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 179)
        Me.GroupBox2.TabIndex = 50
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "所屬警報"
        '
        'btnSMSSet
        '
        Me.btnSMSSet.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnSMSSet.Location = New System.Drawing.Point(162, 157)
        Me.btnSMSSet.Name = "btnSMSSet"
        Me.btnSMSSet.Size = New System.Drawing.Size(69, 22)
        Me.btnSMSSet.TabIndex = 50
        Me.btnSMSSet.Text = "設定"
        Me.btnSMSSet.UseVisualStyleBackColor = True
        '
        'clbAlarmList
        '
        Me.clbAlarmList.BackColor = System.Drawing.SystemColors.Window
        Me.clbAlarmList.CheckOnClick = True
        Me.clbAlarmList.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.clbAlarmList.FormattingEnabled = True
        Me.clbAlarmList.Location = New System.Drawing.Point(7, 21)
        Me.clbAlarmList.Name = "clbAlarmList"
        Me.clbAlarmList.Size = New System.Drawing.Size(403, 136)
        Me.clbAlarmList.TabIndex = 1
        '
        'lbAlarmGroupList
        '
        Me.lbAlarmGroupList.Font = New System.Drawing.Font("微軟正黑體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lbAlarmGroupList.FormattingEnabled = True
        Me.lbAlarmGroupList.ItemHeight = 20
        Me.lbAlarmGroupList.Location = New System.Drawing.Point(12, 80)
        Me.lbAlarmGroupList.Name = "lbAlarmGroupList"
        Me.lbAlarmGroupList.Size = New System.Drawing.Size(272, 404)
        Me.lbAlarmGroupList.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(12, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "警報群組"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(285, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 16)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "名稱"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("新細明體", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.txtName.Location = New System.Drawing.Point(327, 80)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(290, 27)
        Me.txtName.TabIndex = 53
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(296, 113)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(404, 186)
        Me.TabControl1.TabIndex = 57
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.flpTelChk)
        Me.TabPage1.Controls.Add(Me.btnTelSet)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(396, 160)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "簡訊設定"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'flpTelChk
        '
        Me.flpTelChk.AutoScroll = True
        Me.flpTelChk.Dock = System.Windows.Forms.DockStyle.Top
        Me.flpTelChk.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.flpTelChk.Location = New System.Drawing.Point(3, 3)
        Me.flpTelChk.Name = "flpTelChk"
        Me.flpTelChk.Size = New System.Drawing.Size(390, 132)
        Me.flpTelChk.TabIndex = 67
        '
        'btnTelSet
        '
        Me.btnTelSet.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnTelSet.Location = New System.Drawing.Point(152, 136)
        Me.btnTelSet.Name = "btnTelSet"
        Me.btnTelSet.Size = New System.Drawing.Size(69, 22)
        Me.btnTelSet.TabIndex = 66
        Me.btnTelSet.Text = "設定"
        Me.btnTelSet.UseVisualStyleBackColor = True
        '
        'btnSetName
        '
        Me.btnSetName.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnSetName.Location = New System.Drawing.Point(620, 81)
        Me.btnSetName.Name = "btnSetName"
        Me.btnSetName.Size = New System.Drawing.Size(69, 23)
        Me.btnSetName.TabIndex = 68
        Me.btnSetName.Text = "設定"
        Me.btnSetName.UseVisualStyleBackColor = True
        '
        'frmAlarmGroupSet_GSM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 523)
        Me.Controls.Add(Me.btnSetName)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbAlarmGroupList)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAlarmGroupSet_GSM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "簡訊設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtCOMTel As System.Windows.Forms.TextBox
    Friend WithEvents txtCOMMsg As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSendMsg As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbAlarmGroupList As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents clbAlarmList As System.Windows.Forms.CheckedListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents flpTelChk As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnTelSet As System.Windows.Forms.Button
    Friend WithEvents btnSMSSet As System.Windows.Forms.Button
    Friend WithEvents btnSetName As System.Windows.Forms.Button
End Class
