' Stand-in for the WsHelpDesk web service (MelleLio.WsHelpDesk.Proxy): the client proxies the page calls,
' answered in memory from the seed in stubs/WsHelpDesk.xml (users, accounts, user levels, bank variables,
' e-mail settings). Saved batches live in memory until the site stops. Level 1 = maker, 2, 3 ... = checkers.
Imports System.Globalization
Imports System.IO

Namespace MelleLio.WsHelpDesk.Proxy

    Friend Module HelpDeskStore

        Friend ReadOnly RowColumns() As String = {"SrNo", "OldAccountNumber", "AccountNumber", "AccountName", "Amount", "TransactionType", "Remarks", "BranchCode"}
        Friend ReadOnly Data As DataSet = Load()

        Private Function Load() As DataSet
            Dim ds As New DataSet
            Using seed As Stream = GetType(HelpDeskStore).Assembly.GetManifestResourceStream("WsHelpDesk.xml")
                ds.ReadXml(seed)
            End Using
            With ds.Tables.Add("Batches").Columns
                .Add("BatchNo", GetType(Integer))
                .Add("AccountId", GetType(Integer))
                .Add("FileName")
                .Add("CreatedOn")
                .Add("AwaitLevel", GetType(Integer)) ' 0 once posted
            End With
            Dim rows As DataTable = ds.Tables.Add("BatchRows")
            rows.Columns.Add("BatchNo", GetType(Integer))
            For Each name As String In RowColumns
                rows.Columns.Add(name)
            Next
            With ds.Tables.Add("BatchLevels").Columns
                .Add("BatchNo", GetType(Integer))
                .Add("Levels")
                .Add("Name")
                .Add("Date")
                .Add("Remarks")
            End With
            Return ds
        End Function

        Friend Function Text(ByVal row As DataRow, ByVal column As String) As String
            If row Is Nothing OrElse Not row.Table.Columns.Contains(column) OrElse IsDBNull(row(column)) Then Return String.Empty
            Return row(column).ToString().Trim()
        End Function

        Friend Function Find(ByVal table As String, ByVal filter As String) As DataRow()
            Return Data.Tables(table).Select(filter)
        End Function

        Friend Function FindOne(ByVal table As String, ByVal filter As String) As DataRow
            Dim found() As DataRow = Find(table, filter)
            Return If(found.Length > 0, found(0), Nothing)
        End Function

        Friend Function Quote(ByVal value As String) As String
            Return "'" & value.Replace("'", "''") & "'"
        End Function

        ' The user's level on the account, 0 when none.
        Friend Function LevelOf(ByVal accountId As Integer, ByVal userId As Integer) As Integer
            Return Val(Text(FindOne("AccountUsers", "AccountId = " & Quote(accountId) & " AND UserId = " & Quote(userId)), "Level"))
        End Function

        ' The account's lowest level above the given one, 0 when none.
        Friend Function NextLevel(ByVal accountId As Integer, ByVal level As Integer) As Integer
            Dim result As Integer = 0
            For Each row As DataRow In Find("AccountUsers", "AccountId = " & Quote(accountId))
                Dim candidate As Integer = Val(row("Level"))
                If candidate > level AndAlso (result = 0 OrElse candidate < result) Then result = candidate
            Next
            Return result
        End Function

        Friend Function UserName(ByVal userId As Integer) As String
            Return Text(FindOne("Users", "UserId = " & Quote(userId)), "Name")
        End Function

        Friend Function ParseRows(ByVal xml As String) As DataTable
            Dim ds As New DataSet
            ds.ReadXml(New StringReader(xml))
            Return If(ds.Tables.Count > 0, ds.Tables(0), New DataTable)
        End Function

        Friend Function ParseAmount(ByVal value As String, ByRef amount As Decimal) As Boolean
            Return Decimal.TryParse(value, NumberStyles.Number, CultureInfo.InvariantCulture, amount) AndAlso amount > 0
        End Function

        Friend Function NewRowTable(ByVal name As String) As DataTable
            Dim table As New DataTable(name)
            For Each column As String In RowColumns
                table.Columns.Add(column, If(column = "Amount", GetType(Object), GetType(String)))
            Next
            Return table
        End Function

        Friend Function TotalsTable(ByVal credit As Decimal, ByVal debit As Decimal) As DataTable
            Dim table As New DataTable("Totals")
            table.Columns.Add("CrAmount", GetType(Decimal))
            table.Columns.Add("DrAmount", GetType(Decimal))
            table.Rows.Add(credit, debit)
            Return table
        End Function

        ' Levels, rows and Cr/Dr totals of a batch.
        Friend Function BatchDetail(ByVal batchNo As Integer) As DataSet
            Dim result As New DataSet
            Dim levels As DataTable = Data.Tables("BatchLevels").Clone()
            For Each row As DataRow In Find("BatchLevels", "BatchNo = " & batchNo)
                levels.ImportRow(row)
            Next
            levels.Columns.Remove("BatchNo")
            Dim rows As DataTable = NewRowTable("Detail")
            Dim credit, debit, amount As Decimal
            For Each row As DataRow In Find("BatchRows", "BatchNo = " & batchNo)
                Dim added As DataRow = rows.Rows.Add()
                For Each column As String In RowColumns
                    added(column) = row(column)
                Next
                If ParseAmount(Text(row, "Amount"), amount) Then
                    added("Amount") = amount
                    If Text(row, "TransactionType").ToUpper() = "C" Then credit += amount Else debit += amount
                End If
            Next
            result.Tables.Add(levels)
            result.Tables.Add(rows)
            result.Tables.Add(TotalsTable(credit, debit))
            Return result
        End Function

        Friend Sub AddLevel(ByVal batchNo As Integer, ByVal level As String, ByVal userId As Integer, ByVal remarks As String)
            Data.Tables("BatchLevels").Rows.Add(batchNo, level, UserName(userId), Date.Now.ToString("dd/MM/yyyy HH:mm"), remarks)
        End Sub

    End Module

    Public Class RequestClient

        Public Function LoadBatchDetail(ByVal accountId As Integer, ByVal userId As Integer, ByVal accountType As Integer, ByVal batchNo As Integer) As DataSet
            SyncLock Data
                If batchNo > 0 Then Return BatchDetail(batchNo)
                Dim result As New DataSet
                If accountId = 0 Then
                    ' Accounts where the user is maker (1) or a checker (2).
                    Dim accounts As DataTable = result.Tables.Add("Accounts")
                    accounts.Columns.Add("AccountID", GetType(Integer))
                    For Each row As DataRow In Find("AccountUsers", "UserId = " & Quote(userId))
                        If (Val(row("Level")) = 1) = (accountType = 1) Then accounts.Rows.Add(Val(row("AccountId")))
                    Next
                    Return result
                End If
                ' Pending batches: all of them for the account's maker, those awaiting a checker's level for that checker.
                Dim level As Integer = LevelOf(accountId, userId)
                Dim batches As DataTable = result.Tables.Add("Batches")
                batches.Columns.Add("Batch NO", GetType(Integer))
                batches.Columns.Add("File Name")
                batches.Columns.Add("Uploaded On")
                batches.Columns.Add("Verified By")
                For Each batch As DataRow In Find("Batches", "AccountId = " & accountId & " AND AwaitLevel > 0")
                    If level = 1 OrElse (level > 1 AndAlso batch("AwaitLevel") = level) Then
                        Dim entries() As DataRow = Find("BatchLevels", "BatchNo = " & batch("BatchNo"))
                        Dim verifiedBy As String = If(entries.Length > 1, entries(entries.Length - 1)("Name"), String.Empty)
                        batches.Rows.Add(batch("BatchNo"), batch("FileName"), batch("CreatedOn"), verifiedBy)
                    End If
                Next
                Return result
            End SyncLock
        End Function

        Public Function ValidateBatchDetail(ByVal xml As String) As DataSet
            SyncLock Data
                Dim rows As DataTable = ParseRows(xml)
                Dim detail As DataTable = NewRowTable("Detail")
                detail.Columns.Add("ValidationRemark")
                detail.Columns.Add("IsCurrencyMatch", GetType(Integer))
                detail.Columns.Add("IsCrDrMatch", GetType(Integer))
                Dim selected As DataRow = Nothing
                If rows.Rows.Count > 0 Then selected = FindOne("Accounts", "AccountId = " & Quote(Text(rows.Rows(0), "AccountId")))
                Dim currencyMatch As Boolean = True
                Dim credit, debit, amount As Decimal
                For Each row As DataRow In rows.Rows
                    Dim remarks As New List(Of String)
                    Dim account As DataRow = FindOne("Accounts", "AccountNumber = " & Quote(Text(row, "AccountNumber")))
                    If account Is Nothing Then
                        remarks.Add("Unknown account number")
                    Else
                        For Each column As String In New String() {"OldAccountNumber", "BranchCode", "AccountName"}
                            If Text(row, column) <> String.Empty AndAlso String.Compare(Text(row, column), Text(account, column), True) <> 0 Then
                                remarks.Add(column & " does not match the account")
                            End If
                        Next
                        If selected Is Nothing OrElse Text(account, "Currency") <> Text(selected, "Currency") Then currencyMatch = False
                    End If
                    Dim type As String = Text(row, "TransactionType").ToUpper()
                    Dim validAmount As Boolean = ParseAmount(Text(row, "Amount"), amount)
                    If Not validAmount Then remarks.Add("Amount should be a positive number")
                    If type <> "C" AndAlso type <> "D" Then
                        remarks.Add("Transaction type should be C or D")
                    ElseIf validAmount Then
                        If type = "C" Then credit += amount Else debit += amount
                    End If
                    Dim added As DataRow = detail.Rows.Add()
                    For Each column As String In RowColumns
                        added(column) = Text(row, column)
                    Next
                    If validAmount Then added("Amount") = amount
                    added("ValidationRemark") = String.Join("; ", remarks)
                Next
                For Each added As DataRow In detail.Rows
                    added("IsCurrencyMatch") = If(currencyMatch, 1, 0)
                    added("IsCrDrMatch") = If(credit = debit, 1, 0)
                Next
                Dim result As New DataSet
                result.Tables.Add(detail)
                result.Tables.Add(TotalsTable(credit, debit))
                Return result
            End SyncLock
        End Function

        ' Saves a batch and returns its number; with a batch number, deletes that batch if nobody has verified it (1), else 0.
        Public Function SaveDeleteBatchDetail(ByVal xml As String, ByVal batchNo As Integer) As Integer
            SyncLock Data
                If batchNo > 0 Then
                    Dim batch As DataRow = FindOne("Batches", "BatchNo = " & batchNo)
                    If batch Is Nothing OrElse batch("AwaitLevel") = 0 OrElse Find("BatchLevels", "BatchNo = " & batchNo).Length > 1 Then Return 0
                    For Each table As String In New String() {"BatchRows", "BatchLevels", "Batches"}
                        For Each row As DataRow In Find(table, "BatchNo = " & batchNo)
                            Data.Tables(table).Rows.Remove(row)
                        Next
                    Next
                    Return 1
                End If
                Dim rows As DataTable = ParseRows(xml)
                If rows.Rows.Count = 0 Then Return 0
                Dim first As DataRow = rows.Rows(0)
                Dim accountId As Integer = Val(Text(first, "AccountId"))
                Dim makerId As Integer = Val(Text(first, "LoginID"))
                Dim newNo As Integer = 1
                For Each batch As DataRow In Data.Tables("Batches").Rows
                    newNo = Math.Max(newNo, batch("BatchNo") + 1)
                Next
                Data.Tables("Batches").Rows.Add(newNo, accountId, Text(first, "FileName"), Date.Now.ToString("dd/MM/yyyy HH:mm"), NextLevel(accountId, LevelOf(accountId, makerId)))
                For Each row As DataRow In rows.Rows
                    Dim added As DataRow = Data.Tables("BatchRows").Rows.Add(newNo)
                    For Each column As String In RowColumns
                        added(column) = Text(row, column)
                    Next
                Next
                AddLevel(newNo, "Created", makerId, Text(first, "MainRemark"))
                Return newNo
            End SyncLock
        End Function

        ' The users who hold the level right after the user's own on the account.
        Public Function GetNextLevelUser(ByVal userId As Integer, ByVal accountId As Integer) As DataSet
            SyncLock Data
                Dim result As New DataSet
                Dim users As DataTable = result.Tables.Add("Users")
                users.Columns.Add("UserId", GetType(Integer))
                users.Columns.Add("Name")
                users.Columns.Add("Email")
                Dim level As Integer = NextLevel(accountId, LevelOf(accountId, userId))
                For Each row As DataRow In Find("AccountUsers", "AccountId = " & Quote(accountId) & " AND Level = " & Quote(level))
                    Dim user As DataRow = FindOne("Users", "UserId = " & Quote(row("UserId")))
                    users.Rows.Add(Val(user("UserId")), user("Name"), user("Email"))
                Next
                Return result
            End SyncLock
        End Function

        ' Records the user's verification when the batch awaits the user's level; the highest level posts the batch.
        Public Function VerifyBatchDetail(ByVal batchNo As Integer, ByVal userId As Integer, ByVal remarks As String) As Integer
            SyncLock Data
                Dim batch As DataRow = FindOne("Batches", "BatchNo = " & batchNo)
                If batch Is Nothing OrElse batch("AwaitLevel") = 0 OrElse LevelOf(batch("AccountId"), userId) <> batch("AwaitLevel") Then Return 0
                AddLevel(batchNo, "Level " & batch("AwaitLevel").ToString(), userId, remarks)
                batch("AwaitLevel") = NextLevel(batch("AccountId"), batch("AwaitLevel"))
                Return 1
            End SyncLock
        End Function

        ' With a batch number, that posted batch's detail; else the posted batches on the user's accounts.
        Public Function ViewPostedBatch(ByVal batchNo As Integer, ByVal userId As Integer) As DataSet
            SyncLock Data
                If batchNo > 0 Then Return BatchDetail(batchNo)
                Dim result As New DataSet
                Dim posted As DataTable = result.Tables.Add("Posted")
                posted.Columns.Add("ID", GetType(Integer))
                posted.Columns.Add("BatchNo", GetType(Integer))
                posted.Columns.Add("BatchAmount", GetType(Decimal))
                posted.Columns.Add("AccountNo")
                posted.Columns.Add("Name")
                For Each batch As DataRow In Find("Batches", "AwaitLevel = 0")
                    If LevelOf(batch("AccountId"), userId) > 0 Then
                        Dim account As DataRow = FindOne("Accounts", "AccountId = " & Quote(batch("AccountId")))
                        posted.Rows.Add(batch("BatchNo"), batch("BatchNo"), BatchDetail(batch("BatchNo")).Tables(2).Rows(0)("CrAmount"), account("AccountNumber"), account("AccountName"))
                    End If
                Next
                Return result
            End SyncLock
        End Function

        Public Sub Close()
        End Sub

    End Class

    Public Class AuthenticationClient

        ' Table "Account": the help-desk accounts of the user's corporate (parent) login.
        Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As String) As DataSet
            SyncLock Data
                Dim result As New DataSet
                Dim accounts As DataTable = result.Tables.Add("Account")
                accounts.Columns.Add("AccountId", GetType(Integer))
                accounts.Columns.Add("AccountNumberWithHead")
                For Each row As DataRow In Find("Accounts", "ParentLoginId = " & Quote(parentLoginId & ""))
                    accounts.Rows.Add(Val(row("AccountId")), row("AccountNumber") & " - " & row("AccountName"))
                Next
                Return result
            End SyncLock
        End Function

        Public Function getEmailConfig() As DataSet
            SyncLock Data
                Dim result As New DataSet
                result.Tables.Add(Data.Tables("EmailConfig").Copy())
                Return result
            End SyncLock
        End Function

        Public Sub Close()
        End Sub

    End Class

    Public Class AppGlobalClient

        Public Function GetBankVariableValue(ByVal name As String) As String
            SyncLock Data
                Return Text(FindOne("BankVariables", "Name = " & Quote(name)), "Value")
            End SyncLock
        End Function

        Public Sub Close()
        End Sub

    End Class

End Namespace
