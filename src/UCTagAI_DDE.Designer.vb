<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTagAI_DDE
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
        Me.lblConnstr = New System.Windows.Forms.Label
        Me.lblPort = New System.Windows.Forms.Label
        Me.txtHH = New System.Windows.Forms.TextBox
        Me.txtLL = New System.Windows.Forms.TextBox
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtStrdecimal = New System.Windows.Forms.TextBox
        Me.txtUnitName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'lblConnstr
        '
        Me.lblConnstr.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblConnstr.Location = New System.Drawing.Point(-3, 62)
        Me.lblConnstr.Name = "lblConnstr"
        Me.lblConnstr.Size = New System.Drawing.Size(80, 13)
        Me.lblConnstr.TabIndex = 38
        Me.lblConnstr.Text = "警報下限值:"
        Me.lblConnstr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblPort.Location = New System.Drawing.Point(-3, 36)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(80, 13)
        Me.lblPort.TabIndex = 37
        Me.lblPort.Text = "警報上限值:"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHH
        '
        Me.txtHH.Location = New System.Drawing.Point(77, 32)
        Me.txtHH.Name = "txtHH"
        Me.txtHH.Size = New System.Drawing.Size(62, 22)
        Me.txtHH.TabIndex = 39
        '
        'txtLL
        '
        Me.txtLL.Location = New System.Drawing.Point(77, 58)
        Me.txtLL.Name = "txtLL"
        Me.txtLL.Size = New System.Drawing.Size(62, 22)
        Me.txtLL.TabIndex = 40
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(219, 6)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(62, 22)
        Me.txtUnit.TabIndex = 56
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(147, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "單位:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStrdecimal
        '
        Me.txtStrdecimal.Location = New System.Drawing.Point(219, 58)
        Me.txtStrdecimal.Name = "txtStrdecimal"
        Me.txtStrdecimal.Size = New System.Drawing.Size(62, 22)
        Me.txtStrdecimal.TabIndex = 54
        '
        'txtUnitName
        '
        Me.txtUnitName.Location = New System.Drawing.Point(219, 32)
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.Size = New System.Drawing.Size(62, 22)
        Me.txtUnitName.TabIndex = 53
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(139, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "小數點位數:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(139, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 51
        Me.Label5.Text = "單位名稱:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'UCTagAI_DDE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.txtStrdecimal)
        Me.Controls.Add(Me.txtUnitName)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtLL)
        Me.Controls.Add(Me.txtHH)
        Me.Controls.Add(Me.lblConnstr)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.Label2)
        Me.Name = "UCTagAI_DDE"
        Me.Size = New System.Drawing.Size(289, 112)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblConnstr As System.Windows.Forms.Label
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtHH As System.Windows.Forms.TextBox
    Friend WithEvents txtLL As System.Windows.Forms.TextBox
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtStrdecimal As System.Windows.Forms.TextBox
    Friend WithEvents txtUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
