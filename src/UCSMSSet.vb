''' <summary>
''' On load, lists the machine's serial ports and selects SelSMS's port, inserting it first if
''' missing; SelSMS must be set beforehand.
''' </summary>
Public Class UCSMSSet
    Public SelSMS As ISMS

    Private Sub UC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames)
            If Not cbPort.Items.Contains(SelSMS.Port) Then cbPort.Items.Insert(0, SelSMS.Port)
            cbPort.Text = SelSMS.Port
        Catch ex As Exception

        End Try
    End Sub
End Class
