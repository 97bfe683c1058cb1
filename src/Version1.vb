''' <summary>
''' Shows the application's product name and its version number, both taken from the assembly info,
''' when loaded, and closes when OK is clicked.
''' </summary>
Public Class Version1

    Private Sub Version1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelName.Text = My.Application.Info.ProductName
        LabelVersion.Text = "Version " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        Me.Close()
    End Sub
End Class
