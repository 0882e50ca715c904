''' <summary>
''' Shows the product name and version from the application's assembly information in a label when
''' loaded, and closes on OK.
''' </summary>
Public Class AboutMiredex

    Private Sub AboutMiredex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LblVersion.Text = My.Application.Info.ProductName & " バージョン " & My.Application.Info.Version.ToString
    End Sub

    Private Sub BtOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtOK.Click
        Me.Close()
    End Sub

End Class
