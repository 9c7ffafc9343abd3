Public Class frmMain

    ''' <summary>
    ''' Signs the user in before the main window is used; Cancel ends the program.
    ''' </summary>
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If frmLogin.ShowDialog() <> DialogResult.OK Then

            End

        End If

    End Sub

    Private Sub mnuReviews_Click(sender As Object, e As EventArgs) Handles mnuReviews.Click

        frmProduct.Show()

    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click

        Me.Close()

    End Sub

End Class
