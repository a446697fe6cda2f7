Public Class frmPrincipale

    Private Sub frmPrincipale_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = VersioneSoftware
    End Sub

    Private Sub frmPrincipale_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Main's message pump never ends by itself, so closing the main window ends the program.
        End
    End Sub

End Class
