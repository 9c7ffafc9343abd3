Imports MySql.Data.MySqlClient

Module modDB

    Public conn As MySqlConnection
    Public cmd As MySqlCommand
    Public dr As MySqlDataReader
    Public sqL As String

    ''' <summary>
    ''' Opens conn to the local briterel database as the program's own user (db/briterel.sql).
    ''' </summary>
    Sub ConnDB()

        conn = New MySqlConnection("server=localhost;user id=briterel;password=briterel;database=briterel")
        conn.Open()

    End Sub

End Module
