''' <summary>
''' Tests uploading a workbook. UploadAs signs in, attaches a file and posts Upload with the chosen
''' account, and SaveTests and CheckerTests build on it. The tests check the parsed rows in
''' uxUploadFileGrid, the credit and debit totals, refusals with their messages, and the per-row and
''' batch-level validation errors.
''' </summary>
Public Class UploadTests

    Friend Shared Function UploadAs(ByVal file As String, Optional ByVal account As String = "101", Optional ByVal login As String = "maker1") As Browser
        Dim maker As Browser = Browser.SignIn(login)
        ' The file is set before the post so that it goes with the Upload request; the theory
        ' passes Nothing to send no file.
        maker.Upload = file
        maker.Post("uxUpload", "uxAccount=" & account)
        Return maker
    End Function

    <Fact>
    Public Sub GoodWorkbookIsValidated()
        Dim maker As Browser = UploadAs("good.xlsx")
        Dim rows As List(Of String()) = maker.Grid("uxUploadFileGrid")
        ' Row 0 comes before the records, so index n holds serial n. Column 8 is the row's error
        ' text and is empty for each valid record.
        Assert.Equal(4, rows.Count)
        Assert.Equal({"2", "202-0003", "0202000003", "HIMAL SUPPLIERS", "1000.00", "C", "Invoice 17", "002", ""}, rows(2))
        Assert.All(rows.Skip(1), Sub(row) Assert.Equal("", row(8)))
        Assert.Matches("Credit Amount : \s*3000\.00\s+Debit Amount : \s*3000\.00", maker.Text)
        ' A valid workbook produces no "should be" validation text and no page message.
        Assert.DoesNotContain("should be", maker.Text)
        Assert.Equal("", maker.Message)
        ' Mono renders the disabled account list with this class.
        Assert.Matches("<select[^>]*_uxAccount"" class=""aspNetDisabled", maker.Html)
        ' The uploaded workbook is not left in the site's folder for others to fetch.
        maker.Open("/BatchFiles/good.xlsx")
        Assert.Equal(Net.HttpStatusCode.NotFound, maker.Status)
    End Sub

    <Fact>
    Public Sub OldExcelWorkbookIsReadTheSameWay()
        ' The older .xls format yields the same columns, here with two records.
        Dim rows As List(Of String()) = UploadAs("good.xls").Grid("uxUploadFileGrid")
        Assert.Equal(3, rows.Count)
        Assert.Equal({"1", "101-0001", "0101000001", "ACME TRADING LTD", "500.00", "D", "Refund", "001", ""}, rows(1))
    End Sub

    <Theory>
    <InlineData("good.xlsx", "Select", "Select Account.")>
    <InlineData(Nothing, "101", "Select file to upload.")>
    <InlineData("batch.csv", "101", "Please select proper data sheet with valid table structure.")>
    <InlineData("many.xlsx", "101", "Batch contains more records than the limit allowed i.e. 20")>
    <InlineData("nosheet.xlsx", "101", "Please select proper data sheet with valid table structure. - ")>
    Public Sub RefusedUploadsSayWhy(ByVal file As String, ByVal account As String, ByVal message As String)
        Dim maker As Browser = UploadAs(file, account)
        ' StartsWith is used because a message may carry more text after it; the nosheet case ends
        ' in " - " followed by more detail.
        Assert.StartsWith(message, maker.Message)
        Assert.Matches("class=""message error""", maker.Html)
        Assert.Empty(maker.Grid("uxUploadFileGrid"))
    End Sub

    <Fact>
    Public Sub BadRowsAndBatchAreReported()
        Dim maker As Browser = UploadAs("bad.xlsx")
        Dim rows As List(Of String()) = maker.Grid("uxUploadFileGrid")
        ' Rows 1 and 3 pass. Row 4 fails on its account, and row 5's three failures are joined
        ' with "; ".
        Assert.Equal("", rows(1)(8))
        Assert.Equal("", rows(3)(8))
        Assert.Equal("Unknown account number", rows(4)(8))
        Assert.Equal("AccountName does not match the account; Amount should be a positive number; Transaction type should be C or D", rows(5)(8))
        ' Batch-level errors are joined with CRLF. The totals 2200.00 and 3000.00 differ, which
        ' goes with the Cr/Dr message.
        Assert.Contains("Currency should be same for all uploaded account." & vbCrLf & "Cr/Dr Amount should be match.", maker.Html)
        Assert.Matches("Credit Amount : \s*2200\.00\s+Debit Amount : \s*3000\.00", maker.Text)
    End Sub

End Class
