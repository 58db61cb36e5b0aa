''' <summary>
''' On load, shows alarm mode "ON" when SelTag's HH and LL are both zero, else "OFF". It splits
''' UnitName on "/", with the second part as the ON unit and the first as the OFF unit. Any
''' exception is swallowed, such as a UnitName with no "/".
''' </summary>
Public Class UCTagDI_DDE
    Public SelTag As clsTag

    Private Sub UC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If SelTag.HH = 0 AndAlso SelTag.LL = 0 Then
                cbAlarmMode.Text = "ON"
            Else
                cbAlarmMode.Text = "OFF"
            End If

            Dim Tmp() As String = Split(SelTag.UnitName, "/")
            txtONUnitName.Text = Tmp(1)
            txtOFFUnitName.Text = Tmp(0)

        Catch ex As Exception

        End Try
    End Sub
End Class
