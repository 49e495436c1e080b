''' <summary>
''' On load, fills the product label with the product name and, on a second line, the version.
''' </summary>
Public NotInheritable Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LabelProducto.Text = My.Application.Info.ProductName & Environment.NewLine & _
                             "Versión " & My.Application.Info.Version.ToString
    End Sub

End Class
