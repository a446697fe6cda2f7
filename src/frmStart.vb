''' <summary>
''' Puts the program's version string, VersioneSoftware, into the lblVersione label when the form
''' loads.
''' </summary>
Public Class frmStart

    Private Sub frmStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblVersione.Text = VersioneSoftware
    End Sub

End Class
