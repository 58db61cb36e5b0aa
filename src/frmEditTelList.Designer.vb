<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditTelList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditTelList))
        Me.btnTelSet = New System.Windows.Forms.Button
        Me.txtTel10 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtTel9 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtTel8 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTel7 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTel6 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTel5 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtTel4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtTel3 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtTel2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtTel1 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtName2 = New System.Windows.Forms.TextBox
        Me.txtName3 = New System.Windows.Forms.TextBox
        Me.txtName4 = New System.Windows.Forms.TextBox
        Me.txtName5 = New System.Windows.Forms.TextBox
        Me.txtName6 = New System.Windows.Forms.TextBox
        Me.txtName7 = New System.Windows.Forms.TextBox
        Me.txtName8 = New System.Windows.Forms.TextBox
        Me.txtName9 = New System.Windows.Forms.TextBox
        Me.txtName10 = New System.Windows.Forms.TextBox
        Me.txtName20 = New System.Windows.Forms.TextBox
        Me.txtName19 = New System.Windows.Forms.TextBox
        Me.txtName18 = New System.Windows.Forms.TextBox
        Me.txtName17 = New System.Windows.Forms.TextBox
        Me.txtName16 = New System.Windows.Forms.TextBox
        Me.txtName15 = New System.Windows.Forms.TextBox
        Me.txtName14 = New System.Windows.Forms.TextBox
        Me.txtName13 = New System.Windows.Forms.TextBox
        Me.txtName12 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtName11 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTel20 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtTel19 = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtTel18 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtTel17 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtTel16 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtTel15 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtTel14 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtTel13 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtTel12 = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.txtTel11 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtName30 = New System.Windows.Forms.TextBox
        Me.txtName29 = New System.Windows.Forms.TextBox
        Me.txtName28 = New System.Windows.Forms.TextBox
        Me.txtName27 = New System.Windows.Forms.TextBox
        Me.txtName26 = New System.Windows.Forms.TextBox
        Me.txtName25 = New System.Windows.Forms.TextBox
        Me.txtName24 = New System.Windows.Forms.TextBox
        Me.txtName23 = New System.Windows.Forms.TextBox
        Me.txtName22 = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtName21 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtTel30 = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtTel29 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtTel28 = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtTel27 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtTel26 = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtTel25 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.txtTel24 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtTel23 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtTel22 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtTel21 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btnTelSet
        '
        Me.btnTelSet.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.btnTelSet.Location = New System.Drawing.Point(282, 312)
        Me.btnTelSet.Name = "btnTelSet"
        Me.btnTelSet.Size = New System.Drawing.Size(69, 23)
        Me.btnTelSet.TabIndex = 87
        Me.btnTelSet.Text = "設定"
        Me.btnTelSet.UseVisualStyleBackColor = True
        '
        'txtTel10
        '
        Me.txtTel10.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel10.Location = New System.Drawing.Point(128, 280)
        Me.txtTel10.Name = "txtTel10"
        Me.txtTel10.Size = New System.Drawing.Size(85, 25)
        Me.txtTel10.TabIndex = 85
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label8.Location = New System.Drawing.Point(23, 284)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(21, 15)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "10"
        '
        'txtTel9
        '
        Me.txtTel9.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel9.Location = New System.Drawing.Point(128, 254)
        Me.txtTel9.Name = "txtTel9"
        Me.txtTel9.Size = New System.Drawing.Size(85, 25)
        Me.txtTel9.TabIndex = 83
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label9.Location = New System.Drawing.Point(23, 258)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 15)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "09"
        '
        'txtTel8
        '
        Me.txtTel8.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel8.Location = New System.Drawing.Point(128, 227)
        Me.txtTel8.Name = "txtTel8"
        Me.txtTel8.Size = New System.Drawing.Size(85, 25)
        Me.txtTel8.TabIndex = 81
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label10.Location = New System.Drawing.Point(23, 232)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 15)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "08"
        '
        'txtTel7
        '
        Me.txtTel7.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel7.Location = New System.Drawing.Point(128, 201)
        Me.txtTel7.Name = "txtTel7"
        Me.txtTel7.Size = New System.Drawing.Size(85, 25)
        Me.txtTel7.TabIndex = 79
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label11.Location = New System.Drawing.Point(23, 206)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(21, 15)
        Me.Label11.TabIndex = 80
        Me.Label11.Text = "07"
        '
        'txtTel6
        '
        Me.txtTel6.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel6.Location = New System.Drawing.Point(128, 175)
        Me.txtTel6.Name = "txtTel6"
        Me.txtTel6.Size = New System.Drawing.Size(85, 25)
        Me.txtTel6.TabIndex = 77
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label12.Location = New System.Drawing.Point(23, 180)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 15)
        Me.Label12.TabIndex = 78
        Me.Label12.Text = "06"
        '
        'txtTel5
        '
        Me.txtTel5.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel5.Location = New System.Drawing.Point(128, 149)
        Me.txtTel5.Name = "txtTel5"
        Me.txtTel5.Size = New System.Drawing.Size(85, 25)
        Me.txtTel5.TabIndex = 75
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label7.Location = New System.Drawing.Point(23, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 15)
        Me.Label7.TabIndex = 76
        Me.Label7.Text = "05"
        '
        'txtTel4
        '
        Me.txtTel4.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel4.Location = New System.Drawing.Point(128, 123)
        Me.txtTel4.Name = "txtTel4"
        Me.txtTel4.Size = New System.Drawing.Size(85, 25)
        Me.txtTel4.TabIndex = 73
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label5.Location = New System.Drawing.Point(23, 128)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 15)
        Me.Label5.TabIndex = 74
        Me.Label5.Text = "04"
        '
        'txtTel3
        '
        Me.txtTel3.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel3.Location = New System.Drawing.Point(128, 97)
        Me.txtTel3.Name = "txtTel3"
        Me.txtTel3.Size = New System.Drawing.Size(85, 25)
        Me.txtTel3.TabIndex = 71
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label6.Location = New System.Drawing.Point(23, 102)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 15)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "03"
        '
        'txtTel2
        '
        Me.txtTel2.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel2.Location = New System.Drawing.Point(128, 71)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(85, 25)
        Me.txtTel2.TabIndex = 69
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label13.Location = New System.Drawing.Point(23, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(21, 15)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "02"
        '
        'txtTel1
        '
        Me.txtTel1.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel1.Location = New System.Drawing.Point(128, 45)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(85, 25)
        Me.txtTel1.TabIndex = 67
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label14.Location = New System.Drawing.Point(23, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 15)
        Me.Label14.TabIndex = 68
        Me.Label14.Text = "01"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label1.Location = New System.Drawing.Point(47, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 21)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "姓名"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName1
        '
        Me.txtName1.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName1.Location = New System.Drawing.Point(47, 45)
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(79, 25)
        Me.txtName1.TabIndex = 89
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label2.Location = New System.Drawing.Point(128, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 21)
        Me.Label2.TabIndex = 90
        Me.Label2.Text = "電話"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName2
        '
        Me.txtName2.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName2.Location = New System.Drawing.Point(47, 71)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(79, 25)
        Me.txtName2.TabIndex = 91
        '
        'txtName3
        '
        Me.txtName3.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName3.Location = New System.Drawing.Point(47, 97)
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(79, 25)
        Me.txtName3.TabIndex = 92
        '
        'txtName4
        '
        Me.txtName4.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName4.Location = New System.Drawing.Point(47, 123)
        Me.txtName4.Name = "txtName4"
        Me.txtName4.Size = New System.Drawing.Size(79, 25)
        Me.txtName4.TabIndex = 93
        '
        'txtName5
        '
        Me.txtName5.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName5.Location = New System.Drawing.Point(47, 149)
        Me.txtName5.Name = "txtName5"
        Me.txtName5.Size = New System.Drawing.Size(79, 25)
        Me.txtName5.TabIndex = 94
        '
        'txtName6
        '
        Me.txtName6.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName6.Location = New System.Drawing.Point(47, 175)
        Me.txtName6.Name = "txtName6"
        Me.txtName6.Size = New System.Drawing.Size(79, 25)
        Me.txtName6.TabIndex = 95
        '
        'txtName7
        '
        Me.txtName7.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName7.Location = New System.Drawing.Point(47, 201)
        Me.txtName7.Name = "txtName7"
        Me.txtName7.Size = New System.Drawing.Size(79, 25)
        Me.txtName7.TabIndex = 96
        '
        'txtName8
        '
        Me.txtName8.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName8.Location = New System.Drawing.Point(47, 227)
        Me.txtName8.Name = "txtName8"
        Me.txtName8.Size = New System.Drawing.Size(79, 25)
        Me.txtName8.TabIndex = 97
        '
        'txtName9
        '
        Me.txtName9.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName9.Location = New System.Drawing.Point(47, 253)
        Me.txtName9.Name = "txtName9"
        Me.txtName9.Size = New System.Drawing.Size(79, 25)
        Me.txtName9.TabIndex = 98
        '
        'txtName10
        '
        Me.txtName10.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName10.Location = New System.Drawing.Point(47, 279)
        Me.txtName10.Name = "txtName10"
        Me.txtName10.Size = New System.Drawing.Size(79, 25)
        Me.txtName10.TabIndex = 99
        '
        'txtName20
        '
        Me.txtName20.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName20.Location = New System.Drawing.Point(243, 279)
        Me.txtName20.Name = "txtName20"
        Me.txtName20.Size = New System.Drawing.Size(79, 25)
        Me.txtName20.TabIndex = 131
        '
        'txtName19
        '
        Me.txtName19.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName19.Location = New System.Drawing.Point(243, 253)
        Me.txtName19.Name = "txtName19"
        Me.txtName19.Size = New System.Drawing.Size(79, 25)
        Me.txtName19.TabIndex = 130
        '
        'txtName18
        '
        Me.txtName18.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName18.Location = New System.Drawing.Point(243, 227)
        Me.txtName18.Name = "txtName18"
        Me.txtName18.Size = New System.Drawing.Size(79, 25)
        Me.txtName18.TabIndex = 129
        '
        'txtName17
        '
        Me.txtName17.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName17.Location = New System.Drawing.Point(243, 201)
        Me.txtName17.Name = "txtName17"
        Me.txtName17.Size = New System.Drawing.Size(79, 25)
        Me.txtName17.TabIndex = 128
        '
        'txtName16
        '
        Me.txtName16.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName16.Location = New System.Drawing.Point(243, 175)
        Me.txtName16.Name = "txtName16"
        Me.txtName16.Size = New System.Drawing.Size(79, 25)
        Me.txtName16.TabIndex = 127
        '
        'txtName15
        '
        Me.txtName15.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName15.Location = New System.Drawing.Point(243, 149)
        Me.txtName15.Name = "txtName15"
        Me.txtName15.Size = New System.Drawing.Size(79, 25)
        Me.txtName15.TabIndex = 126
        '
        'txtName14
        '
        Me.txtName14.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName14.Location = New System.Drawing.Point(243, 123)
        Me.txtName14.Name = "txtName14"
        Me.txtName14.Size = New System.Drawing.Size(79, 25)
        Me.txtName14.TabIndex = 125
        '
        'txtName13
        '
        Me.txtName13.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName13.Location = New System.Drawing.Point(243, 97)
        Me.txtName13.Name = "txtName13"
        Me.txtName13.Size = New System.Drawing.Size(79, 25)
        Me.txtName13.TabIndex = 124
        '
        'txtName12
        '
        Me.txtName12.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName12.Location = New System.Drawing.Point(243, 71)
        Me.txtName12.Name = "txtName12"
        Me.txtName12.Size = New System.Drawing.Size(79, 25)
        Me.txtName12.TabIndex = 123
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label3.Location = New System.Drawing.Point(324, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 21)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "電話"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName11
        '
        Me.txtName11.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName11.Location = New System.Drawing.Point(243, 45)
        Me.txtName11.Name = "txtName11"
        Me.txtName11.Size = New System.Drawing.Size(79, 25)
        Me.txtName11.TabIndex = 121
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label4.Location = New System.Drawing.Point(243, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(79, 21)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "姓名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTel20
        '
        Me.txtTel20.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel20.Location = New System.Drawing.Point(324, 280)
        Me.txtTel20.Name = "txtTel20"
        Me.txtTel20.Size = New System.Drawing.Size(85, 25)
        Me.txtTel20.TabIndex = 118
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label15.Location = New System.Drawing.Point(219, 284)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 15)
        Me.Label15.TabIndex = 119
        Me.Label15.Text = "20"
        '
        'txtTel19
        '
        Me.txtTel19.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel19.Location = New System.Drawing.Point(324, 254)
        Me.txtTel19.Name = "txtTel19"
        Me.txtTel19.Size = New System.Drawing.Size(85, 25)
        Me.txtTel19.TabIndex = 116
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label16.Location = New System.Drawing.Point(219, 258)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 15)
        Me.Label16.TabIndex = 117
        Me.Label16.Text = "19"
        '
        'txtTel18
        '
        Me.txtTel18.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel18.Location = New System.Drawing.Point(324, 227)
        Me.txtTel18.Name = "txtTel18"
        Me.txtTel18.Size = New System.Drawing.Size(85, 25)
        Me.txtTel18.TabIndex = 114
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label17.Location = New System.Drawing.Point(219, 232)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(21, 15)
        Me.Label17.TabIndex = 115
        Me.Label17.Text = "18"
        '
        'txtTel17
        '
        Me.txtTel17.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel17.Location = New System.Drawing.Point(324, 201)
        Me.txtTel17.Name = "txtTel17"
        Me.txtTel17.Size = New System.Drawing.Size(85, 25)
        Me.txtTel17.TabIndex = 112
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label18.Location = New System.Drawing.Point(219, 206)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 15)
        Me.Label18.TabIndex = 113
        Me.Label18.Text = "17"
        '
        'txtTel16
        '
        Me.txtTel16.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel16.Location = New System.Drawing.Point(324, 175)
        Me.txtTel16.Name = "txtTel16"
        Me.txtTel16.Size = New System.Drawing.Size(85, 25)
        Me.txtTel16.TabIndex = 110
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label19.Location = New System.Drawing.Point(219, 180)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 15)
        Me.Label19.TabIndex = 111
        Me.Label19.Text = "16"
        '
        'txtTel15
        '
        Me.txtTel15.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel15.Location = New System.Drawing.Point(324, 149)
        Me.txtTel15.Name = "txtTel15"
        Me.txtTel15.Size = New System.Drawing.Size(85, 25)
        Me.txtTel15.TabIndex = 108
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label20.Location = New System.Drawing.Point(219, 154)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 15)
        Me.Label20.TabIndex = 109
        Me.Label20.Text = "15"
        '
        'txtTel14
        '
        Me.txtTel14.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel14.Location = New System.Drawing.Point(324, 123)
        Me.txtTel14.Name = "txtTel14"
        Me.txtTel14.Size = New System.Drawing.Size(85, 25)
        Me.txtTel14.TabIndex = 106
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label21.Location = New System.Drawing.Point(219, 128)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(21, 15)
        Me.Label21.TabIndex = 107
        Me.Label21.Text = "14"
        '
        'txtTel13
        '
        Me.txtTel13.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel13.Location = New System.Drawing.Point(324, 97)
        Me.txtTel13.Name = "txtTel13"
        Me.txtTel13.Size = New System.Drawing.Size(85, 25)
        Me.txtTel13.TabIndex = 104
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label22.Location = New System.Drawing.Point(219, 102)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 15)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "13"
        '
        'txtTel12
        '
        Me.txtTel12.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel12.Location = New System.Drawing.Point(324, 71)
        Me.txtTel12.Name = "txtTel12"
        Me.txtTel12.Size = New System.Drawing.Size(85, 25)
        Me.txtTel12.TabIndex = 102
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label23.Location = New System.Drawing.Point(219, 75)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(21, 15)
        Me.Label23.TabIndex = 103
        Me.Label23.Text = "12"
        '
        'txtTel11
        '
        Me.txtTel11.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel11.Location = New System.Drawing.Point(324, 45)
        Me.txtTel11.Name = "txtTel11"
        Me.txtTel11.Size = New System.Drawing.Size(85, 25)
        Me.txtTel11.TabIndex = 100
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label24.Location = New System.Drawing.Point(219, 50)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(21, 15)
        Me.Label24.TabIndex = 101
        Me.Label24.Text = "11"
        '
        'txtName30
        '
        Me.txtName30.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName30.Location = New System.Drawing.Point(440, 279)
        Me.txtName30.Name = "txtName30"
        Me.txtName30.Size = New System.Drawing.Size(79, 25)
        Me.txtName30.TabIndex = 163
        '
        'txtName29
        '
        Me.txtName29.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName29.Location = New System.Drawing.Point(440, 253)
        Me.txtName29.Name = "txtName29"
        Me.txtName29.Size = New System.Drawing.Size(79, 25)
        Me.txtName29.TabIndex = 162
        '
        'txtName28
        '
        Me.txtName28.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName28.Location = New System.Drawing.Point(440, 227)
        Me.txtName28.Name = "txtName28"
        Me.txtName28.Size = New System.Drawing.Size(79, 25)
        Me.txtName28.TabIndex = 161
        '
        'txtName27
        '
        Me.txtName27.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName27.Location = New System.Drawing.Point(440, 201)
        Me.txtName27.Name = "txtName27"
        Me.txtName27.Size = New System.Drawing.Size(79, 25)
        Me.txtName27.TabIndex = 160
        '
        'txtName26
        '
        Me.txtName26.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName26.Location = New System.Drawing.Point(440, 175)
        Me.txtName26.Name = "txtName26"
        Me.txtName26.Size = New System.Drawing.Size(79, 25)
        Me.txtName26.TabIndex = 159
        '
        'txtName25
        '
        Me.txtName25.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName25.Location = New System.Drawing.Point(440, 149)
        Me.txtName25.Name = "txtName25"
        Me.txtName25.Size = New System.Drawing.Size(79, 25)
        Me.txtName25.TabIndex = 158
        '
        'txtName24
        '
        Me.txtName24.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName24.Location = New System.Drawing.Point(440, 123)
        Me.txtName24.Name = "txtName24"
        Me.txtName24.Size = New System.Drawing.Size(79, 25)
        Me.txtName24.TabIndex = 157
        '
        'txtName23
        '
        Me.txtName23.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName23.Location = New System.Drawing.Point(440, 97)
        Me.txtName23.Name = "txtName23"
        Me.txtName23.Size = New System.Drawing.Size(79, 25)
        Me.txtName23.TabIndex = 156
        '
        'txtName22
        '
        Me.txtName22.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName22.Location = New System.Drawing.Point(440, 71)
        Me.txtName22.Name = "txtName22"
        Me.txtName22.Size = New System.Drawing.Size(79, 25)
        Me.txtName22.TabIndex = 155
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label25.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label25.Location = New System.Drawing.Point(521, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(85, 21)
        Me.Label25.TabIndex = 154
        Me.Label25.Text = "電話"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtName21
        '
        Me.txtName21.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtName21.Location = New System.Drawing.Point(440, 45)
        Me.txtName21.Name = "txtName21"
        Me.txtName21.Size = New System.Drawing.Size(79, 25)
        Me.txtName21.TabIndex = 153
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label26.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label26.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label26.Location = New System.Drawing.Point(440, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 21)
        Me.Label26.TabIndex = 152
        Me.Label26.Text = "姓名"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtTel30
        '
        Me.txtTel30.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel30.Location = New System.Drawing.Point(521, 280)
        Me.txtTel30.Name = "txtTel30"
        Me.txtTel30.Size = New System.Drawing.Size(85, 25)
        Me.txtTel30.TabIndex = 150
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label27.Location = New System.Drawing.Point(416, 284)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(21, 15)
        Me.Label27.TabIndex = 151
        Me.Label27.Text = "30"
        '
        'txtTel29
        '
        Me.txtTel29.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel29.Location = New System.Drawing.Point(521, 254)
        Me.txtTel29.Name = "txtTel29"
        Me.txtTel29.Size = New System.Drawing.Size(85, 25)
        Me.txtTel29.TabIndex = 148
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label28.Location = New System.Drawing.Point(416, 258)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(21, 15)
        Me.Label28.TabIndex = 149
        Me.Label28.Text = "29"
        '
        'txtTel28
        '
        Me.txtTel28.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel28.Location = New System.Drawing.Point(521, 227)
        Me.txtTel28.Name = "txtTel28"
        Me.txtTel28.Size = New System.Drawing.Size(85, 25)
        Me.txtTel28.TabIndex = 146
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label29.Location = New System.Drawing.Point(416, 232)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(21, 15)
        Me.Label29.TabIndex = 147
        Me.Label29.Text = "28"
        '
        'txtTel27
        '
        Me.txtTel27.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel27.Location = New System.Drawing.Point(521, 201)
        Me.txtTel27.Name = "txtTel27"
        Me.txtTel27.Size = New System.Drawing.Size(85, 25)
        Me.txtTel27.TabIndex = 144
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label30.Location = New System.Drawing.Point(416, 206)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(21, 15)
        Me.Label30.TabIndex = 145
        Me.Label30.Text = "27"
        '
        'txtTel26
        '
        Me.txtTel26.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel26.Location = New System.Drawing.Point(521, 175)
        Me.txtTel26.Name = "txtTel26"
        Me.txtTel26.Size = New System.Drawing.Size(85, 25)
        Me.txtTel26.TabIndex = 142
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label31.Location = New System.Drawing.Point(416, 180)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(21, 15)
        Me.Label31.TabIndex = 143
        Me.Label31.Text = "26"
        '
        'txtTel25
        '
        Me.txtTel25.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel25.Location = New System.Drawing.Point(521, 149)
        Me.txtTel25.Name = "txtTel25"
        Me.txtTel25.Size = New System.Drawing.Size(85, 25)
        Me.txtTel25.TabIndex = 140
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label32.Location = New System.Drawing.Point(416, 154)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(21, 15)
        Me.Label32.TabIndex = 141
        Me.Label32.Text = "25"
        '
        'txtTel24
        '
        Me.txtTel24.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel24.Location = New System.Drawing.Point(521, 123)
        Me.txtTel24.Name = "txtTel24"
        Me.txtTel24.Size = New System.Drawing.Size(85, 25)
        Me.txtTel24.TabIndex = 138
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label33.Location = New System.Drawing.Point(416, 128)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(21, 15)
        Me.Label33.TabIndex = 139
        Me.Label33.Text = "24"
        '
        'txtTel23
        '
        Me.txtTel23.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel23.Location = New System.Drawing.Point(521, 97)
        Me.txtTel23.Name = "txtTel23"
        Me.txtTel23.Size = New System.Drawing.Size(85, 25)
        Me.txtTel23.TabIndex = 136
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label34.Location = New System.Drawing.Point(416, 102)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(21, 15)
        Me.Label34.TabIndex = 137
        Me.Label34.Text = "23"
        '
        'txtTel22
        '
        Me.txtTel22.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel22.Location = New System.Drawing.Point(521, 71)
        Me.txtTel22.Name = "txtTel22"
        Me.txtTel22.Size = New System.Drawing.Size(85, 25)
        Me.txtTel22.TabIndex = 134
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label35.Location = New System.Drawing.Point(416, 75)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(21, 15)
        Me.Label35.TabIndex = 135
        Me.Label35.Text = "22"
        '
        'txtTel21
        '
        Me.txtTel21.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.txtTel21.Location = New System.Drawing.Point(521, 45)
        Me.txtTel21.Name = "txtTel21"
        Me.txtTel21.Size = New System.Drawing.Size(85, 25)
        Me.txtTel21.TabIndex = 132
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("新細明體", 11.0!)
        Me.Label36.Location = New System.Drawing.Point(416, 50)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(21, 15)
        Me.Label36.TabIndex = 133
        Me.Label36.Text = "21"
        '
        'frmEditTelList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 339)
        Me.Controls.Add(Me.txtName30)
        Me.Controls.Add(Me.txtName29)
        Me.Controls.Add(Me.txtName28)
        Me.Controls.Add(Me.txtName27)
        Me.Controls.Add(Me.txtName26)
        Me.Controls.Add(Me.txtName25)
        Me.Controls.Add(Me.txtName24)
        Me.Controls.Add(Me.txtName23)
        Me.Controls.Add(Me.txtName22)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtName21)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtTel30)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.txtTel29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.txtTel28)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtTel27)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.txtTel26)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtTel25)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.txtTel24)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtTel23)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.txtTel22)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.txtTel21)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.txtName20)
        Me.Controls.Add(Me.txtName19)
        Me.Controls.Add(Me.txtName18)
        Me.Controls.Add(Me.txtName17)
        Me.Controls.Add(Me.txtName16)
        Me.Controls.Add(Me.txtName15)
        Me.Controls.Add(Me.txtName14)
        Me.Controls.Add(Me.txtName13)
        Me.Controls.Add(Me.txtName12)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtName11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTel20)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtTel19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTel18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtTel17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtTel16)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtTel15)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtTel14)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtTel13)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtTel12)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.txtTel11)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtName10)
        Me.Controls.Add(Me.txtName9)
        Me.Controls.Add(Me.txtName8)
        Me.Controls.Add(Me.txtName7)
        Me.Controls.Add(Me.txtName6)
        Me.Controls.Add(Me.txtName5)
        Me.Controls.Add(Me.txtName4)
        Me.Controls.Add(Me.txtName3)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtName1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnTelSet)
        Me.Controls.Add(Me.txtTel10)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtTel9)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtTel8)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtTel7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtTel6)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtTel5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtTel4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTel3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTel2)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtTel1)
        Me.Controls.Add(Me.Label14)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditTelList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "電話設定"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnTelSet As System.Windows.Forms.Button
    Friend WithEvents txtTel10 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtTel9 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTel8 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTel7 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtTel6 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTel5 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtTel4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtTel3 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtTel2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTel1 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents txtName3 As System.Windows.Forms.TextBox
    Friend WithEvents txtName4 As System.Windows.Forms.TextBox
    Friend WithEvents txtName5 As System.Windows.Forms.TextBox
    Friend WithEvents txtName6 As System.Windows.Forms.TextBox
    Friend WithEvents txtName7 As System.Windows.Forms.TextBox
    Friend WithEvents txtName8 As System.Windows.Forms.TextBox
    Friend WithEvents txtName9 As System.Windows.Forms.TextBox
    Friend WithEvents txtName10 As System.Windows.Forms.TextBox
    Friend WithEvents txtName20 As System.Windows.Forms.TextBox
    Friend WithEvents txtName19 As System.Windows.Forms.TextBox
    Friend WithEvents txtName18 As System.Windows.Forms.TextBox
    Friend WithEvents txtName17 As System.Windows.Forms.TextBox
    Friend WithEvents txtName16 As System.Windows.Forms.TextBox
    Friend WithEvents txtName15 As System.Windows.Forms.TextBox
    Friend WithEvents txtName14 As System.Windows.Forms.TextBox
    Friend WithEvents txtName13 As System.Windows.Forms.TextBox
    Friend WithEvents txtName12 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtName11 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTel20 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTel19 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTel18 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtTel17 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtTel16 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTel15 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtTel14 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtTel13 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTel12 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtTel11 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtName30 As System.Windows.Forms.TextBox
    Friend WithEvents txtName29 As System.Windows.Forms.TextBox
    Friend WithEvents txtName28 As System.Windows.Forms.TextBox
    Friend WithEvents txtName27 As System.Windows.Forms.TextBox
    Friend WithEvents txtName26 As System.Windows.Forms.TextBox
    Friend WithEvents txtName25 As System.Windows.Forms.TextBox
    Friend WithEvents txtName24 As System.Windows.Forms.TextBox
    Friend WithEvents txtName23 As System.Windows.Forms.TextBox
    Friend WithEvents txtName22 As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtName21 As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtTel30 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtTel29 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtTel28 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtTel27 As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtTel26 As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtTel25 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtTel24 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtTel23 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtTel22 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTel21 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
End Class
