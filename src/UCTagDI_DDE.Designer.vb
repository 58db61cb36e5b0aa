<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UCTagDI_DDE
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblOFFUnitName = New System.Windows.Forms.Label
        Me.lblONUnitName = New System.Windows.Forms.Label
        Me.txtONUnitName = New System.Windows.Forms.TextBox
        Me.txtOFFUnitName = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbAlarmMode = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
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
        'UCTagDI_DDE
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.cbAlarmMode)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtOFFUnitName)
        Me.Controls.Add(Me.txtONUnitName)
        Me.Controls.Add(Me.lblOFFUnitName)
        Me.Controls.Add(Me.lblONUnitName)
        Me.Name = "UCTagDI_DDE"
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
End Class
