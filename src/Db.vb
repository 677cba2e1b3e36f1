Imports Npgsql

''' <summary>
''' The site's one way to the database: every page calls it the same way, with each value passed
''' as a parameter (@p0, @p1 ... in the SQL, in the order given).
''' </summary>
Public Module Db

    Public ReadOnly Property ConnectionString As String
        Get
            Return ConfigurationManager.ConnectionStrings("CRM").ConnectionString
        End Get
    End Property

    Private Function Command(connection As NpgsqlConnection, sql As String, values As Object()) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(sql, connection)
        For i = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

    ''' <summary>Rows of a query.</summary>
    Public Function Table(sql As String, ParamArray values As Object()) As DataTable
        Using connection As New NpgsqlConnection(ConnectionString)
            Dim result As New DataTable()
            Using adapter As New NpgsqlDataAdapter(Command(connection, sql, values))
                adapter.Fill(result)
            End Using
            Return result
        End Using
    End Function

    ''' <summary>The first column of the first row, or Nothing.</summary>
    Public Function Scalar(sql As String, ParamArray values As Object()) As Object
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Dim value = Command(connection, sql, values).ExecuteScalar()
            Return If(value Is DBNull.Value, Nothing, value)
        End Using
    End Function

    ''' <summary>Runs a statement; returns the rows it touched.</summary>
    Public Function Execute(sql As String, ParamArray values As Object()) As Integer
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Return Command(connection, sql, values).ExecuteNonQuery()
        End Using
    End Function

    ''' <summary>Runs statements in one transaction: all are stored or none.</summary>
    Public Sub InTransaction(work As Action(Of Func(Of String, Object(), Integer)))
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            Using tx = connection.BeginTransaction()
                work(Function(sql, values)
                         Dim cmd = Command(connection, sql, values)
                         cmd.Transaction = tx
                         Return cmd.ExecuteNonQuery()
                     End Function)
                tx.Commit()
            End Using
        End Using
    End Sub
End Module
