''' <summary>
''' The test database behind the SQL Server stand-in: users of the tests' own, and reads to check rows.
''' </summary>
Friend Module Db
    Public Const ConnectionString As String = "Data Source=127.0.0.1,1433;Initial Catalog=syrovel_test;User ID=syrovel;Password=syrovel"

    ''' <summary>
    ''' Adds an operator with a unique id and returns the id.
    ''' </summary>
    Public Function AddUser(haslo As String, wygasa As Integer, dataZmiany As Object) As String
        Dim id = "t" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Execute("INSERT INTO uzytkownicy (identyfikator, haslo, grupa, nazwa, data_utworzenia, data_zmiany, konto_systemowe, wygasa) " &
                "VALUES (@p0, @p1, 0, @p2, @p3, @p4, 0, @p5)", id, haslo, "Test " & id, Now, If(dataZmiany, DBNull.Value), wygasa)
        Return id
    End Function

    Public Sub RemoveUser(id As String)
        Execute("DELETE FROM uzytkownicy WHERE identyfikator=@p0", id)
    End Sub

    ''' <summary>
    ''' The first row of the query as column name → value, or Nothing.
    ''' </summary>
    Public Function Row(sql As String, ParamArray values() As Object) As Dictionary(Of String, Object)
        Return Rows(sql, values).FirstOrDefault()
    End Function

    Public Function Rows(sql As String, ParamArray values() As Object) As List(Of Dictionary(Of String, Object))
        Dim result As New List(Of Dictionary(Of String, Object))
        Using con As New SqlConnection(ConnectionString), com = Command(con, sql, values)
            con.Open()
            Using dr = com.ExecuteReader()
                While dr.Read()
                    Dim r As New Dictionary(Of String, Object)
                    For i = 0 To dr.FieldCount - 1
                        r(dr.GetName(i)) = dr(i)
                    Next
                    result.Add(r)
                End While
            End Using
        End Using
        Return result
    End Function

    Public Sub Execute(sql As String, ParamArray values() As Object)
        Using con As New SqlConnection(ConnectionString), com = Command(con, sql, values)
            con.Open()
            com.ExecuteNonQuery()
        End Using
    End Sub

    Private Function Command(con As SqlConnection, sql As String, values() As Object) As SqlCommand
        Dim com As New SqlCommand(sql, con)
        For i = 0 To values.Length - 1
            com.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return com
    End Function
End Module
