' Stand-in for the Jet (Access) OLE DB provider, which can't be had here (Mono's System.Data.OleDb
' throws NotImplementedException). Only the members that the program calls. It hands the work to
' SQLite through Mono.Data.Sqlite and keeps what the callers rely on from Jet: the database is the
' file that "Data Source=" names; ? parameters bind by position, whatever their names and types;
' InStr(start, text, find) as in Jet SQL; "EXECUTE name" runs a saved query, kept in the table
' SavedQueries, whose @p1, @p2 ... are the parameters in the order they were added.
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        VarChar = 200
    End Enum

    Public Class OleDbParameter
        Public ParameterName As String
        Public OleDbType As OleDbType
        Public Value As Object
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim parameter As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
            Add(parameter)
            Return parameter
        End Function
    End Class

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetInStr))
        End Sub

        Public Sub New(ByVal connectionString As String)
            Dim source As String = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase).Groups(1).Value
            Sqlite = New SqliteConnection("Data Source=" & source)
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub

        Public Sub Close()
            Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbCommand
        Public CommandText As String
        Public Connection As OleDbConnection
        Public ReadOnly Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal commandText As String)
            Me.CommandText = commandText
        End Sub

        Friend Function ToSqlite() As SqliteCommand
            Dim sql As String = CommandText
            Dim saved As Match = Regex.Match(sql, "^\s*EXECUTE\s+(\w+)\s*;?\s*$", RegexOptions.IgnoreCase)
            If saved.Success Then
                Dim lookup As New SqliteCommand("SELECT Body FROM SavedQueries WHERE Name = @name", Connection.Sqlite)
                lookup.Parameters.Add(New SqliteParameter("@name", saved.Groups(1).Value))
                sql = CStr(lookup.ExecuteScalar())
            Else
                Dim position As Integer = 0
                sql = Regex.Replace(sql, "\?", Function(m As Match)
                                                   position = position + 1
                                                   Return "@p" & position
                                               End Function)
            End If
            Dim command As New SqliteCommand(sql, Connection.Sqlite)
            For i As Integer = 0 To Parameters.Count - 1
                If sql.Contains("@p" & (i + 1)) Then command.Parameters.Add(New SqliteParameter("@p" & (i + 1), Parameters(i).Value))
            Next
            Return command
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(ToSqlite().ExecuteReader(behavior))
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return ToSqlite().ExecuteNonQuery()
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly m_reader As SqliteDataReader

        Friend Sub New(ByVal reader As SqliteDataReader)
            m_reader = reader
        End Sub

        Public Function Read() As Boolean
            Return m_reader.Read()
        End Function

        ''' <summary>
        ''' Throws on NULL, as OLE DB does.
        ''' </summary>
        Public Function GetString(ByVal ordinal As Integer) As String
            If m_reader.IsDBNull(ordinal) Then Throw New InvalidCastException("Specified cast is not valid.")
            Return CStr(m_reader.GetValue(ordinal))
        End Function
    End Class

    Public Class OleDbDataAdapter
        Public SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText)
            SelectCommand.Connection = selectConnection
        End Sub

        ''' <summary>
        ''' Opens the connection, fills the table of that name with the rows in the query's column
        ''' order, and closes the connection again.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            SelectCommand.Connection.Open()
            Try
                Return New SqliteDataAdapter(SelectCommand.ToSqlite()).Fill(dataSet, srcTable)
            Finally
                SelectCommand.Connection.Close()
            End Try
        End Function
    End Class

    ''' <summary>
    ''' Jet's InStr(start, text, find): the 1-based position of find in text from start, 0 when it is
    ''' absent, compared without regard to case.
    ''' </summary>
    <SqliteFunction(Name:="InStr", Arguments:=3, FuncType:=FunctionType.Scalar)> _
    Public Class JetInStr
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            If IsDBNull(args(1)) Or IsDBNull(args(2)) Then Return DBNull.Value
            Return InStr(CInt(args(0)), CStr(args(1)), CStr(args(2)), CompareMethod.Text)
        End Function
    End Class

End Namespace
