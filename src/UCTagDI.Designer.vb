<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTagDI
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
        Me.lblOFFUnitName = New System.Windows.Forms.Label
        Me.lblONUnitName = New System.Windows.Forms.Label
        Me.txtONUnitName = New System.Windows.Forms.TextBox
        Me.txtOFFUnitName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbAlarmMode = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtTagName = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbBit = New System.Windows.Forms.ComboBox
        Me.SuspendLayout()
        '
        'lblOFFUnitName
        '
        Me.lblOFFUnitName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblOFFUnitName.Location = New System.Drawing.Point(3, 64)
        Me.lblOFFUnitName.Name = "lblOFFUnitName"
        Me.lblOFFUnitName.Size = New System.Drawing.Size(74, 13)
        Me.lblOFFUnitName.TabIndex = 38
        Me.lblOFFUnitName.Text = "OFF時訊息:"
        Me.lblOFFUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblONUnitName
        '
        Me.lblONUnitName.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.lblONUnitName.Location = New System.Drawing.Point(3, 38)
        Me.lblONUnitName.Name = "lblONUnitName"
        Me.lblONUnitName.Size = New System.Drawing.Size(74, 13)
        Me.lblONUnitName.TabIndex = 37
        Me.lblONUnitName.Text = "ON時訊息:"
        Me.lblONUnitName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtONUnitName
        '
        Me.txtONUnitName.Location = New System.Drawing.Point(74, 33)
        Me.txtONUnitName.Name = "txtONUnitName"
        Me.txtONUnitName.Size = New System.Drawing.Size(84, 22)
        Me.txtONUnitName.TabIndex = 39
        '
        'txtOFFUnitName
        '
        Me.txtOFFUnitName.Location = New System.Drawing.Point(74, 59)
        Me.txtOFFUnitName.Name = "txtOFFUnitName"
        Me.txtOFFUnitName.Size = New System.Drawing.Size(84, 22)
        Me.txtOFFUnitName.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "警報觸發:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbAlarmMode
        '
        Me.cbAlarmMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbAlarmMode.FormattingEnabled = True
        Me.cbAlarmMode.Items.AddRange(New Object() {"ON", "OFF"})
        Me.cbAlarmMode.Location = New System.Drawing.Point(74, 7)
        Me.cbAlarmMode.Name = "cbAlarmMode"
        Me.cbAlarmMode.Size = New System.Drawing.Size(84, 20)
        Me.cbAlarmMode.TabIndex = 45
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label2.Location = New System.Drawing.Point(159, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 46
        Me.Label2.Text = "時觸發警報"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "資料位址:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTagName
        '
        Me.txtTagName.Location = New System.Drawing.Point(74, 85)
        Me.txtTagName.Name = "txtTagName"
        Me.txtTagName.Size = New System.Drawing.Size(84, 22)
        Me.txtTagName.TabIndex = 48
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("新細明體", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(136, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 49
        Me.Label4.Text = "Bit位址:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbBit
        '
        Me.cbBit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbBit.FormattingEnabled = True
        Me.cbBit.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15"})
        Me.cbBit.Location = New System.Drawing.Point(74, 111)
        Me.cbBit.Name = "cbBit"
        Me.cbBit.Size = New System.Drawing.Size(84, 20)
        Me.cbBit.TabIndex = 50
        '
        'UCTagDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cbBit)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTagName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbAlarmMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOFFUnitName)
        Me.Controls.Add(Me.txtONUnitName)
        Me.Controls.Add(Me.lblOFFUnitName)
        Me.Controls.Add(Me.lblONUnitName)
        Me.Name = "UCTagDI"
        Me.Size = New System.Drawing.Size(233, 143)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblOFFUnitName As System.Windows.Forms.Label
    Friend WithEvents lblONUnitName As System.Windows.Forms.Label
    Friend WithEvents txtONUnitName As System.Windows.Forms.TextBox
    Friend WithEvents txtOFFUnitName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbAlarmMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTagName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbBit As System.Windows.Forms.ComboBox

End Class
