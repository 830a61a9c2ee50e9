''' <summary>
''' Tests that a batch saved by maker1 on account 101 passes through two verification levels before
''' it shows in the maker's posted list. SaveTests.SaveBatch creates each batch. ViewBatch opens it
''' in a checker's verify queue, and VerifyBatch posts the verification from that page. PostBatch
''' runs checker1 and then checker2, which is the order the level test shows is required: the batch
''' reaches checker2's queue only after checker1 verifies it. PendingFor asks whether a batch is
''' still in a checker's queue.
''' </summary>
Public Class CheckerTests

    ' Opens the verify view as the checker, picks account 101 and views the batch.
    Private Shared Function ViewBatch(ByVal login As String, ByVal batchNo As Integer) As Browser
        Dim checker As Browser = Browser.SignIn(login, "Mode=VERIFY")
        ' Choosing the account posts back to fill uxVerifyGrid, so the row buttons for that
        ' account's batches exist only after this step.
        checker.Post("uxVerifyAccount", "uxVerifyAccount=101")
        checker.Post(checker.RowButton("uxVerifyGrid", batchNo.ToString(), "uxView"))
        Return checker
    End Function

    Private Shared Function VerifyBatch(ByVal login As String, ByVal batchNo As Integer) As Browser
        Dim checker As Browser = ViewBatch(login, batchNo)
        checker.Post("uxVerify", "uxVerifyRemarks=Checked by " & login)
        Return checker
    End Function

    ' Saves good.xlsx on account 101 and has both checkers verify it; returns the batch number.
    Friend Shared Function PostBatch() As Integer
        Dim batchNo As Integer
        SaveTests.SaveBatch("good.xlsx", batchNo)
        VerifyBatch("checker1", batchNo)
        VerifyBatch("checker2", batchNo)
        Return batchNo
    End Function

    Private Shared Function PendingFor(ByVal login As String, ByVal batchNo As Integer) As Boolean
        Dim checker As Browser = Browser.SignIn(login, "Mode=VERIFY")
        checker.Post("uxVerifyAccount", "uxVerifyAccount=101")
        ' RowButton gives Nothing when no row for the batch has a View button, so False means the
        ' batch is not waiting for this login.
        Return checker.RowButton("uxVerifyGrid", batchNo.ToString(), "uxView") IsNot Nothing
    End Function

    <Fact>
    Public Sub CheckersVerifyLevelByLevelUntilPosted()
        Dim batchNo As Integer
        SaveTests.SaveBatch("good.xlsx", batchNo)
        ' A new batch goes to the first level only, so checker2 cannot see it yet.
        Assert.False(PendingFor("checker2", batchNo))

        Dim checker As Browser = ViewBatch("checker1", batchNo)
        Dim levels As List(Of String()) = checker.Grid("uxBatchApprovalGrid")
        ' Two rows: the row before the levels plus the single "Created" level. Columns 0, 1 and 3
        ' hold the level, the user's display name and the remarks that SaveBatch typed.
        Assert.Equal(2, levels.Count)
        Assert.Equal({"Created", "Maya Maker", "Supplier run"}, {levels(1)(0), levels(1)(1), levels(1)(3)})
        ' The detail grid has the same 4 rows that UploadTests expects for good.xlsx, and the
        ' totals balance at 3000.00.
        Assert.Equal(4, checker.Grid("uxBatchGrid").Count)
        Assert.Matches("Credit Amount : \s*3000\.00\s+Debit Amount : \s*3000\.00", checker.Text)
        checker.Post("uxVerify", "uxVerifyRemarks=Checked by checker1")
        Assert.Equal("Batch file verified successfully", checker.Message)
        ' Verifying level 1 mails the next checker, and the batch then leaves checker1's queue.
        Assert.NotNull(Browser.Mail("checker2@acme.example", "Batch No.[" & batchNo & "]"))
        Assert.False(PendingFor("checker1", batchNo))

        Dim last As Browser = ViewBatch("checker2", batchNo)
        ' Row 2 is the level that checker1 added, shown under checker1's display name.
        Assert.Equal("Chandra Checker", last.Grid("uxBatchApprovalGrid")(2)(1))
        last.Post("uxVerify", "uxVerifyRemarks=Approved")
        Assert.Equal("Batch file verified successfully", last.Message)
        Assert.False(PendingFor("checker2", batchNo))
        ' After the second level the batch is posted, so the maker's posted list gets a View
        ' button for it.
        Dim maker As Browser = Browser.SignIn("maker1", "Mode=POSTED")
        Assert.NotNull(maker.RowButton("uxPostedGrid", batchNo.ToString(), "uxView"))
    End Sub

    <Fact>
    Public Sub VerifiedBatchCanNeitherBeVerifiedTwiceNorDeleted()
        Dim batchNo As Integer
        SaveTests.SaveBatch("good.xlsx", batchNo)
        ' This page is loaded before checker1 verifies through a separate session, so the later
        ' post from it acts on an outdated batch.
        Dim stale As Browser = ViewBatch("checker1", batchNo)
        VerifyBatch("checker1", batchNo)
        stale.Post("uxVerify", "uxVerifyRemarks=Again")
        Assert.NotEqual("Batch file verified successfully", stale.Message)
        ' Three rows (the leading row, Created and checker1's level) show that the repeated verify
        ' added no level.
        Assert.Equal(3, ViewBatch("checker2", batchNo).Grid("uxBatchApprovalGrid").Count)

        Dim maker As Browser = Browser.SignIn("maker1")
        maker.Post("uxRadio", "uxRadio=1")
        maker.Post("uxAccountExisting", "uxAccountExisting=101")
        ' In modify mode (uxRadio=1) column 4 of the verified batch holds the verifier's name, and
        ' the batch has no Delete button. Compare ModifyListsPendingBatchAndDeletesIt, where an
        ' unverified batch can be deleted.
        Assert.Contains(maker.Grid("uxExistinBatchGrid"), Function(row) row(1) = batchNo.ToString() AndAlso row(4) = "Chandra Checker")
        Assert.Null(maker.RowButton("uxExistinBatchGrid", batchNo.ToString(), "uxDelete"))
    End Sub

    <Fact>
    Public Sub PostedBatchesPageAndAreViewed()
        Dim batchNos As New List(Of Integer)
        ' Eleven batches are one more than the 10 rows the first page holds, so the grid must
        ' page.
        For i As Integer = 1 To 11
            batchNos.Add(PostBatch())
        Next
        Dim maker As Browser = Browser.SignIn("maker1", "Mode=POSTED")
        ' Keeping rows with an empty first cell and a numeric second cell drops rows that are not
        ' batches; Val gives 0 for text that is not a number.
        Dim firstPage() As String = maker.Grid("uxPostedGrid").Where(Function(row) row(0) = "" AndAlso Val(row(1)) > 0).Select(Function(row) row(1)).ToArray()
        Assert.Equal(10, firstPage.Length)
        ' Takes the highest number in the pager's "Page$N" links and posts that page event to the
        ' grid to reach the last page.
        Dim lastPage As Integer = Regex.Matches(maker.Html, "Page\$(\d+)").Max(Function(m) CInt(m.Groups(1).Value))
        maker.Post("ctl00$CPH_HelpDesk$uxPostedGrid", "__EVENTARGUMENT=Page$" & lastPage)
        Dim last As String = batchNos.Last().ToString()
        ' The newest batch is on the last page and not on the first.
        Assert.Contains({"", last, "3000.00", "0101000001", "ACME TRADING LTD"}, maker.Grid("uxPostedGrid"))
        Assert.DoesNotContain(last, firstPage)

        maker.Post(maker.RowButton("uxPostedGrid", last, "uxView"))
        ' Skipping the first row leaves the three levels. Row 3 carries the remarks that
        ' VerifyBatch sent for checker2.
        Assert.Equal({"Created", "Level 2", "Level 3"}, maker.Grid("uxPostedLevelGrid").Skip(1).Select(Function(row) row(0)))
        Assert.Equal("Checked by checker2", maker.Grid("uxPostedLevelGrid")(3)(3))
        Assert.Equal(4, maker.Grid("uxPostedBatchdetailGrid").Count)
        Assert.Matches("Credit Amount : \s*3000\.00\s+Debit Amount : \s*3000\.00", maker.Text)
        maker.Post("uxBack")
        ' Back empties the level grid and shows the posted list again.
        Assert.Empty(maker.Grid("uxPostedLevelGrid"))
        Assert.NotNull(maker.RowButton("uxPostedGrid", last, "uxView"))
    End Sub

    <Fact>
    Public Sub PostedViewWithNothingPostedSaysSo()
        ' The viewer login has no posted batches.
        Assert.Equal("Record not exists.", Browser.SignIn("viewer", "Mode=POSTED").Message)
    End Sub

End Class
