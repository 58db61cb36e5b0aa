Public Class UCSMSSet
    Public SelSMS As ISMS

    Private Sub UC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' GSM takes only the modem's port; Send2BEM takes server port, server IP and DepEng.
            Dim GSM As Boolean = (SelSMS.SMSType = "GSM")
            cbPort.Visible = GSM
            txtPort.Visible = Not GSM
            lblConnstr.Visible = Not GSM
            txtConnstr.Visible = Not GSM
            lblDep.Visible = Not GSM
            txtDep.Visible = Not GSM
            cbPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames)
            If Not cbPort.Items.Contains(SelSMS.Port) Then cbPort.Items.Insert(0, SelSMS.Port)
            cbPort.Text = SelSMS.Port
            txtPort.Text = SelSMS.Port
            txtConnstr.Text = SelSMS.Connstr
            txtDep.Text = DepEng
        Catch ex As Exception

        End Try
    End Sub
End Class
