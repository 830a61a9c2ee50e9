Option Strict On
Option Explicit On

Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ASP

    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class uploadfile_aspx
        Inherits Global.UploadFile

        Private Shared __initialized As Boolean
        Private Shared __stringResource As Object
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/UploadFile.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies(7) As String
                dependencies(0) = "~/UploadFile.aspx"
                dependencies(1) = "~/HelpDesk.master"
                dependencies(2) = "~/HelpDesk.master.vb"
                dependencies(3) = "~/UserControls/HorizontalMenu.ascx"
                dependencies(4) = "~/UserControls/HorizontalMenu.ascx.vb"
                dependencies(5) = "~/UserControls/VerticalMenu.ascx"
                dependencies(6) = "~/UserControls/VerticalMenu.ascx.vb"
                dependencies(7) = "~/UploadFile.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            Me.Server.ScriptTimeout = 30000000
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Value = "0"
            ctrl.Selected = True
            ctrl.Text = "Upload new batch"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Value = "1"
            ctrl.Text = "Modify existing uploaded batch"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control2(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control3())
            __ctrl.Add(Me.__BuildControl__control4())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRadio() As RadioButtonList
            Dim ctrl As New RadioButtonList()
            Me.uxRadio = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxRadio"
            ctrl.AutoPostBack = True
            ctrl.RepeatColumns = 2
            Me.__BuildControl__control2(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Value = "0"
            ctrl.Selected = True
            ctrl.Text = "Select"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control5(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control6())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccount() As DropDownList
            Dim ctrl As New DropDownList()
            Me.uxAccount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxAccount"
            ctrl.CssClass = "form-control"
            ctrl.CausesValidation = True
            ctrl.EnableTheming = True
            ctrl.Font.Bold = True
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(500, UnitType.Pixel)
            ctrl.Height = New Unit(22, UnitType.Pixel)
            Me.__BuildControl__control5(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUploadFile() As FileUpload
            Dim ctrl As New FileUpload()
            Me.uxUploadFile = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxUploadFile"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUpload() As Button
            Dim ctrl As New Button()
            Me.uxUpload = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxUpload"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.Text = "Upload"
            ctrl.CssClass = "btn btn-default"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Sr. No."
            ctrl.DataField = "SrNo"
            ctrl.ItemStyle.Width = New Unit(5, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(5, UnitType.Percentage)
            Me.__BuildControl__control13(ctrl.HeaderStyle)
            Me.__BuildControl__control14(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control16(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Old Acc. Number"
            ctrl.DataField = "OldAccountNumber"
            ctrl.ItemStyle.Width = New Unit(12, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(12, UnitType.Percentage)
            Me.__BuildControl__control16(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control18(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Account Number"
            ctrl.DataField = "AccountNumber"
            ctrl.ItemStyle.Width = New Unit(10, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(10, UnitType.Percentage)
            Me.__BuildControl__control18(ctrl.HeaderStyle)
            Me.__BuildControl__control19(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control21(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Name"
            ctrl.DataField = "AccountName"
            ctrl.ItemStyle.Width = New Unit(19, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(20, UnitType.Percentage)
            Me.__BuildControl__control21(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control23(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control24(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Amount"
            ctrl.DataField = "Amount"
            ctrl.DataFormatString = "{0:#0.00}"
            ctrl.ItemStyle.Width = New Unit(7, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(7, UnitType.Percentage)
            Me.__BuildControl__control23(ctrl.HeaderStyle)
            Me.__BuildControl__control24(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control26(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Type"
            ctrl.DataField = "TransactionType"
            ctrl.ItemStyle.Width = New Unit(5, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(4, UnitType.Percentage)
            Me.__BuildControl__control26(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control28(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Remarks"
            ctrl.DataField = "Remarks"
            ctrl.ItemStyle.Width = New Unit(12, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(12, UnitType.Percentage)
            Me.__BuildControl__control28(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Branch Code"
            ctrl.DataField = "BranchCode"
            ctrl.ItemStyle.Width = New Unit(5.9!, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(5, UnitType.Percentage)
            Me.__BuildControl__control30(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Validation"
            ctrl.DataField = "ValidationRemark"
            ctrl.ItemStyle.ForeColor = System.Drawing.Color.Red
            ctrl.ItemStyle.Width = New Unit(20, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(20, UnitType.Percentage)
            Me.__BuildControl__control32(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control12())
            __ctrl.Add(Me.__BuildControl__control15())
            __ctrl.Add(Me.__BuildControl__control17())
            __ctrl.Add(Me.__BuildControl__control20())
            __ctrl.Add(Me.__BuildControl__control22())
            __ctrl.Add(Me.__BuildControl__control25())
            __ctrl.Add(Me.__BuildControl__control27())
            __ctrl.Add(Me.__BuildControl__control29())
            __ctrl.Add(Me.__BuildControl__control31())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUploadFileGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxUploadFileGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxUploadFileGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = False
            ctrl.CssClass = "grid"
            Me.__BuildControl__control11(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            <legend>Batch File details </legend>" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxUploadFileGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                          " & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control10())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            Me.__BuildControl__control9(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCrDrAmount() As Label
            Dim ctrl As New Label()
            Me.uxCrDrAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCrDrAmount"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            ctrl.ColSpan = 3
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            parser.AddParsedSubObject(Me.__BuildControluxCrDrAmount())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control34(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control35())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.__BuildControl__control34(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
            ctrl.Width = "20px"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Remarks:" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxRemarks() As TextBox
            Dim ctrl As New TextBox()
            Me.uxRemarks = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxRemarks"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 2
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxRemarks())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control37(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control38())
            __ctrl.Add(Me.__BuildControl__control39())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            Me.__BuildControl__control37(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxValidation() As Label
            Dim ctrl As New Label()
            Me.uxValidation = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxValidation"
            ctrl.Text = ""
            ctrl.ForeColor = System.Drawing.Color.Red
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            ctrl.ColSpan = 3
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           "))
            parser.AddParsedSubObject(Me.__BuildControluxValidation())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control40(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control41())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCommanValidation() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.uxCommanValidation = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2 customer-details")
            ctrl.ID = "uxCommanValidation"
            Me.__BuildControl__control40(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxSave() As Button
            Dim ctrl As New Button()
            Me.uxSave = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.Text = "Save"
            ctrl.CssClass = "btn btn-default"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCancel() As Button
            Dim ctrl As New Button()
            Me.uxCancel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.CausesValidation = False
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Cancel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right")
            ctrl.ColSpan = 3
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxSave())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            parser.AddParsedSubObject(Me.__BuildControluxCancel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control43(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control44())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2 customer-details")
            Me.__BuildControl__control43(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control7(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control8())
            __ctrl.Add(Me.__BuildControl__control33())
            __ctrl.Add(Me.__BuildControl__control36())
            __ctrl.Add(Me.__BuildControluxCommanValidation())
            __ctrl.Add(Me.__BuildControl__control42())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUploadedDetailsRow() As HtmlTable
            Dim ctrl As New HtmlTable()
            Me.uxUploadedDetailsRow = ctrl
            ctrl.Border = 1
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.Width = "100%"
            ctrl.ID = "uxUploadedDetailsRow"
            ctrl.Visible = False
            Me.__BuildControl__control7(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxUploadPanel() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("panel")
            Me.uxUploadPanel = ctrl
            ctrl.ID = "uxUploadPanel"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(0, 363, True))
            parser.AddParsedSubObject(Me.__BuildControluxAccount())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(363, 306, True))
            parser.AddParsedSubObject(Me.__BuildControluxUploadFile())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td class=""bold"" align=""left"">" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxUpload())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           " & vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    " & vbCrLf & "                    </table>" & vbCrLf & "            <br />" & vbCrLf & "                 "))
            parser.AddParsedSubObject(Me.__BuildControluxUploadedDetailsRow())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "              "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxNote() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("label")
            Me.uxNote = ctrl
            ctrl.ID = "uxNote"
            ctrl.Visible = False
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "span-text")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "color: red; font-size: small")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
            ctrl.Width = "150px"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Select Account:" & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Value = "0"
            ctrl.Selected = True
            ctrl.Text = "Select"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control50(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control51())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxAccountExisting() As DropDownList
            Dim ctrl As New DropDownList()
            Me.uxAccountExisting = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxAccountExisting"
            ctrl.CssClass = "form-control"
            ctrl.CausesValidation = True
            ctrl.EnableTheming = True
            ctrl.Font.Bold = True
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(500, UnitType.Pixel)
            ctrl.Height = New Unit(25, UnitType.Pixel)
            ctrl.AutoPostBack = True
            Me.__BuildControl__control50(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                           "))
            parser.AddParsedSubObject(Me.__BuildControluxAccountExisting())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control47(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control48())
            __ctrl.Add(Me.__BuildControl__control49())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2 customer-details ")
            Me.__BuildControl__control47(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxDelete"
            ctrl.Text = "Delete"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.CssClass = "btn btn-default"
            AddHandler ctrl.Click, AddressOf Me.uxDelete_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control56(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            parser.AddParsedSubObject(Me.__BuildControl__control57())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As TemplateField
            Dim ctrl As New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control56), Nothing)
            ctrl.HeaderStyle.Width = New Unit(50, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control54(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control55())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxExistinBatchGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxExistinBatchGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxExistinBatchGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = True
            ctrl.PageSize = 10
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            ctrl.DataKeyNames = New String() {"Batch NO"}
            ctrl.HeaderStyle.CssClass = "grid-1"
            Me.__BuildControl__control54(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <br />" & vbCrLf & "                            <legend>Batch File details </legend>" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxExistinBatchGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control52(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control53())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControltrGrid() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.trGrid = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            ctrl.ID = "trGrid"
            ctrl.Visible = False
            Me.__BuildControl__control52(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control45(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control46())
            __ctrl.Add(Me.__BuildControltrGrid())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTable1() As HtmlTable
            Dim ctrl As New HtmlTable()
            Me.Table1 = ctrl
            ctrl.Border = 1
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.Width = "100%"
            ctrl.ID = "Table1"
            ctrl.Visible = True
            Me.__BuildControl__control45(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxModifyPanel() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("panel")
            Me.uxModifyPanel = ctrl
            ctrl.ID = "uxModifyPanel"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            parser.AddParsedSubObject(Me.__BuildControlTable1())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxMakerView() As View
            Dim ctrl As New View()
            Me.uxMakerView = ctrl
            ctrl.ID = "uxMakerView"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(669, 302, True))
            parser.AddParsedSubObject(Me.__BuildControluxRadio())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </td>" & vbCrLf & vbCrLf & "                        </tr>" & vbCrLf & "                    </table>" & vbCrLf & "                    <br />" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxUploadPanel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxNote())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxModifyPanel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & vbCrLf & "                    " & vbCrLf & "                </fieldset>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bold")
            ctrl.Width = "150px"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Select Account:" & vbCrLf & "                                "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control64() As ListItem
            Dim ctrl As New ListItem()
            ctrl.Value = "0"
            ctrl.Selected = True
            ctrl.Text = "Select"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(ByVal __ctrl As ListItemCollection)
            __ctrl.Add(Me.__BuildControl__control64())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyAccount() As DropDownList
            Dim ctrl As New DropDownList()
            Me.uxVerifyAccount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifyAccount"
            ctrl.CssClass = "form-control"
            ctrl.CausesValidation = True
            ctrl.EnableTheming = True
            ctrl.Font.Bold = True
            ctrl.AppendDataBoundItems = True
            ctrl.Width = New Unit(500, UnitType.Pixel)
            ctrl.Height = New Unit(25, UnitType.Pixel)
            ctrl.AutoPostBack = True
            Me.__BuildControl__control63(ctrl.Items)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                     "))
            parser.AddParsedSubObject(Me.__BuildControluxVerifyAccount())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control60(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control61())
            __ctrl.Add(Me.__BuildControl__control62())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2 customer-details ")
            Me.__BuildControl__control60(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control70() As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxView"
            ctrl.Text = "View"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.CssClass = "btn btn-default"
            AddHandler ctrl.Click, AddressOf Me.uxView_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control69(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            parser.AddParsedSubObject(Me.__BuildControl__control70())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control68() As TemplateField
            Dim ctrl As New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control69), Nothing)
            ctrl.HeaderStyle.Width = New Unit(50, UnitType.Pixel)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control68())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxVerifyGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifyGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = True
            ctrl.PageSize = 10
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            ctrl.DataKeyNames = New String() {"Batch NO"}
            Me.__BuildControl__control67(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <br />" & vbCrLf & "                            <legend >Batch File details </legend>" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxVerifyGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control65(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control66())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyBatchFileListRow() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.uxVerifyBatchFileListRow = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            ctrl.ID = "uxVerifyBatchFileListRow"
            ctrl.Visible = False
            Me.__BuildControl__control65(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control58(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control59())
            __ctrl.Add(Me.__BuildControluxVerifyBatchFileListRow())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTable2() As HtmlTable
            Dim ctrl As New HtmlTable()
            Me.Table2 = ctrl
            ctrl.Border = 1
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.Width = "100%"
            ctrl.ID = "Table2"
            ctrl.Visible = True
            Me.__BuildControl__control58(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifySearch() As Panel
            Dim ctrl As New Panel()
            Me.uxVerifySearch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifySearch"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControlTable2())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control73(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(15, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control72() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Description"
            ctrl.DataField = "Levels"
            Me.__BuildControl__control73(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control75(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(20, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control74() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "User Name"
            ctrl.DataField = "Name"
            Me.__BuildControl__control75(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control77(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(20, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control76() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Created / Verified on "
            ctrl.DataField = "Date"
            ctrl.DataFormatString = "{0:dd-MMM-yyyy}"
            Me.__BuildControl__control77(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control79(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(50, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control78() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Remarks"
            ctrl.DataField = "Remarks"
            Me.__BuildControl__control79(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control71(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control72())
            __ctrl.Add(Me.__BuildControl__control74())
            __ctrl.Add(Me.__BuildControl__control76())
            __ctrl.Add(Me.__BuildControl__control78())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxBatchApprovalGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxBatchApprovalGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxBatchApprovalGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            Me.__BuildControl__control71(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control80() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("legend")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:100%")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Batch File details "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control83(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control82() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Sr. No."
            ctrl.DataField = "SrNo"
            ctrl.ItemStyle.Width = New Unit(50, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(50, UnitType.Pixel)
            Me.__BuildControl__control83(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control85(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control84() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Old Acc. Number"
            ctrl.DataField = "OldAccountNumber"
            ctrl.ItemStyle.Width = New Unit(100, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(100, UnitType.Pixel)
            Me.__BuildControl__control85(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control87(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control88(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control86() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Account Number"
            ctrl.DataField = "AccountNumber"
            ctrl.ItemStyle.Width = New Unit(100, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(100, UnitType.Pixel)
            Me.__BuildControl__control87(ctrl.HeaderStyle)
            Me.__BuildControl__control88(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control90(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control89() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Name"
            ctrl.DataField = "AccountName"
            ctrl.ItemStyle.Width = New Unit(200, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control90(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control92(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control93(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control91() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Amount"
            ctrl.DataField = "Amount"
            ctrl.DataFormatString = "{0:#0.00}"
            ctrl.ItemStyle.Width = New Unit(100, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(100, UnitType.Pixel)
            Me.__BuildControl__control92(ctrl.HeaderStyle)
            Me.__BuildControl__control93(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control95(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control94() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Type"
            ctrl.DataField = "TransactionType"
            ctrl.ItemStyle.Width = New Unit(70, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(70, UnitType.Pixel)
            Me.__BuildControl__control95(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control97(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control96() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Remarks"
            ctrl.DataField = "Remarks"
            ctrl.ItemStyle.Width = New Unit(200, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control97(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control99(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control98() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Branch Code"
            ctrl.DataField = "BranchCode"
            ctrl.ItemStyle.Width = New Unit(60, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(60, UnitType.Pixel)
            Me.__BuildControl__control99(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control81(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control82())
            __ctrl.Add(Me.__BuildControl__control84())
            __ctrl.Add(Me.__BuildControl__control86())
            __ctrl.Add(Me.__BuildControl__control89())
            __ctrl.Add(Me.__BuildControl__control91())
            __ctrl.Add(Me.__BuildControl__control94())
            __ctrl.Add(Me.__BuildControl__control96())
            __ctrl.Add(Me.__BuildControl__control98())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxBatchGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxBatchGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxBatchGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = False
            ctrl.CssClass = "grid"
            Me.__BuildControl__control81(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCrDrVerifyAmount() As Label
            Dim ctrl As New Label()
            Me.uxCrDrVerifyAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCrDrVerifyAmount"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyRemarks() As TextBox
            Dim ctrl As New TextBox()
            Me.uxVerifyRemarks = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifyRemarks"
            ctrl.TextMode = TextBoxMode.MultiLine
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerify() As Button
            Dim ctrl As New Button()
            Me.uxVerify = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerify"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.Text = "Verify"
            ctrl.CssClass = "btn btn-default"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyCancel() As Button
            Dim ctrl As New Button()
            Me.uxVerifyCancel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifyCancel"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.CausesValidation = False
            ctrl.CssClass = "btn btn-default"
            ctrl.Text = "Cancel"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxVerifyBatch() As Panel
            Dim ctrl As New Panel()
            Me.uxVerifyBatch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxVerifyBatch"
            ctrl.Visible = False
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       <table  width=""100%""  >" & vbCrLf & "                           <tr>" & vbCrLf & "                               <td colspan=""2"" class=""grid"">" & vbCrLf & "                           "))
            parser.AddParsedSubObject(Me.__BuildControluxBatchApprovalGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   </td>" & vbCrLf & "                               </tr>" & vbCrLf & "                           <tr >" & vbCrLf & "                               <td colspan=""2"" class=""grid"">" & vbCrLf & "                                    "))
            parser.AddParsedSubObject(Me.__BuildControl__control80())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxBatchGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   </td>" & vbCrLf & "                           </tr>" & vbCrLf & "                          <tr>" & vbCrLf & "                              <br />" & vbCrLf & "                         <td style=""text-align: left"" colspan=""3"">" & vbCrLf & "                             "))
            parser.AddParsedSubObject(Me.__BuildControluxCrDrVerifyAmount())
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(971, 271, True))
            parser.AddParsedSubObject(Me.__BuildControluxVerifyRemarks())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                     </tr>" & vbCrLf & "                          <tr  class=""bg2 customer-details"" >" & vbCrLf & "                                <td style=""text-align: right"" colspan =""3"">" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxVerify())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            parser.AddParsedSubObject(Me.__BuildControluxVerifyCancel())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                       </table>" & vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCheckerView() As View
            Dim ctrl As New View()
            Me.uxCheckerView = ctrl
            ctrl.ID = "uxCheckerView"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <fieldset>" & vbCrLf & "                    <legend>Varify Batch </legend>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxVerifySearch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxVerifyBatch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                </fieldset>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control106() As Button
            Dim ctrl As New Button()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxView"
            ctrl.Text = "View"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.CssClass = "btn btn-default "
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "padding-top: 2px; padding-bottom: 2px;")
            AddHandler ctrl.Click, AddressOf Me.uxPostedView_Click
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control105(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                             "))
            parser.AddParsedSubObject(Me.__BuildControl__control106())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control104() As TemplateField
            Dim ctrl As New TemplateField()
            ctrl.ItemTemplate = New CompiledBindableTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control105), Nothing)
            ctrl.HeaderStyle.Width = New Unit(1, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control108(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Center
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control107() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Batch No."
            ctrl.DataField = "BatchNo"
            ctrl.ItemStyle.Width = New Unit(7, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(7, UnitType.Percentage)
            ctrl.ItemStyle.HorizontalAlign = HorizontalAlign.Left
            Me.__BuildControl__control108(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control110(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control111(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control109() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Batch Amount"
            ctrl.DataField = "BatchAmount"
            ctrl.DataFormatString = "{0:#0.00}"
            ctrl.ItemStyle.Width = New Unit(10, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(10, UnitType.Percentage)
            Me.__BuildControl__control110(ctrl.HeaderStyle)
            Me.__BuildControl__control111(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control113(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control112() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Account Number"
            ctrl.DataField = "AccountNo"
            ctrl.ItemStyle.Width = New Unit(7, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(7, UnitType.Percentage)
            Me.__BuildControl__control113(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control115(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control114() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Name"
            ctrl.DataField = "Name"
            ctrl.ItemStyle.Width = New Unit(50, UnitType.Percentage)
            ctrl.HeaderStyle.Width = New Unit(50, UnitType.Percentage)
            Me.__BuildControl__control115(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control103(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control104())
            __ctrl.Add(Me.__BuildControl__control107())
            __ctrl.Add(Me.__BuildControl__control109())
            __ctrl.Add(Me.__BuildControl__control112())
            __ctrl.Add(Me.__BuildControl__control114())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxPostedGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxPostedGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            ctrl.DataKeyNames = New String() {"ID"}
            ctrl.HeaderStyle.CssClass = "grid-1"
            Me.__BuildControl__control103(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control102() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 3
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                <br />" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control101(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control102())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTr1() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.Tr1 = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            ctrl.ID = "Tr1"
            ctrl.Visible = True
            Me.__BuildControl__control101(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control100(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControlTr1())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlTable3() As HtmlTable
            Dim ctrl As New HtmlTable()
            Me.Table3 = ctrl
            ctrl.Border = 1
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.Width = "100%"
            ctrl.ID = "Table3"
            ctrl.Visible = True
            Me.__BuildControl__control100(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedBatch() As Panel
            Dim ctrl As New Panel()
            Me.uxPostedBatch = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxPostedBatch"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            parser.AddParsedSubObject(Me.__BuildControlTable3())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control123(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(17, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control122() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Description"
            ctrl.DataField = "Levels"
            Me.__BuildControl__control123(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control125(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(20, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control124() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "User Name"
            ctrl.DataField = "Name"
            Me.__BuildControl__control125(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control127(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(20, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control126() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Created / Verified on "
            ctrl.DataField = "Date"
            ctrl.DataFormatString = "{0:dd-MMM-yyyy}"
            Me.__BuildControl__control127(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control129(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
            __ctrl.Width = New Unit(30, UnitType.Percentage)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control128() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Remarks"
            ctrl.DataField = "Remarks"
            Me.__BuildControl__control129(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control121(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control122())
            __ctrl.Add(Me.__BuildControl__control124())
            __ctrl.Add(Me.__BuildControl__control126())
            __ctrl.Add(Me.__BuildControl__control128())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedLevelGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxPostedLevelGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxPostedLevelGrid"
            ctrl.Width = New Unit(98, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = True
            ctrl.CssClass = "grid"
            ctrl.HeaderStyle.CssClass = "grid-1"
            Me.__BuildControl__control121(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control120() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   <br />" & vbCrLf & "                           "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedLevelGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control119(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control120())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control118() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            Me.__BuildControl__control119(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control135(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control134() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Sr. No."
            ctrl.DataField = "SrNo"
            ctrl.ItemStyle.Width = New Unit(50, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(60, UnitType.Pixel)
            Me.__BuildControl__control135(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control137(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control136() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Old Acc. Number"
            ctrl.DataField = "OldAccountNumber"
            ctrl.ItemStyle.Width = New Unit(100, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(100, UnitType.Pixel)
            Me.__BuildControl__control137(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control139(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control140(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control138() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Account Number"
            ctrl.DataField = "AccountNumber"
            ctrl.ItemStyle.Width = New Unit(90, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(90, UnitType.Pixel)
            Me.__BuildControl__control139(ctrl.HeaderStyle)
            Me.__BuildControl__control140(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control142(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control141() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Name"
            ctrl.DataField = "AccountName"
            ctrl.ItemStyle.Width = New Unit(200, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control142(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control144(ByVal __ctrl As TableItemStyle)
            __ctrl.CssClass = ".selnora-th"
            __ctrl.HorizontalAlign = HorizontalAlign.Center
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control145(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Right
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control143() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Amount"
            ctrl.DataField = "Amount"
            ctrl.DataFormatString = "{0:#0.00}"
            ctrl.ItemStyle.Width = New Unit(100, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(100, UnitType.Pixel)
            Me.__BuildControl__control144(ctrl.HeaderStyle)
            Me.__BuildControl__control145(ctrl.ItemStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control147(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control146() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Type"
            ctrl.DataField = "TransactionType"
            ctrl.ItemStyle.Width = New Unit(70, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(70, UnitType.Pixel)
            Me.__BuildControl__control147(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control149(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control148() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Remarks"
            ctrl.DataField = "Remarks"
            ctrl.ItemStyle.Width = New Unit(200, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(200, UnitType.Pixel)
            Me.__BuildControl__control149(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control151(ByVal __ctrl As TableItemStyle)
            __ctrl.HorizontalAlign = HorizontalAlign.Left
            __ctrl.CssClass = ".selnora-th"
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control150() As BoundField
            Dim ctrl As New BoundField()
            ctrl.HeaderText = "Branch Code"
            ctrl.DataField = "BranchCode"
            ctrl.ItemStyle.Width = New Unit(50, UnitType.Pixel)
            ctrl.HeaderStyle.Width = New Unit(50, UnitType.Pixel)
            Me.__BuildControl__control151(ctrl.HeaderStyle)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control133(ByVal __ctrl As DataControlFieldCollection)
            __ctrl.Add(Me.__BuildControl__control134())
            __ctrl.Add(Me.__BuildControl__control136())
            __ctrl.Add(Me.__BuildControl__control138())
            __ctrl.Add(Me.__BuildControl__control141())
            __ctrl.Add(Me.__BuildControl__control143())
            __ctrl.Add(Me.__BuildControl__control146())
            __ctrl.Add(Me.__BuildControl__control148())
            __ctrl.Add(Me.__BuildControl__control150())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedBatchdetailGrid() As GridView
            Dim ctrl As New GridView()
            Me.uxPostedBatchdetailGrid = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxPostedBatchdetailGrid"
            ctrl.Width = New Unit(100, UnitType.Percentage)
            ctrl.AutoGenerateColumns = False
            ctrl.PageSize = 10
            ctrl.AllowPaging = False
            ctrl.CssClass = "grid"
            Me.__BuildControl__control133(ctrl.Columns)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control132() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            ctrl.ColSpan = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "grid")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                   <legend style=""margin: 0px 0px 0px 0px; width:100%"">Batch File details </legend>" & vbCrLf & "                                   <br />" & vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedBatchdetailGrid())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                               "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control131(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control132())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control130() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2")
            Me.__BuildControl__control131(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxCrDrPostedAmount() As Label
            Dim ctrl As New Label()
            Me.uxCrDrPostedAmount = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxCrDrPostedAmount"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Width = New Unit(98, UnitType.Percentage)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control154() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: left")
            ctrl.ColSpan = 2
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                             "))
            parser.AddParsedSubObject(Me.__BuildControluxCrDrPostedAmount())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                         "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control153(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control154())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control152() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            Me.__BuildControl__control153(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxBack() As Button
            Dim ctrl As New Button()
            Me.uxBack = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxBack"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "submit")
            ctrl.Text = "Back"
            ctrl.CssClass = "btn btn-default"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control157() As HtmlTableCell
            Dim ctrl As New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: right")
            ctrl.ColSpan = 3
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            parser.AddParsedSubObject(Me.__BuildControluxBack())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            " & vbCrLf & "                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control156(ByVal __ctrl As HtmlTableCellCollection)
            __ctrl.Add(Me.__BuildControl__control157())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control155() As HtmlTableRow
            Dim ctrl As New HtmlTableRow()
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "bg2 customer-details")
            Me.__BuildControl__control156(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control117(ByVal __ctrl As HtmlTableRowCollection)
            __ctrl.Add(Me.__BuildControl__control118())
            __ctrl.Add(Me.__BuildControl__control130())
            __ctrl.Add(Me.__BuildControl__control152())
            __ctrl.Add(Me.__BuildControl__control155())
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control116() As HtmlTable
            Dim ctrl As New HtmlTable()
            ctrl.Border = 1
            ctrl.CellPadding = 0
            ctrl.CellSpacing = 0
            ctrl.Width = "100%"
            ctrl.Visible = True
            Me.__BuildControl__control117(ctrl.Rows)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedBatchDetails() As Panel
            Dim ctrl As New Panel()
            Me.uxPostedBatchDetails = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "uxPostedBatchDetails"
            ctrl.Visible = False
            ctrl.Width = New Unit(100, UnitType.Percentage)
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       "))
            parser.AddParsedSubObject(Me.__BuildControl__control116())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxPostedView() As View
            Dim ctrl As New View()
            Me.uxPostedView = ctrl
            ctrl.ID = "uxPostedView"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 <fieldset>" & vbCrLf & "                    <legend style=""margin: 0px 0px 0px 0px;"">Posted Batch Details </legend>" & vbCrLf & "                    "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedBatch())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    " & vbCrLf & "                     "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedBatchDetails())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                </fieldset>" & vbCrLf & "            "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControluxMView() As MultiView
            Dim ctrl As New MultiView()
            Me.uxMView = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "uxMView"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControluxMakerView())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControluxCheckerView())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "            "))
            parser.AddParsedSubObject(Me.__BuildControluxPostedView())
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlContent1(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.__BuildControluxMView())
            __ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderContent1))
        End Sub

        Private Sub __RenderContent1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            __w.Write(vbCrLf & "    <script type=""text/javascript"">" & vbCrLf & "      " & vbCrLf & "       if ((navigator.userAgent.indexOf(""MSIE"") != -1) || (!!document.documentMode == true)) //IF IE > 10" & vbCrLf & "        {" & vbCrLf & "            window.onload = function () {" & vbCrLf & "                var GridId = """)
            __w.Write(Me.uxUploadFileGrid.ClientID)
            __w.Write(""";" & vbCrLf & "                IE(GridId, 200)" & vbCrLf & "                GridId = """)
            __w.Write(Me.uxBatchGrid.ClientID)
            __w.Write(""";" & vbCrLf & "                IE(GridId, 200)" & vbCrLf & vbCrLf & "                GridId = """)
            __w.Write(Me.uxPostedBatchdetailGrid.ClientID)
            __w.Write(""";" & vbCrLf & "            GoogleChrome(GridId, 200)" & vbCrLf & "                " & vbCrLf & "            }" & vbCrLf & "        }" & vbCrLf & "       else {" & vbCrLf & "             var  GridId = """)
            __w.Write(Me.uxBatchGrid.ClientID)
            __w.Write(""";" & vbCrLf & "             GoogleChrome(GridId, 200)" & vbCrLf & "             GridId = """)
            __w.Write(Me.uxUploadFileGrid.ClientID)
            __w.Write(""";" & vbCrLf & "             GoogleChrome(GridId, 200)" & vbCrLf & vbCrLf & "              GridId = """)
            __w.Write(Me.uxPostedBatchdetailGrid.ClientID)
            Me.WriteUTF8ResourceString(__w, 1242, 6025, True)
            parameterContainer.Controls(0).RenderControl(__w)
            __w.Write(vbCrLf & vbCrLf & vbCrLf & "    </div>" & vbCrLf)
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As uploadfile_aspx)
            __ctrl.Title = ""
            __ctrl.MasterPageFile = "~/HelpDesk.master"
            __ctrl.Theme = "bank_theme1"
            Me.InitializeCulture()
            Me.AddContentTemplate("CPH_HelpDesk", New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControlContent1)))
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf))
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -655179853
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As System.Web.HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
