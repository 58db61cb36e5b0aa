''' <summary>
''' On load, copies SelTag's fields into the editing boxes, so SelTag must be set beforehand; an
''' exception, such as SelTag being Nothing, leaves later boxes unfilled.
''' </summary>
Public Class UCTagAI
    Public SelTag As clsTag

    Private Sub UC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            txtTagName.Text = SelTag.TagName
            cbDataType.Text = SelTag.DataType
            txtHH.Text = SelTag.HH
            txtLL.Text = SelTag.LL
            txtUnit.Text = SelTag.Unit
            txtUnitName.Text = SelTag.UnitName
            txtStrdecimal.Text = SelTag.strdecimal
        Catch ex As Exception

        End Try
    End Sub
End Class
