''' <summary>
''' Shows SelDriver's serial settings when the control loads, so SelDriver must be set first; any
''' exception, such as a short Connstr, stops filling at that step.
''' </summary>
Public Class UCComPortSet
    Public SelDriver As IDriver

    Private Sub UC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            cbComPort.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames)
            ' Keeps the saved port selectable even when the machine no longer reports it.
            If Not cbComPort.Items.Contains(SelDriver.Port) Then cbComPort.Items.Insert(0, SelDriver.Port)
            cbComPort.Text = SelDriver.Port
            txtTimeout.Text = SelDriver.TimeOut
            txtPollTime.Text = SelDriver.PollTime
            ' Connstr is "baud,parity index,data bits,stop bits index".
            Dim C() As String = Split(SelDriver.Connstr, ",")
            cbBaudRate.Text = C(0)
            cbParity.SelectedIndex = C(1)
            cbDataBits.Text = C(2)
            cbStopBits.SelectedIndex = C(3)
        Catch ex As Exception

        End Try
    End Sub
End Class
