Imports System.Data.Odbc

Namespace Pelravia.DataBase

    Public Class AdConnectionInfo

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public ReadOnly Property ConnectionString() As String

    End Class

    ' Runs SQL through ODBC.
    Public NotInheritable Class AdDataAccessComponent

        ''' <summary>
        ''' Fill opens and closes the connection itself, so the caller never holds an open
        ''' connection. Each result set of the SQL becomes its own table, named Table, Table1 and so
        ''' on. ODBC errors surface as OdbcException after both Using blocks dispose.
        ''' </summary>
        Public Shared Function [Select](ByVal sql As String, ByVal connectionInfo As AdConnectionInfo) As DataSet
            Dim ds As New DataSet
            Using conn As New OdbcConnection(connectionInfo.ConnectionString)
                Using adapter As New OdbcDataAdapter(sql, conn)
                    adapter.Fill(ds)
                End Using
            End Using
            Return ds
        End Function

    End Class

End Namespace
