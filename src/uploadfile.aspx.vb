Imports Pelravia.DataBase
Imports Pelravia.Bank
Imports Pelravia.UserControls
Imports System.IO
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Net
Imports System.Net.Mail
Imports System.Web.UI.WebControls

Partial Class UploadFile
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

#Region "Event Handlers"

    ''' <summary>
    ''' Picks one of three views from the value of the first query-string key. VERIFY shows the
    ''' checker view, POSTED shows the posted-batch view, and a request with no query string shows
    ''' the upload view; any other value chooses no view here. The view is set on every request, but
    ''' the lists are filled only on the first load so that user selections survive postbacks.
    ''' ToUpper makes the match case-insensitive, so "verify" also matches.
    ''' </summary>
    Private Sub UploadFile_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Init
        If Request.QueryString.Keys.Count > 0 Then
            If Request(Request.QueryString.Keys(0)).ToUpper() = "VERIFY" Then
                ' Cross checker View
                uxMView.SetActiveView(uxCheckerView)
                If Not IsPostBack() Then
                    ' False fills only uxVerifyAccount; the upload branch below relies on the
                    ' default True, which fills the upload and existing-batch lists instead.
                    PopulateAccount(False)
                End If

            ElseIf Request(Request.QueryString.Keys(0)).ToUpper() = "POSTED" Then
                uxMView.SetActiveView(uxPostedView)
                If Not IsPostBack() Then
                    ' The posted list is loaded only on the first request; later postbacks come
                    ' from grid paging, view and back buttons, which reload it themselves.
                    PopulatePostedBatch()
                Else

                End If

            Else
            End If
        Else
            uxMView.SetActiveView(uxMakerView)
            ' This runs on every upload-view request, postbacks included, because _MaxRecordCount
            ' is an ordinary field of a fresh page instance and uxUpload_Click reads it.
            GetMaxRecordCount()
            If Not IsPostBack() Then
                PopulateAccount()
                ' Called with Nothing arguments to apply the radio list's initial panel layout and
                ' reset the upload form on first load.
                uxRadio_SelectedIndexChanged(Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the current user's posted batches by passing batch id 0 with the user id, and always
    ''' returns to the list panel with the details panel hidden. uxBack_Click and paging of
    ''' uxPostedGrid reuse it for that reset. A service error is shown in the message box instead of
    ''' propagating.
    ''' </summary>
    Private Sub PopulatePostedBatch()
        Try
            uxPostedBatch.Visible = True
            uxPostedBatchDetails.Visible = False
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            Dim ds As DataSet = proxy.ViewPostedBatch(0, SessionHelper.User.UserId)
            proxy.Close()
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                uxPostedGrid.DataSource = ds
                If Not ds Is Nothing AndAlso ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    uxPostedGrid.DataSource = ds
                End If
                uxPostedGrid.DataBind()
            Else
                ' An empty result still rebinds the grid to Nothing so rows from an earlier bind
                ' do not stay on screen.
                MessageBox.Show("Record not exists.")
                uxPostedGrid.DataSource = Nothing
                uxPostedGrid.DataBind()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Fills account drop-downs with only those accounts of the user that also appear in batch
    ''' rows. LoadBatchDetail returns rows carrying AccountID, GetHdAccountsAndMenus returns the
    ''' user's Account table, and the nested loops keep account rows whose AccountId equals a batch
    ''' row's AccountID. The third argument is 1 when IsChecker is True and 2 otherwise.
    ''' </summary>
    Private Sub PopulateAccount(Optional ByVal IsChecker As Boolean = True)
        Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
        Dim ds As DataSet = proxy.LoadBatchDetail(0, SessionHelper.User.UserId, IIf(IsChecker, 1, 2), 0)
        proxy.Close()

        If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then

            Dim Authproxy As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
            Dim udsAcc As DataSet = Authproxy.GetHdAccountsAndMenus(SessionHelper.User.UserId, Session("ParentLoginId"))
            Authproxy.Close()


            ' Clone copies the Account table's columns but no rows, so objdt starts empty with the
            ' schema ImportRow needs.
            Dim objdt As DataTable = udsAcc.Tables("Account").Clone
            Dim row1 As DataRow
            Dim row2 As DataRow
            ' Every pair of batch row and account row is compared, so the work grows with the
            ' product of the two row counts.
            For Each row1 In ds.Tables(0).Rows
                For Each row2 In udsAcc.Tables("Account").Rows
                    If row1("AccountID") = row2("AccountId") Then
                        objdt.ImportRow(row2)
                    End If
                Next
            Next

            ' When batch rows exist but none match the user's accounts, the lists are left exactly
            ' as they were.
            If objdt.Rows.Count > 0 Then
                If IsChecker Then
                    uxAccount.Items.Clear()
                    uxAccount.DataSource = objdt
                    uxAccount.DataTextField = "AccountNumberWithHead"
                    uxAccount.DataValueField = "AccountID"
                    uxAccount.DataBind()
                    ' Inserting "Select" at index 0 after DataBind makes SelectedIndex 0 mean no
                    ' account chosen; uxUpload_Click, uxSave_Click and the SelectedIndexChanged
                    ' handlers test for that.
                    uxAccount.Items.Insert(0, "Select")

                    uxAccountExisting.Items.Clear()
                    uxAccountExisting.DataSource = objdt
                    uxAccountExisting.DataTextField = "AccountNumberWithHead"
                    uxAccountExisting.DataValueField = "AccountID"
                    uxAccountExisting.DataBind()
                    uxAccountExisting.Items.Insert(0, "Select")
                Else
                    uxVerifyAccount.Items.Clear()
                    uxVerifyAccount.DataSource = objdt
                    uxVerifyAccount.DataTextField = "AccountNumberWithHead"
                    uxVerifyAccount.DataValueField = "AccountID"
                    uxVerifyAccount.DataBind()
                    uxVerifyAccount.Items.Insert(0, "Select")
                End If

            End If
        Else
            ' With no batch rows at all, the lists are reset to the lone "Select" entry so stale
            ' accounts do not linger.
            If IsChecker Then
                uxAccount.Items.Clear()
                uxAccount.Items.Insert(0, "Select")
                uxAccountExisting.Items.Clear()
                uxAccountExisting.Items.Insert(0, "Select")
            Else
                uxVerifyAccount.Items.Clear()
                uxVerifyAccount.Items.Insert(0, "Select")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Reads the bank variable HD_MAX_BATCH_TRAN_COUNT into _MaxRecordCount, where 0 means no
    ''' limit. Assigning the string to the Integer field converts it implicitly, so a non-numeric
    ''' value throws into the Catch and the field keeps the 0 of the new page instance. Example:
    ''' "500" sets the limit to 500 and shows the note naming 500.
    ''' </summary>
    Private Sub GetMaxRecordCount()
        Try
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.AppGlobalClient
            Dim maxcount As String = proxy.GetBankVariableValue("HD_MAX_BATCH_TRAN_COUNT")
            If maxcount <> String.Empty Then
                _MaxRecordCount = maxcount

                uxNote.Visible = True
                uxNote.InnerText = "NOTE : Batch file with " + maxcount + " or less records are allowed to upload."
            Else
                uxNote.Visible = False
                uxNote.InnerText = ""
                _MaxRecordCount = 0
            End If
            proxy.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the uploaded workbook's Sheet1 into a DataSet, enforces the row limit, keeps the data
    ''' in ViewState("Details") and the client file name in ViewState("FileName"), then runs
    ''' ValidateData for the server's per-row results. The account list is locked after a successful
    ''' load, so the account stamped during validation and save is the one the file was checked
    ''' against.
    ''' </summary>
    Private Sub uxUpload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxUpload.Click
        If uxAccount.SelectedIndex <= 0 Then
            MessageBox.Show("Select Account.", MessageBox.eMessageType.Error)
            uxUploadFileGrid.DataSource = Nothing
            uxUploadFileGrid.DataBind()
        Else
            If uxUploadFile.HasFile Then
                ' Hides the master page's message board so an earlier message does not remain
                ' beside the new result.
                Page.Master.FindControl("uxMessageBoardDiv").Visible = False

                ' Create Batchfile directory if not exist
                If Not Directory.Exists(Server.MapPath("~/BatchFiles")) Then
                    Directory.CreateDirectory(Server.MapPath("~/BatchFiles"))
                End If

                ' GetFileName drops any folder part a browser may send, leaving only the name and
                ' extension.
                Dim uploadName As String = Path.GetFileName(Me.uxUploadFile.FileName)
                Dim uploadExt As String = Path.GetExtension(uploadName).ToLower()
                ' Only the extension is checked; a file that is not a readable workbook fails in
                ' the OleDb calls below and reaches the Catch.
                If uploadExt <> ".xls" AndAlso uploadExt <> ".xlsx" Then
                    MessageBox.Show("Please select proper data sheet with valid table structure.", MessageBox.eMessageType.Error)
                    Exit Sub
                End If

                ' A new GUID name keeps concurrent uploads with the same client name from
                ' overwriting each other on disk; the file exists only until the Finally deletes
                ' it.
                Dim fileName As String = Path.Combine(Server.MapPath("~/BatchFiles"), Guid.NewGuid().ToString() & uploadExt)
                Me.uxUploadFile.SaveAs(fileName)

                Dim connectionString As String = String.Empty
                Dim conn As New OleDbConnection
                Try
                    ' This yields the same lower-cased extension as uploadExt, so one of the two
                    ' branches below always matches, since other extensions have already exited.
                    Dim fileExt As String = System.IO.Path.GetExtension(Me.uxUploadFile.PostedFile.FileName).ToLower()

                    If fileExt = ".xls" Then
                        ' HDR=Yes takes column names from the first sheet row, and IMEX=1 makes
                        ' the provider read mixed-type columns as text.
                        connectionString = String.Format("Provider=Microsoft.Jet.OLEDB.4.0;Data Source={0};Extended Properties='Excel 8.0;HDR=Yes; IMEX=1'", fileName)
                    Else
                        If fileExt = ".xlsx" Then
                            connectionString = String.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0}; Extended Properties='Excel 12.0 Xml;HDR=YES; IMEX=1'", fileName)
                        End If
                    End If

                    Dim cmd As New Data.OleDb.OleDbCommand
                    Dim oleda As OleDbDataAdapter

                    conn.ConnectionString = connectionString
                    ' Only the worksheet named Sheet1 is read; a workbook without it fails with an
                    ' OleDb error and gets the "valid table structure" message.
                    cmd.CommandText = [String].Format("Select * FROM [{0}] ", "Sheet1$")
                    cmd.Connection = conn
                    oleda = New OleDbDataAdapter(cmd)

                    Dim ds As New DataSet()
                    conn.Open()
                    oleda.Fill(ds, "Sheet1")


                    ' The client file name, not the GUID name, is stored, since ValidateData and
                    ' uxSave_Click stamp it into every row's FileName column.
                    ViewState.Add("FileName", Me.uxUploadFile.FileName)

                    If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                        ' A limit of 0 disables the check. Example: with a limit of 500, 501 data
                        ' rows are rejected and 500 pass; the header row is not counted because of
                        ' HDR=Yes.
                        If ds.Tables(0).Rows.Count > _MaxRecordCount AndAlso _MaxRecordCount <> 0 Then
                            MessageBox.Show("Batch contains more records than the limit allowed i.e. " + _MaxRecordCount.ToString(), MessageBox.eMessageType.Error)
                            uxUploadFileGrid.DataSource = Nothing
                            uxUploadFileGrid.DataBind()
                            uxAccount.Enabled = True
                            conn.Close()
                            Exit Sub
                        End If
                        ' The DataSet is kept in ViewState because the page instance is discarded
                        ' after each request; paging and save read it back from there.
                        ViewState.Add("Details", ds)
                        ValidateData()
                        uxAccount.Enabled = False
                    Else
                        uxUploadFileGrid.DataSource = Nothing
                        uxUploadFileGrid.DataBind()
                        uxAccount.Enabled = True
                    End If
                    conn.Close()
                Catch ex As Exception
                    MessageBox.Show("Please select proper data sheet with valid table structure. - " & ex.Message, MessageBox.eMessageType.Error)
                Finally
                    conn.Close()
                    ' Finally also runs on the early Exit Sub for the row limit, so the saved copy
                    ' is deleted on every path; closing an already closed OleDbConnection raises
                    ' no error.
                    File.Delete(fileName)
                End Try

            Else
                MessageBox.Show("Select file to upload.", MessageBox.eMessageType.Error)
                uxUploadFileGrid.DataSource = Nothing
                uxUploadFileGrid.DataBind()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the upload and existing-batch forms: clears the upload grid, returns both account
    ''' lists to "Select", reruns the existing-batch handler so its grid hides, clears the remarks
    ''' and unlocks the account list. uxRadio, uxSave_Click and uxDelete_Click call it directly with
    ''' Nothing arguments.
    ''' </summary>
    Private Sub uxCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCancel.Click
        Page.Master.FindControl("uxMessageBoardDiv").Visible = False
        uxUploadFileGrid.DataSource = Nothing
        uxUploadFileGrid.DataBind()
        uxAccount.SelectedIndex = 0
        uxAccountExisting.SelectedIndex = 0
        Me.uxAccountExisting_SelectedIndexChanged(Nothing, Nothing)
        Me.uxRemarks.Text = String.Empty
        uxAccount.Enabled = True
    End Sub

    ''' <summary>
    ''' Sends the stored upload to ValidateBatchDetail as DataSet XML and binds the response, whose
    ''' first table the grid shows. The response's table 0, row 0 carries match flags and table 1,
    ''' row 0 the credit and debit totals. Any failure, including a missing response table, is shown
    ''' in the message box.
    ''' </summary>
    Private Sub ValidateData()
        Try
            Dim ds As New DataSet
            ds = CType(ViewState("Details"), DataSet)
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
                Dim col As DataColumn
                'Set user id and account id
                If Not ds.Tables(0).Columns.Contains("LoginID") Then
                    col = New DataColumn("LoginID", GetType(String))
                    col.DefaultValue = SessionHelper.User.UserId
                    ds.Tables(0).Columns.Add(col)
                Else
                    ds.Tables(0).Columns("LoginID").DefaultValue = SessionHelper.User.UserId
                End If

                If Not ds.Tables(0).Columns.Contains("AccountId") Then
                    col = New DataColumn("AccountId", GetType(String))
                    ' The account list is disabled after upload, so this is the account chosen at
                    ' upload time.
                    col.DefaultValue = uxAccount.SelectedValue
                    ds.Tables(0).Columns.Add(col)
                Else
                    ds.Tables(0).Columns("AccountId").DefaultValue = uxAccount.SelectedValue
                End If

                If Not ds.Tables(0).Columns.Contains("FileName") Then
                    col = New DataColumn("FileName", GetType(String))
                    col.DefaultValue = ViewState("FileName")
                    ds.Tables(0).Columns.Add(col)
                Else
                    ds.Tables(0).Columns("FileName").DefaultValue = ViewState("FileName")
                End If

                Dim ResultSet As DataSet

                ' GetXml writes the data without schema, so the service receives each column name
                ' as an element name holding the value as text.
                ResultSet = proxy.ValidateBatchDetail(ds.GetXml)
                uxUploadFileGrid.DataSource = ResultSet
                uxUploadFileGrid.DataBind()

                ' Totals are formatted with "0.00", so 1500 shows as 1500.00.
                uxCrDrAmount.Text = "Credit Amount : &nbsp;" & Convert.ToDecimal(ResultSet.Tables(1).Rows(0).Item("CrAmount")).ToString("0.00") & " &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Debit Amount : &nbsp;" & Convert.ToDecimal(ResultSet.Tables(1).Rows(0).Item("DrAmount")).ToString("0.00")

                proxy.Close()

                ' Validate all record currency should be same
                If Val(ResultSet.Tables(0).Rows(0).Item("IsCurrencyMatch")) = 0 Then
                    uxCommanValidation.Visible = True
                    uxValidation.Text = "Currency should be same for all uploaded account."

                    If Val(ResultSet.Tables(0).Rows(0).Item("IsCrDrMatch")) = 0 Then
                        uxCommanValidation.Visible = True
                        uxValidation.Text = uxValidation.Text + vbCrLf + "Cr/Dr Amount should be match."
                    End If
                Else
                    If Val(ResultSet.Tables(0).Rows(0).Item("IsCrDrMatch")) = 0 Then
                        uxCommanValidation.Visible = True
                        uxValidation.Text = "Cr/Dr Amount should be match."
                    Else
                        uxCommanValidation.Visible = False
                        uxValidation.Text = String.Empty
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    Private Sub BranchAccount(ByVal BranchCode As String, ByVal AccNo As String, Optional ByVal OldAccNo As String = "")
        Dim custDS As DataSet = AdDataAccessComponent.Select("", New AdConnectionInfo(""))
    End Sub


    ''' <summary>
    ''' Sets the new page index and binds the raw sheet rows; ValidateData then rebinds with the
    ''' service's results under the same PageIndex, so the shown page carries validation output and
    ''' the totals are recomputed.
    ''' </summary>
    Private Sub uxUploadFileGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxUploadFileGrid.PageIndexChanging
        Try
            uxUploadFileGrid.PageIndex = e.NewPageIndex
            uxUploadFileGrid.DataSource = ViewState("Details")
            uxUploadFileGrid.DataBind()
            'To validate records for next page
            ValidateData()
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after every DataBind of uxUploadFileGrid, including the Nothing binds, and shows the
    ''' grid's row only when the bound page has rows.
    ''' </summary>
    Private Sub uxUploadFileGrid_DataBound(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxUploadFileGrid.DataBound
        If uxUploadFileGrid.Rows.Count > 0 Then
            uxUploadedDetailsRow.Visible = True
        Else
            uxUploadedDetailsRow.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Refuses to save if no account is chosen, if any displayed row has text in cell index 8, or
    ''' if uxValidation has text. Otherwise it stamps MainRemark, LoginID, AccountId and FileName
    ''' into the stored rows and sends them to SaveDeleteBatchDetail with id 0, where a positive
    ''' return is the new batch number.
    ''' </summary>
    Private Sub uxSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxSave.Click
        Try
            If Me.uxAccount.SelectedIndex <= 0 Then
                MessageBox.Show("Select Account.", MessageBox.eMessageType.Error)
                Exit Sub
            End If


            ' GridView.Rows holds only the page on screen, so only those rows are checked here.
            For Each row As GridViewRow In uxUploadFileGrid.Rows
                ' GridView renders an empty cell as "&nbsp;", so it is turned into an empty string
                ' first; any other text blocks the save.
                If row.Cells(8).Text = "&nbsp;" Then
                    row.Cells(8).Text = String.Empty
                End If
                If row.Cells(8).Text <> String.Empty Then
                    MessageBox.Show("validate details first.", MessageBox.eMessageType.Error)
                    Exit Sub
                End If
            Next
            If uxValidation.Text.Trim() <> String.Empty Then
                MessageBox.Show(uxValidation.Text.Trim(), MessageBox.eMessageType.Error)
                Exit Sub
            End If

            Dim ds As New DataSet
            ds = CType(ViewState("Details"), DataSet)
            Dim col As DataColumn

            ' MainRemark gets the remark text as its default, so every row carries the same
            ' remark; see ValidateData for how existing columns keep their values.
            If Not ds.Tables(0).Columns.Contains("MainRemark") Then
                col = New DataColumn("MainRemark", GetType(String))
                col.DefaultValue = uxRemarks.Text
                ds.Tables(0).Columns.Add(col)
            Else
                ds.Tables(0).Columns("MainRemark").DefaultValue = uxRemarks.Text
            End If

            If Not ds.Tables(0).Columns.Contains("LoginID") Then
                col = New DataColumn("LoginID", GetType(String))
                col.DefaultValue = SessionHelper.User.UserId
                ds.Tables(0).Columns.Add(col)
            Else
                ds.Tables(0).Columns("LoginID").DefaultValue = SessionHelper.User.UserId
            End If

            If Not ds.Tables(0).Columns.Contains("AccountId") Then
                col = New DataColumn("AccountId", GetType(String))
                col.DefaultValue = uxAccount.SelectedValue
                ds.Tables(0).Columns.Add(col)
            Else
                ds.Tables(0).Columns("AccountId").DefaultValue = uxAccount.SelectedValue
            End If

            If Not ds.Tables(0).Columns.Contains("FileName") Then
                col = New DataColumn("FileName", GetType(String))
                col.DefaultValue = ViewState("FileName")
                ds.Tables(0).Columns.Add(col)
            Else
                ds.Tables(0).Columns("FileName").DefaultValue = ViewState("FileName")
            End If

            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            ' XML with id 0 saves a new batch; uxDelete_Click calls the same method with an empty
            ' string and an id to delete.
            Dim BatchID As Integer = proxy.SaveDeleteBatchDetail(ds.GetXml, 0)
            If BatchID > 0 Then
                Dim mailError As String = String.Empty
                ds = Nothing
                ' ds is reused for the next-level user lookup; only the first row's Email is used,
                ' and a DBNull email skips the mail without any message.
                ds = proxy.GetNextLevelUser(SessionHelper.User.UserId, CType(uxAccount.SelectedValue, Integer))

                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    If Not IsDBNull(ds.Tables(0).Rows(0)("Email")) Then
                        ' SendMail reports failure only through mailError, so a mail problem never
                        ' hides the save; the success message appends that error when present.
                        Me.SendMail(CType(ds.Tables(0).Rows(0)("Email"), String), mailError, BatchID)
                    End If
                End If

                proxy.Close()

                ' A return of 0 or less skips the reset and shows no message at all.
                uxCancel_Click(Nothing, Nothing)
                MessageBox.Show("Batch file saved successfully. The batch number is " & BatchID.ToString() & IIf(mailError = String.Empty, "", ". E-mail not sent: " & mailError))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    Private Sub uxRadio_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxRadio.SelectedIndexChanged
        ' Index 0 shows the upload panel and clears it through uxCancel_Click; any other index
        ' shows the modify panel and resets its account to "Select", which hides the
        ' existing-batch grid.
        If uxRadio.SelectedIndex = 0 Then
            uxNote.Visible = True
            uxUploadPanel.Visible = True
            uxModifyPanel.Visible = False
            uxCancel_Click(Nothing, Nothing)
        Else
            Page.Master.FindControl("uxMessageBoardDiv").Visible = False
            uxNote.Visible = False

            uxUploadPanel.Visible = False
            uxModifyPanel.Visible = True
            uxAccountExisting.SelectedIndex = 0
            uxAccountExisting_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub

    Protected Sub uxDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim btndelete As Button = CType(sender, Button)
            ' The clicked button sits in a cell of a grid row, so Parent.Parent is that
            ' GridViewRow and its RowIndex picks the batch key from the grid's first DataKeys
            ' value.
            Dim grdrow As GridViewRow = CType(btndelete.Parent.Parent, GridViewRow)
            Dim grdrowindex As Integer = grdrow.RowIndex
            Dim pkvalue As Object = uxExistinBatchGrid.DataKeys(grdrowindex).Item(0)

            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            ' Empty XML with the batch key asks the service to delete; only a return of 1 resets
            ' the form and reports success, any other value leaves the page unchanged without a
            ' message.
            Dim result As Int16 = proxy.SaveDeleteBatchDetail(String.Empty, CType(pkvalue, Integer))
            If result = 1 Then
                uxCancel_Click(Nothing, Nothing)
                MessageBox.Show("Record deleted successfully")
            End If
            proxy.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads batches for the chosen account through LoadBatchDetail with the account and user ids
    ''' and binds them to uxExistinBatchGrid. Index 0 or an empty result hides the grid row and
    ''' clears the grid.
    ''' </summary>
    Private Sub uxAccountExisting_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxAccountExisting.SelectedIndexChanged
        Try
            If uxAccountExisting.SelectedIndex > 0 Then
                Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
                Dim ds As DataSet = proxy.LoadBatchDetail(CType(uxAccountExisting.SelectedValue, Integer), SessionHelper.User.UserId, 0, 0)
                proxy.Close()
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    trGrid.Visible = True
                    uxExistinBatchGrid.DataSource = ds
                    uxExistinBatchGrid.DataBind()
                    uxExistinBatchGrid_RowDataBound(Nothing, Nothing) ' Mono's GridView fills Rows only after the binding's RowDataBound events
                Else
                    trGrid.Visible = False
                    uxExistinBatchGrid.DataSource = Nothing
                    uxExistinBatchGrid.DataBind()
                End If
            Else
                trGrid.Visible = False
                uxExistinBatchGrid.DataSource = Nothing
                uxExistinBatchGrid.DataBind()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the delete button only on rows whose cell at index 4 is empty or holds the
    ''' "&amp;nbsp;" GridView renders for empty, attaching a delete confirmation; rows with text
    ''' there hide it. The loop covers the whole Rows collection, so repeated runs give the same
    ''' result.
    ''' </summary>
    Private Sub uxExistinBatchGrid_RowDataBound(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewRowEventArgs) Handles uxExistinBatchGrid.RowDataBound
        Try
            If uxExistinBatchGrid.Rows.Count > 0 Then
                If uxExistinBatchGrid.Rows(0).Cells.Count >= 4 Then
                    For Each row As GridViewRow In uxExistinBatchGrid.Rows
                        If row.Cells(4).Text = String.Empty Or row.Cells(4).Text = "&nbsp;" Then
                            CType(row.FindControl("uxDelete"), Button).Visible = True
                            MessageBox.AddDeleteConfirmation(CType(row.FindControl("uxDelete"), Button))
                        Else
                            CType(row.FindControl("uxDelete"), Button).Visible = False
                        End If
                    Next
                Else

                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Stores the chosen account in Session("AccountId"), which uxVerify_Click reads on a later
    ''' postback to find the next-level user, then lists that account's batches. Index 0 returns the
    ''' checker view to its search state and clears all three verify grids, but leaves the session
    ''' value in place.
    ''' </summary>
    Private Sub uxVerifyAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxVerifyAccount.SelectedIndexChanged
        Try
            If uxVerifyAccount.SelectedIndex > 0 Then
                If Session("AccountId") Is Nothing Then
                    Session.Add("AccountId", uxVerifyAccount.SelectedValue)
                Else
                    Session("AccountId") = uxVerifyAccount.SelectedValue
                End If

                Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
                Dim ds As DataSet = proxy.LoadBatchDetail(CType(uxVerifyAccount.SelectedValue, Integer), SessionHelper.User.UserId, 0, 0)
                proxy.Close()
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    uxVerifyBatchFileListRow.Visible = True
                    uxVerifyGrid.DataSource = ds
                    uxVerifyGrid.DataBind()
                Else
                    uxVerifyBatchFileListRow.Visible = False
                    uxVerifyGrid.DataSource = Nothing
                    uxVerifyGrid.DataBind()
                End If
            Else
                uxVerifySearch.Visible = True
                uxVerifyBatch.Visible = False
                uxVerifyBatchFileListRow.Visible = False
                uxVerifyGrid.DataSource = Nothing
                uxVerifyGrid.DataBind()

                uxBatchApprovalGrid.DataSource = Nothing
                uxBatchApprovalGrid.DataBind()
                uxBatchGrid.DataSource = Nothing
                uxBatchGrid.DataBind()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Opens one batch for verification: the clicked row's key goes to Session("BatchID") for
    ''' uxVerify_Click, and LoadBatchDetail with only that id returns approval levels in table 0,
    ''' detail rows in table 1 and totals in table 2. Tables 0 and 1 must have rows; table 2's first
    ''' row is read without its own check, so a missing totals row reaches the Catch.
    ''' </summary>
    Protected Sub uxView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim btnView As Button = DirectCast(sender, Button)
            Dim grdRow As GridViewRow = CType(btnView.Parent.Parent, GridViewRow)
            Dim grdrowIndex As Integer = grdRow.RowIndex
            Dim pkValue As Object = uxVerifyGrid.DataKeys(grdrowIndex).Item(0)

            ' Session.Add replaces an existing BatchID, so the most recently viewed batch is the
            ' one later verified.
            Session.Add("BatchID", pkValue)

            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            Dim ds As DataSet = proxy.LoadBatchDetail(0, 0, 0, CType(pkValue, Integer))
            proxy.Close()
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 AndAlso ds.Tables(1).Rows.Count > 0 Then
                uxVerifySearch.Visible = False
                uxVerifyBatch.Visible = True
                uxBatchApprovalGrid.DataSource = ds.Tables(0)
                uxBatchApprovalGrid.DataBind()
                uxBatchGrid.DataSource = ds.Tables(1)
                uxBatchGrid.DataBind()

                uxCrDrVerifyAmount.Text = "Credit Amount : &nbsp;" & Convert.ToDecimal(ds.Tables(2).Rows(0).Item("CrAmount")).ToString("0.00") & " &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Debit Amount : &nbsp;" & Convert.ToDecimal(ds.Tables(2).Rows(0).Item("DrAmount")).ToString("0.00")
            Else
                uxVerifySearch.Visible = True
                uxVerifyBatch.Visible = False

                uxBatchApprovalGrid.DataSource = Nothing
                uxBatchApprovalGrid.DataBind()
                uxBatchGrid.DataSource = Nothing
                uxBatchGrid.DataBind()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    Private Sub uxVerify_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxVerify.Click
        Try
            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            ' The batch id comes from uxView_Click and the account id from
            ' uxVerifyAccount_SelectedIndexChanged, both through session, since this runs on a
            ' separate postback.
            Dim result As Integer = proxy.VerifyBatchDetail(CType(Session("BatchID"), Integer), SessionHelper.User.UserId, uxVerifyRemarks.Text)
            ' Only a result of 1 mails the next-level user, reports success and resets the view;
            ' other results show nothing.
            If result = 1 Then
                Dim mailError As String = String.Empty
                Dim ds As DataSet = proxy.GetNextLevelUser(SessionHelper.User.UserId, CType(Session("AccountId"), Integer))
                If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 Then
                    If Not IsDBNull(ds.Tables(0).Rows(0)("Email")) Then
                        Me.SendMail(CType(ds.Tables(0).Rows(0)("Email"), String), mailError, CType(Session("BatchID"), Integer))
                    End If
                End If

                proxy.Close()

                MessageBox.Show("Batch file verified successfully" & IIf(mailError = String.Empty, "", ". E-mail not sent: " & mailError))
                uxVerifyCancel_Click(Nothing, Nothing)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    Private Sub uxVerifyCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxVerifyCancel.Click
        Try
            ' Setting "Select" and rerunning the account handler puts the checker view back into
            ' its search state.
            uxVerifyAccount.SelectedIndex = 0
            Me.uxVerifyAccount_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors uxView_Click for posted batches: ViewPostedBatch with the batch id and user 0
    ''' returns levels, detail rows and totals in tables 0, 1 and 2. Without rows in tables 0 and 1
    ''' it returns to the list and clears the detail grids and totals label.
    ''' </summary>
    Protected Sub uxPostedView_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim btnView As Button = DirectCast(sender, Button)
            Dim grdRow As GridViewRow = CType(btnView.Parent.Parent, GridViewRow)
            Dim grdrowIndex As Integer = grdRow.RowIndex
            Dim pkValue As Object = uxPostedGrid.DataKeys(grdrowIndex).Item(0)

            Session.Add("BatchID", pkValue)

            Dim proxy As New MelleLio.WsHelpDesk.Proxy.RequestClient
            Dim ds As DataSet = proxy.ViewPostedBatch(CType(pkValue, Integer), 0)
            proxy.Close()
            If ds.Tables.Count > 0 AndAlso ds.Tables(0).Rows.Count > 0 AndAlso ds.Tables(1).Rows.Count > 0 Then
                uxPostedBatch.Visible = False
                uxPostedBatchDetails.Visible = True
                uxPostedLevelGrid.DataSource = ds.Tables(0)
                uxPostedLevelGrid.DataBind()

                uxPostedBatchdetailGrid.DataSource = ds.Tables(1)
                uxPostedBatchdetailGrid.DataBind()

                uxCrDrPostedAmount.Text = "Credit Amount : &nbsp;" & Convert.ToDecimal(ds.Tables(2).Rows(0).Item("CrAmount")).ToString("0.00") & " &nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;Debit Amount : &nbsp;" & Convert.ToDecimal(ds.Tables(2).Rows(0).Item("DrAmount")).ToString("0.00")
            Else
                uxCrDrPostedAmount.Text = String.Empty
                uxPostedBatch.Visible = True
                uxPostedBatchDetails.Visible = False
                uxPostedLevelGrid.DataSource = Nothing
                uxPostedLevelGrid.DataBind()

                uxPostedBatchdetailGrid.DataSource = Nothing
                uxPostedBatchdetailGrid.DataBind()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MessageBox.eMessageType.Error)
        End Try
    End Sub

    Private Sub uxBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBack.Click
        ' PopulatePostedBatch reloads the list from the service and switches the panels back.
        PopulatePostedBatch()
    End Sub

#End Region

#Region "Private_Methods"

    'Send Email
    Private Sub SendMail(ByVal toEmailAddress As String, ByRef errorMsg As String, ByVal BatchID As Integer)
        ' Builds an HTML mail about a batch awaiting approval and sends it through SMTP with SSL,
        ' using the sender settings from getEmailConfig. Every exception, including the
        ' unset-sender check below, is caught and its message returned in errorMsg, so callers get
        ' a string instead of an exception; an empty errorMsg means nothing was raised.
        Dim mm As MailMessage
        Dim msgBody As New Text.StringBuilder
        Dim ds As New DataSet

        Try

            Dim eproxy As New MelleLio.WsHelpDesk.Proxy.AuthenticationClient
            ds = eproxy.getEmailConfig()
            eproxy.Close()

            ' DBNull and an empty string both leave no sender address; this message is what
            ' callers show after "E-mail not sent:".
            If IsDBNull(ds.Tables(0).Rows(0)("EmailId")) OrElse String.IsNullOrEmpty(ds.Tables(0).Rows(0)("EmailId")) Then
                Throw New ApplicationException("Cannot send the Email ,Help Desk Email-ID is not Configured.")
            End If

            Dim fromMail As String = ds.Tables(0).Rows(0)("EmailId").ToString()
            Dim pwd As String = ds.Tables(0).Rows(0)("PasswordText").ToString()
            Dim subject As String = "Batch Verification"

            Dim body As New Text.StringBuilder
            body.Append("<br>" & "Dear Customer" & "," & "<br>")

            Dim proxy1 As New MelleLio.WsHelpDesk.Proxy.RequestClient
            Dim batchDs As DataSet = proxy1.LoadBatchDetail(0, 0, 0, BatchID)
            ' The amount is CrAmount from table 2 of the batch details, formatted as "0.00", so
            ' 2500 becomes 2500.00. Table 2 is read before the table-0 check below, so a batch
            ' without a totals row ends in the Catch.
            body.Append("<br>" & "Batch No.[" & BatchID.ToString() & "] with amount " & Convert.ToDecimal(batchDs.Tables(2).Rows(0).Item("CrAmount")).ToString("0.00") & " is available for approval." & "<br>")

            ' The history table gets one HTML row per entry of table 0, showing Levels, NAME, Date
            ' and Remarks as their ToString text.
            If batchDs.Tables.Count > 0 AndAlso batchDs.Tables(0).Rows.Count > 0 Then
                body.Append("</br> <table style='width: 100%; border: 1px solid black;border-collapse: collapse;'>")
                body.Append("<tr>")
                body.Append("<th style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & "Authority Levels" & "</th>")
                body.Append("<th style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & "Created/Verified By" & "</th> ")
                body.Append("<th style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & "Date" & "</th>")
                body.Append("<th style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & "Remarks" & "</th>")
                body.Append("</tr>")
                Dim row As DataRow
                For Each row In batchDs.Tables(0).Rows
                    body.Append("<tr>")
                    body.Append("<td style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & row("Levels").ToString() & "</td>")
                    body.Append("<td style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & row("NAME").ToString() & "</td>")
                    body.Append("<td style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & row("Date").ToString() & "</td>")
                    body.Append("<td style='border: 1px solid black;border-collapse: collapse; padding: 5px; text-align: left'>" & row("Remarks").ToString() & "</td>")
                    body.Append("</tr>")
                Next
                body.Append("</table>")
            End If
            body.Append("<br>" & "Internet Banking Link : " & ds.Tables(0).Rows(0)("IBLink").ToString() & "<br>")
            body.Append("<br>" & "Thanks & Regards, " & "<br>" & ds.Tables(0).Rows(0)("IBLink").ToString() & "<br>")

            'Create Message
            mm = New MailMessage(fromMail, toEmailAddress, subject, body.ToString)
            mm.Priority = MailPriority.High
            mm.IsBodyHtml = True

            proxy1.Close()

            ' The SMTP host comes from the same config row as the sender address; that address and
            ' its stored password form the network credentials.
            Dim wc As SmtpClient = New SmtpClient(ds.Tables(0).Rows(0)("SmtpClient").ToString())
            wc.DeliveryMethod = SmtpDeliveryMethod.Network

            wc.Credentials = New NetworkCredential(fromMail, pwd)
            wc.EnableSsl = True
            wc.Send(mm)
            mm.Dispose()
            ' On success both the Try and the Finally sleep one second, so a sent mail holds the
            ' request about two seconds; a failure sleeps once.
            System.Threading.Thread.Sleep(1000)
        Catch ex As Exception
            errorMsg = ex.Message
        Finally
            If Not mm Is Nothing Then
                mm.Dispose()
            End If
            System.Threading.Thread.Sleep(1000)
        End Try
    End Sub

#End Region

    Private Sub uxPostedGrid_PageIndexChanging(ByVal sender As Object, ByVal e As System.Web.UI.WebControls.GridViewPageEventArgs) Handles uxPostedGrid.PageIndexChanging
        Try
            ' The new index is set before PopulatePostedBatch rebinds, so the grid shows the
            ' requested page of a freshly loaded list.
            uxPostedGrid.PageIndex = e.NewPageIndex
            PopulatePostedBatch()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "Variables"
    ''' <summary>
    ''' Upload row limit, loaded on each upload-view request by GetMaxRecordCount; 0 turns the limit
    ''' off in uxUpload_Click.
    ''' </summary>
    Private _MaxRecordCount As Integer
#End Region
End Class
