''' <summary>
''' The session values that the calling program sets before it opens a screen, and the one way
''' the screens reach the database that dsnCompType and dsnCompStr name.
''' </summary>
Public Module modGlobal
    Public sComponentPath, sMenudesc, sCompName, sUserId, sAccess As String
    Public sFindctrlcode, scompnameprint, dsnCompType, dsnCompStr As String
    Public sIsErrors As Double

    ''' <summary>
    ''' Opens a connection to the database. Only MySQL's dialect (MariaDB or MySQL) is served.
    ''' </summary>
    Private Function OpenConnection(ByVal CompType As String, ByVal CompStr As String) As MySqlConnection
        If UCase(Trim(CompType)) <> "MYSQL" Then
            Throw New NotSupportedException("Database type '" & CompType & "' is not supported")
        End If
        Dim conn As New MySqlConnection(CompStr)
        conn.Open()
        Return conn
    End Function

    Private Function MakeCommand(ByVal conn As MySqlConnection, ByVal query As String, ByVal values() As Object) As MySqlCommand
        Dim cmd As New MySqlCommand(query, conn)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Return cmd
    End Function

    Private Function FillTable(ByVal dt As DataTable, ByVal CompType As String, ByVal CompStr As String, ByVal query As String, ByVal values() As Object) As DataTable
        Using conn As MySqlConnection = OpenConnection(CompType, CompStr)
            Using da As New MySqlDataAdapter(MakeCommand(conn, query, values))
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    ''' <summary>
    ''' Returns the rows of the query behind a leading column rowid that numbers them 1, 2, 3...
    ''' </summary>
    Public Function getdataseq(ByVal CompType As String, ByVal CompStr As String, ByVal query As String) As DataTable
        Dim dt As New DataTable
        With dt.Columns.Add("rowid", GetType(Integer))
            .AutoIncrement = True
            .AutoIncrementSeed = 1
        End With
        Return FillTable(dt, CompType, CompStr, query, New Object() {})
    End Function

    ''' <summary>
    ''' Returns the rows of the query, with its values bound to @p0, @p1, ... in order.
    ''' </summary>
    Public Function getdata(ByVal CompType As String, ByVal CompStr As String, ByVal query As String, ByVal ParamArray values() As Object) As DataTable
        Return FillTable(New DataTable, CompType, CompStr, query, values)
    End Function

    ''' <summary>
    ''' Runs an insert, update or delete with its values bound as getdata binds them, and returns
    ''' the number of rows it changed.
    ''' </summary>
    Public Function execdata(ByVal CompType As String, ByVal CompStr As String, ByVal query As String, ByVal ParamArray values() As Object) As Integer
        Using conn As MySqlConnection = OpenConnection(CompType, CompStr)
            Return MakeCommand(conn, query, values).ExecuteNonQuery()
        End Using
    End Function
End Module
