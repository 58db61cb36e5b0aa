<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTagAI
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTagName = New System.Windows.Forms.TextBox
        Me.lblPort = New System.Windows.Forms.Label
        Me.txtHH = New System.Windows.Forms.TextBox
        Me.lblConnstr = New System.Windows.Forms.Label
        Me.txtLL = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbDataType = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtUnit = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtUnitName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtStrdecimal = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(-3, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "資料位址:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTagName
        '
        Me.txtTagName.Location = New System.Drawing.Point(77, 6)
        Me.txtTagName.Name = "txtTagName"
        Me.txtTagName.Size = New System.Drawing.Size(62, 22)
        Me.txtTagName.TabIndex = 1
        '
        'lblPort
        '
        Me.lblPort.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblPort.Location = New System.Drawing.Point(-3, 34)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(80, 18)
        Me.lblPort.TabIndex = 2
        Me.lblPort.Text = "警報上限值:"
        Me.lblPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHH
        '
        Me.txtHH.Location = New System.Drawing.Point(77, 32)
        Me.txtHH.Name = "txtHH"
        Me.txtHH.Size = New System.Drawing.Size(62, 22)
        Me.txtHH.TabIndex = 3
        '
        'lblConnstr
        '
        Me.lblConnstr.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblConnstr.Location = New System.Drawing.Point(-3, 60)
        Me.lblConnstr.Name = "lblConnstr"
        Me.lblConnstr.Size = New System.Drawing.Size(80, 18)
        Me.lblConnstr.TabIndex = 4
        Me.lblConnstr.Text = "警報下限值:"
        Me.lblConnstr.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLL
        '
        Me.txtLL.Location = New System.Drawing.Point(77, 58)
        Me.txtLL.Name = "txtLL"
        Me.txtLL.Size = New System.Drawing.Size(62, 22)
        Me.txtLL.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(-3, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 18)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "資料型態:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbDataType
        '
        Me.cbDataType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDataType.FormattingEnabled = True
        Me.cbDataType.Items.AddRange(New Object() {"UInt16", "Int16", "UInt32", "Int32", "Float", "Float Inverse"})
        Me.cbDataType.Location = New System.Drawing.Point(77, 84)
        Me.cbDataType.Name = "cbDataType"
        Me.cbDataType.Size = New System.Drawing.Size(100, 20)
        Me.cbDataType.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(139, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 18)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "單位:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnit
        '
        Me.txtUnit.Location = New System.Drawing.Point(219, 6)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(62, 22)
        Me.txtUnit.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label5.Location = New System.Drawing.Point(139, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 18)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "單位名稱:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUnitName
        '
        Me.txtUnitName.Location = New System.Drawing.Point(219, 32)
        Me.txtUnitName.Name = "txtUnitName"
        Me.txtUnitName.Size = New System.Drawing.Size(62, 22)
        Me.txtUnitName.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(139, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "小數點位數:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtStrdecimal
        '
        Me.txtStrdecimal.Location = New System.Drawing.Point(219, 58)
        Me.txtStrdecimal.Name = "txtStrdecimal"
        Me.txtStrdecimal.Size = New System.Drawing.Size(62, 22)
        Me.txtStrdecimal.TabIndex = 13
        '
        'UCTagAI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtStrdecimal)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtUnitName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtUnit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbDataType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtLL)
        Me.Controls.Add(Me.lblConnstr)
        Me.Controls.Add(Me.txtHH)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.txtTagName)
        Me.Controls.Add(Me.Label1)
        Me.Name = "UCTagAI"
        Me.Size = New System.Drawing.Size(289, 140)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTagName As System.Windows.Forms.TextBox
    Friend WithEvents lblPort As System.Windows.Forms.Label
    Friend WithEvents txtHH As System.Windows.Forms.TextBox
    Friend WithEvents lblConnstr As System.Windows.Forms.Label
    Friend WithEvents txtLL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbDataType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUnit As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtStrdecimal As System.Windows.Forms.TextBox

End Class
