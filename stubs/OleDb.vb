' Stand-in for the OLE DB Excel providers (Microsoft.Jet.OLEDB.4.0 / Microsoft.ACE.OLEDB.12.0), which are Windows DLLs
' and which Mono's System.Data.OleDb does not implement. Compiled into App.dll, these types take the page's OleDb calls;
' the workbook is read by the ExcelDataReader package in the format that Extended Properties names ("Excel 8.0": a
' binary .xls, else an Office Open XML .xlsx): the sheet named in "[Sheet$]", first row as column names (HDR=Yes),
' cells as text.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports ExcelDataReader

Namespace System.Data.OleDb

    Public Class OleDbConnection

        Public Property ConnectionString() As String

        Friend ReadOnly Property Setting(ByVal name As String) As String
            Get
                Dim builder As New DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
                Return If(builder.ContainsKey(name), builder(name).ToString(), String.Empty)
            End Get
        End Property

        Public Sub Open()
            If Not File.Exists(Setting("Data Source")) Then Throw New FileNotFoundException("The workbook was not found.", Setting("Data Source"))
        End Sub

        ''' <summary>
        ''' This is empty, unlike the real Close, which closes the provider connection.
        ''' </summary>
        Public Sub Close()
        End Sub

    End Class

    Public Class OleDbCommand

        Public Property CommandText() As String

        Public Property Connection() As OleDbConnection

    End Class

    Public Class OleDbDataAdapter

        Private ReadOnly _command As OleDbCommand

        Public Sub New(ByVal command As OleDbCommand)
            _command = command
        End Sub

        ''' <summary>
        ''' Unlike the real Fill, which runs the SQL through the provider, this uses only the
        ''' bracketed sheet name. It types every column as String and always adds a new table, so a
        ''' table name that already exists throws instead of being filled.
        ''' </summary>
        Public Function Fill(ByVal dataSet As DataSet, ByVal tableName As String) As Integer
            Dim sheet As String = Regex.Match(_command.CommandText, "\[(.+?)\$?\]").Groups(1).Value
            Dim header As Boolean = Not Regex.IsMatch(_command.Connection.Setting("Extended Properties"), "HDR\s*=\s*No", RegexOptions.IgnoreCase)
            Dim binary As Boolean = Regex.IsMatch(_command.Connection.Setting("Extended Properties"), "Excel 8\.0", RegexOptions.IgnoreCase)
            Using stream As FileStream = File.OpenRead(_command.Connection.Setting("Data Source"))
                Using reader As IExcelDataReader = If(binary, ExcelReaderFactory.CreateBinaryReader(stream), ExcelReaderFactory.CreateOpenXmlReader(stream))
                    Do While reader.Name <> sheet
                        If Not reader.NextResult() Then Throw New InvalidOperationException("The workbook has no sheet named '" & sheet & "'.")
                    Loop
                    Dim table As DataTable = dataSet.Tables.Add(tableName)
                    Dim count As Integer = 0
                    Do While reader.Read()
                        Dim cells(reader.FieldCount - 1) As String
                        For i As Integer = 0 To cells.Length - 1
                            cells(i) = Convert.ToString(reader.GetValue(i), CultureInfo.InvariantCulture).Trim()
                        Next
                        Do While table.Columns.Count < cells.Length
                            Dim name As String = "F" & (table.Columns.Count + 1)
                            If header AndAlso cells(table.Columns.Count) <> String.Empty AndAlso Not table.Columns.Contains(cells(table.Columns.Count)) Then name = cells(table.Columns.Count)
                            table.Columns.Add(name, GetType(String))
                        Loop
                        If header Then
                            header = False
                        ElseIf String.Join(String.Empty, cells) <> String.Empty Then
                            table.Rows.Add(cells)
                            count += 1
                        End If
                    Loop
                    Return count
                End Using
            End Using
        End Function

    End Class

End Namespace
