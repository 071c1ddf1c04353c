''' <summary>
''' Fills its two labels on load with the product name and "Version " plus the application version,
''' and closes itself when OK is clicked.
''' </summary>
Public Class AboutBox

    Private Sub AboutBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LBL_Produkt.Text = My.Application.Info.ProductName
        LBL_Version.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub

End Class
