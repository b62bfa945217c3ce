' Stand-in for System.Data.OracleClient and its Oracle server, which cannot be had here:
' the same names hand on to Npgsql, against the local PostgreSQL server that stubs/db.sh starts.
Imports Npgsql

Public Class OracleConnection
    Friend ReadOnly Connection As NpgsqlConnection

    Public Sub New(ByVal connectionString As String)
        Connection = New NpgsqlConnection(connectionString)
    End Sub
End Class

Public Class OracleDataAdapter
    Private ReadOnly Adapter As NpgsqlDataAdapter

    Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OracleConnection)
        Adapter = New NpgsqlDataAdapter(selectCommandText, selectConnection.Connection)
    End Sub

    Public Function Fill(ByVal dataSet As DataSet) As Integer
        Return Adapter.Fill(dataSet)
    End Function
End Class
