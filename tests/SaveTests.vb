''' <summary>
''' Tests saving an uploaded batch. SaveBatch builds on UploadTests.UploadAs, posts Save with fixed
''' remarks and reads the batch number out of the message; CheckerTests reuses it to create batches.
''' The tests cover the number and the mail to the first checker, refusal while validation messages
''' stand, Cancel, and deleting a pending batch in modify mode.
''' </summary>
Public Class SaveTests

    ' Uploads and saves a workbook as maker1; returns the page and the batch number (0 when refused).
    Friend Shared Function SaveBatch(ByVal file As String, ByRef batchNo As Integer, Optional ByVal account As String = "101") As Browser
        Dim maker As Browser = UploadTests.UploadAs(file, account)
        maker.Post("uxSave", "uxRemarks=Supplier run")
        ' When the message holds no batch number, Val returns 0, which is what the refusal theory
        ' expects.
        batchNo = Val(Regex.Match(maker.Message, "The batch number is (\d+)").Groups(1).Value)
        Return maker
    End Function

    <Fact>
    Public Sub SavedBatchIsNumberedAndMailedToFirstChecker()
        Dim batchNo As Integer
        Dim maker As Browser = SaveBatch("good.xlsx", batchNo)
        Assert.Equal("Batch file saved successfully. The batch number is " & batchNo, maker.Message)
        Assert.True(batchNo > 0)
        ' The mail to checker1 carries the batch total, which is 3000.00 for good.xlsx.
        Dim mail As String = Browser.Mail("checker1@acme.example", "Batch No.[" & batchNo & "] with amount 3000.00 is available for approval.")
        Assert.NotNull(mail)
        Assert.Contains("Subject: Batch Verification", mail)
        ' The remarks typed at save time appear as a cell in the mail's HTML table.
        Assert.Contains("<td style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>Supplier run</td>", mail)
        ' A successful save clears the upload grid and re-enables the controls that the upload
        ' disabled.
        Assert.Empty(maker.Grid("uxUploadFileGrid"))
        Assert.DoesNotContain("aspNetDisabled", maker.Html)
    End Sub

    <Theory>
    <InlineData("bad.xlsx", "101", "validate details first.")>
    <InlineData("good.xls", "102", "Currency should be same for all uploaded account.")>
    Public Sub SaveIsRefusedWhileValidationMessagesStand(ByVal file As String, ByVal account As String, ByVal message As String)
        Dim batchNo As Integer
        Dim maker As Browser = SaveBatch(file, batchNo, account)
        Assert.Equal(0, batchNo)
        Assert.Equal(message, maker.Message)
        ' On refusal the grid stays filled, so the row errors stay in view.
        Assert.NotEmpty(maker.Grid("uxUploadFileGrid"))
    End Sub

    <Fact>
    Public Sub CancelResetsTheForm()
        Dim maker As Browser = UploadTests.UploadAs("good.xlsx")
        maker.Post("uxCancel")
        Assert.Empty(maker.Grid("uxUploadFileGrid"))
        Assert.DoesNotContain("aspNetDisabled", maker.Html)
        ' Cancel puts the account list back on its Select placeholder.
        Assert.Contains("<option selected=""selected"" value=""Select"">", maker.Html)
    End Sub

    <Fact>
    Public Sub ModifyListsPendingBatchAndDeletesIt()
        Dim batchNo As Integer
        Dim maker As Browser = SaveBatch("good.xlsx", batchNo)
        maker.Post("uxRadio", "uxRadio=1")
        maker.Post("uxAccountExisting", "uxAccountExisting=101")
        Dim delete As String = maker.RowButton("uxExistinBatchGrid", batchNo.ToString(), "uxDelete")
        Assert.NotNull(delete)
        ' The Delete button must ask for confirmation in its onclick. Its name is escaped because
        ' it may hold regex metacharacters.
        Assert.Matches("name=""" & Regex.Escape(delete) & """[^>]*onclick=""return confirm\(", maker.Html)
        maker.Post(delete)
        Assert.Equal("Record deleted successfully", maker.Message)
        ' Selecting the account again reloads the grid so the check reads the list after the
        ' delete.
        maker.Post("uxAccountExisting", "uxAccountExisting=101")
        Assert.DoesNotContain(maker.Grid("uxExistinBatchGrid"), Function(row) row.Contains(batchNo.ToString()))
    End Sub

End Class
