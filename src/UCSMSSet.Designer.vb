<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCSMSSet
    Inherits System.Windows.Forms.UserControl

    'UserControl 覆寫 Dispose 以清除元件清單。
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
        Me.lblPort = New System.Windows.Forms.Label
        Me.cbPort = New System.Windows.Forms.ComboBox
        Me.txtPort = New System.Windows.Forms.TextBox
        Me.txtConnstr = New System.Windows.Forms.TextBox
        Me.txtDep = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblPort.Location = New System.Drawing.Point(3, 4)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(90, 18)
        Me.lblPort.TabIndex = 0
        Me.lblPort.Text = "通訊埠:"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbPort
        '
        Me.cbPort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDown
        Me.cbPort.FormattingEnabled = True
        Me.cbPort.Location = New System.Drawing.Point(96, 3)
        Me.cbPort.Name = "cbPort"
        Me.cbPort.Size = New System.Drawing.Size(120, 20)
        Me.cbPort.TabIndex = 1
        '
        'txtPort
        '
        Me.txtPort.Location = New System.Drawing.Point(96, 2)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Size = New System.Drawing.Size(120, 22)
        Me.txtPort.TabIndex = 2
        Me.txtPort.Visible = False
        '
        'txtConnstr
        '
        Me.txtConnstr.Location = New System.Drawing.Point(96, 26)
        Me.txtConnstr.Name = "txtConnstr"
        Me.txtConnstr.Size = New System.Drawing.Size(120, 22)
        Me.txtConnstr.TabIndex = 4
        Me.txtConnstr.Visible = False
        '
        'txtDep
        '
        Me.txtDep.Location = New System.Drawing.Point(96, 50)
        Me.txtDep.Name = "txtDep"
        Me.txtDep.Size = New System.Drawing.Size(120, 22)
        Me.txtDep.TabIndex = 6
        Me.txtDep.Visible = False
        '
        'UCSMSSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtDep)
        Me.Controls.Add(Me.txtConnstr)
        Me.Controls.Add(Me.txtPort)
        Me.Controls.Add(Me.cbPort)
        Me.Controls.Add(Me.lblPort)
        Me.Name = "UCSMSSet"
        Me.Size = New System.Drawing.Size(245, 76)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents cbPort As System.Windows.Forms.ComboBox
    Friend WithEvents txtPort As System.Windows.Forms.TextBox
    Friend WithEvents txtConnstr As System.Windows.Forms.TextBox
    Friend WithEvents txtDep As System.Windows.Forms.TextBox

End Class
