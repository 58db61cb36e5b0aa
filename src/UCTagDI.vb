''' <summary>
''' On load, fills the form with the selected digital tag's settings.
''' </summary>
Public Class UCTagDI

    Public SelTag As clsTag

    Private Sub UC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If SelTag.HH = 0 AndAlso SelTag.LL = 0 Then
                cbAlarmMode.Text = "ON"
            Else
                cbAlarmMode.Text = "OFF"
            End If
            txtTagName.Text = SelTag.TagName
            cbBit.Text = SelTag.Length
            ' UnitName holds OFF/ON text: "Closed/Open" sets OFF to Closed and ON to Open; with no
            ' slash, UName(1) throws and both boxes stay unset.
            Dim UName() As String = Split(SelTag.UnitName, "/")
            txtONUnitName.Text = UName(1)
            txtOFFUnitName.Text = UName(0)
        Catch ex As Exception

        End Try
    End Sub
End Class
