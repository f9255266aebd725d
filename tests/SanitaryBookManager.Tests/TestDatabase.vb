Imports MySql.Data.MySqlClient
Imports Sanitary_Book_Manager

''' <summary>
''' For the database tests: the program's global database on this machine (setup.sh loads the schema),
''' reached as the program reaches it, through Module1.GetConnectionString.
''' </summary>
Public Module TestDatabase

    Public Sub UseLocalServer()
        Sanitary_Book_Manager.My.Settings.GlobalServer = "127.0.0.1"
        Module1.IsLocalDatabase = False
    End Sub

    ''' <summary>Runs one statement with @p0, @p1, ... and returns its first value.</summary>
    Public Function Execute(sql As String, ParamArray values As Object()) As Object
        UseLocalServer()
        Using conn As New MySqlConnection(Module1.GetConnectionString())
            conn.Open()
            Using cmd As New MySqlCommand(sql, conn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>An examination of the book (protocol P-1) with its microbiology: nose, stool and parasites negative, the
    ''' throat as given.</summary>
    Public Function Examination(bookId As Integer, throatResult As String) As Integer
        Dim examId = CInt(Execute("INSERT INTO sanitary_examinations (health_book_id, examination_date, protocol_number) VALUES (@p0, CURDATE(), 'P-1'); SELECT LAST_INSERT_ID();", bookId))
        Execute("INSERT INTO sanitary_microbiology (examination_id, nose_result, throat_result, stool_culture_result, parasites_result) VALUES (@p0, 'Negative', @p1, 'Negative', 'Negative')", examId, throatResult)
        Return examId
    End Function

End Module

''' <summary>A user row of the test's own (password hashed as the program hashes it), deleted on Dispose.</summary>
Public Class TestUser
    Implements IDisposable

    Public Const Password As String = "Test-password-1"
    Public ReadOnly Email As String = "test-" & Guid.NewGuid().ToString("N") & "@example.test"
    Public ReadOnly Id As Integer

    Public Sub New()
        Id = CInt(Execute("INSERT INTO users (email, password, full_name) VALUES (@p0, @p1, 'Test User'); SELECT LAST_INSERT_ID();",
                          Email, Module1.HashPassword(Password)))
    End Sub

    ''' <summary>Makes the user a group of its own and signs it in as the program does (user, group, display name).</summary>
    Public Sub SignInWithAGroupOfItsOwn()
        Execute("UPDATE users SET group_id = id WHERE id = @p0", Id)
        Module1.LoggedInUserID = Id
        Module1.LoggedInGroupID = Id
        Module2.LoggedInDisplayName = "Test User"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Execute("DELETE FROM users WHERE id = @p0", Id)
    End Sub

End Class
