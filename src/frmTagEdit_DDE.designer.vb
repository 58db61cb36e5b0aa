<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTagEdit_DDE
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTagEdit_DDE))
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtDescName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbDataMode = New System.Windows.Forms.ComboBox
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnDel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTagValue = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtAlarmDelayTime = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.chkSMSYN = New System.Windows.Forms.CheckBox
        Me.chkAlarmYN = New System.Windows.Forms.CheckBox
        Me.txtTagName = New System.Windows.Forms.TextBox
        Me.lblAlarmState = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 12
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(276, 376)
        Me.ListBox1.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label9.Location = New System.Drawing.Point(294, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 42
        Me.Label9.Text = "資料型態:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDescName
        '
        Me.txtDescName.Font = New System.Drawing.Font("新細明體", 10.0!)
        Me.txtDescName.Location = New System.Drawing.Point(357, 115)
        Me.txtDescName.Name = "txtDescName"
        Me.txtDescName.Size = New System.Drawing.Size(254, 23)
        Me.txtDescName.TabIndex = 39
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(294, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "警報訊息:"
        '
        'cbDataMode
        '
        Me.cbDataMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDataMode.FormattingEnabled = True
        Me.cbDataMode.Items.AddRange(New Object() {"DI", "AI"})
        Me.cbDataMode.Location = New System.Drawing.Point(357, 38)
        Me.cbDataMode.Name = "cbDataMode"
        Me.cbDataMode.Size = New System.Drawing.Size(78, 20)
        Me.cbDataMode.TabIndex = 44
        '
        'btnNew
        '
        Me.btnNew.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnNew.Location = New System.Drawing.Point(315, 365)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(75, 23)
        Me.btnNew.TabIndex = 46
        Me.btnNew.Text = "新增"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnSave.Location = New System.Drawing.Point(396, 365)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 47
        Me.btnSave.Text = "儲存"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDel
        '
        Me.btnDel.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnDel.Location = New System.Drawing.Point(477, 365)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(75, 23)
        Me.btnDel.TabIndex = 48
        Me.btnDel.Text = "刪除"
        Me.btnDel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(294, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "TagName:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTagValue
        '
        Me.lblTagValue.AutoSize = True
        Me.lblTagValue.Font = New System.Drawing.Font("新細明體", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblTagValue.ForeColor = System.Drawing.Color.Red
        Me.lblTagValue.Location = New System.Drawing.Point(359, 92)
        Me.lblTagValue.Name = "lblTagValue"
        Me.lblTagValue.Size = New System.Drawing.Size(0, 15)
        Me.lblTagValue.TabIndex = 53
        Me.lblTagValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(294, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "警報狀態:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(295, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "測點數據:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtAlarmDelayTime
        '
        Me.txtAlarmDelayTime.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAlarmDelayTime.Location = New System.Drawing.Point(357, 141)
        Me.txtAlarmDelayTime.Name = "txtAlarmDelayTime"
        Me.txtAlarmDelayTime.Size = New System.Drawing.Size(78, 22)
        Me.txtAlarmDelayTime.TabIndex = 55
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label8.Location = New System.Drawing.Point(295, 145)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "延遲判斷:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(437, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 56
        Me.Label5.Text = "秒"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Location = New System.Drawing.Point(297, 187)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(310, 172)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        '
        'chkSMSYN
        '
        Me.chkSMSYN.AutoSize = True
        Me.chkSMSYN.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.chkSMSYN.Location = New System.Drawing.Point(440, 170)
        Me.chkSMSYN.Name = "chkSMSYN"
        Me.chkSMSYN.Size = New System.Drawing.Size(78, 17)
        Me.chkSMSYN.TabIndex = 60
        Me.chkSMSYN.Text = "簡訊發送"
        Me.chkSMSYN.UseVisualStyleBackColor = True
        '
        'chkAlarmYN
        '
        Me.chkAlarmYN.AutoSize = True
        Me.chkAlarmYN.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.chkAlarmYN.Location = New System.Drawing.Point(356, 170)
        Me.chkAlarmYN.Name = "chkAlarmYN"
        Me.chkAlarmYN.Size = New System.Drawing.Size(78, 17)
        Me.chkAlarmYN.TabIndex = 59
        Me.chkAlarmYN.Text = "警報判斷"
        Me.chkAlarmYN.UseVisualStyleBackColor = True
        '
        'txtTagName
        '
        Me.txtTagName.Font = New System.Drawing.Font("新細明體", 10.0!)
        Me.txtTagName.Location = New System.Drawing.Point(356, 11)
        Me.txtTagName.Name = "txtTagName"
        Me.txtTagName.Size = New System.Drawing.Size(254, 23)
        Me.txtTagName.TabIndex = 62
        '
        'lblAlarmState
        '
        Me.lblAlarmState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlarmState.Location = New System.Drawing.Point(356, 65)
        Me.lblAlarmState.Name = "lblAlarmState"
        Me.lblAlarmState.Size = New System.Drawing.Size(34, 16)
        Me.lblAlarmState.TabIndex = 65
        '
        'frmTagEdit_DDE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(619, 407)
        Me.Controls.Add(Me.lblAlarmState)
        Me.Controls.Add(Me.txtTagName)
        Me.Controls.Add(Me.chkSMSYN)
        Me.Controls.Add(Me.chkAlarmYN)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtAlarmDelayTime)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lblTagValue)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.cbDataMode)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDescName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmTagEdit_DDE"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "測點編輯"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDescName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbDataMode As System.Windows.Forms.ComboBox
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTagValue As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAlarmDelayTime As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkSMSYN As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlarmYN As System.Windows.Forms.CheckBox
    Friend WithEvents txtTagName As System.Windows.Forms.TextBox
    Friend WithEvents lblAlarmState As System.Windows.Forms.Label
End Class
