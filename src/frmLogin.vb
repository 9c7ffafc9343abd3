Imports MySql.Data.MySqlClient

Public Class frmLogin

    ''' <summary>
    ''' Checks the username and password against the users table. On success frmMain keeps the
    ''' user's name (the capturer), user type and department, and the dialog closes with OK.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If txtUsername.Text = "" Or txtPassword.Text = "" Then

            MsgBox("Please enter username and password", vbExclamation, "Sign in")
            Exit Sub

        End If

        Try

            ConnDB()

            cmd = New MySqlCommand("SELECT usertype, department FROM users WHERE username = @username AND password = @password", conn)
            cmd.Parameters.AddWithValue("@username", txtUsername.Text)
            cmd.Parameters.AddWithValue("@password", txtPassword.Text)
            dr = cmd.ExecuteReader

            If dr.Read Then

                frmMain.lblUser.Text = txtUsername.Text
                frmMain.lblUserType.Text = dr("usertype")
                frmMain.lblDepart.Text = dr("department")
                Me.DialogResult = DialogResult.OK

            Else

                MsgBox("Invalid username or password", vbExclamation, "Sign in")

            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        Finally

            conn.Close()

        End Try

    End Sub

End Class
