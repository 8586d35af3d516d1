' Lets a user pick categories loaded from MedicineBLL, load the items of those categories for the
' session's StoreCounter value, and edit each item's minimum and maximum stock and three reorder
' levels before saving them in one batch. Two panels share the page: divReorderUpdation holds the
' category repeater, divReorderUpdationEntry holds the item repeater, and the handlers switch
' which one is visible. Control runs from Page_Load and FillCategory to btnShow_Click, which
' queries and binds items, then to btSave_Click, which validates every row and sends the list to
' PharmacyStoreBLL. btnClose_Click returns to the categories. Each handler logs its exceptions and
' reports them through a ShowError client script instead of letting them reach the page.
Imports System.Web
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain


Partial Class PharmacyStore_ItemwiseReorderLevelUpdation
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Shared helper for session checks, logging and client scripts; the catch blocks create their
    ''' own local GenFunction that shadows this field.
    ''' </summary>
    Private _genFun As New GenFunction

#Region "Page Load"

    ''' <summary>
    ''' Purpose     : For Page Load
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' CheckSession runs on every request, postbacks included, before any panel is touched.
            _genFun.CheckSession()
            ' Panel visibility is set here only on the first request; later switches come from the
            ' button handlers.
            If Not IsPostBack Then
                divReorderUpdationEntry.Visible = False
                divReorderUpdation.Visible = True
                FillCategory()
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            ' Logs the method name, message and request URL, then shows a generic error so the
            ' page still renders.
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error', 'Something went wrong ')", False)
        End Try
    End Sub
#End Region

#Region "Fill Category"
    ''' <summary>
    ''' Purpose     : For Fill Category
    ''' </summary>
    Private Sub FillCategory()
        Dim _tblCategory As DataTable

        Try
            ' The category repeater is the only place btnShow_Click reads selections from, so an
            ' empty result leaves the user nothing to choose.
            _tblCategory = New MedicineBLL().GetMedCategory("")
            ' A null table and a table with zero rows are treated alike and both show the load
            ' failure message.
            If Not IsNothing(_tblCategory) AndAlso _tblCategory.Rows.Count > 0 Then
                rptCategory.DataSource = _tblCategory
                rptCategory.DataBind()
            Else
                _genFun.RunScript(Me, "ShowError('Error', 'Failed to load categories ')", False)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error', 'Failed to load categories ')", False)
        End Try
    End Sub
#End Region

#Region "Button"

    ''' <summary>
    ''' Purpose     : For Show button
    ''' </summary>
    Protected Sub btnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShow.Click
        Try
            Dim ldtFinal As DataTable
            Dim i As Integer
            ' Accumulates a quoted, comma-separated list of the checked category codes to pass to
            ' the item query.
            Dim categoryCodes As String = ""
            ' Walks every repeater row; rows whose chkRoWSelect box is unchecked add nothing.
            For i = 0 To rptCategory.Items.Count - 1
                If CType(rptCategory.Items(i).FindControl("chkRoWSelect"), CheckBox).Checked Then
                    ' Each selected code is wrapped in single quotes with any embedded quote
                    ' doubled, so codes C01 and X'Y build 'C01','X''Y', before the trailing comma
                    ' is cut.
                    categoryCodes = categoryCodes & "'" & CType(rptCategory.Items(i).FindControl("hdnCatCode"), HtmlInputHidden).Value.Replace("'", "''") & "',"
                End If
            Next
            ' Removes the trailing comma; if nothing was checked the string stays empty and the
            ' else branch asks for a selection.
            categoryCodes = categoryCodes.TrimEnd(","c)
            If categoryCodes <> "" Then
                ' The quoted list is passed together with the session's StoreCounter value.
                ldtFinal = New PharmacyStoreBLL().GetItemwiseReorderUpdation(Session("StoreCounter"), categoryCodes)

                ' No table, or a query that returns no rows, shows the warning and keeps the category list open.
                If ldtFinal IsNot Nothing AndAlso ldtFinal.Rows.Count > 0 Then
                    If ldtFinal Is Nothing Then
                        _genFun.RunScript(Me, "ShowError('Warning','No records found for these values')", False)
                        hidFocus.Value = "input[aria-controls=tblCategory]"
                    Else
                        ' Switches to the entry panel and binds the rows there; the category check
                        ' boxes keep their state in the hidden panel for a later return.
                        divReorderUpdationEntry.Visible = True
                        divReorderUpdation.Visible = False
                        rptReorderUpdation.DataSource = ldtFinal
                        rptReorderUpdation.DataBind()
                        ' hidFocus carries a selector for the client side, here the first row's
                        ' minimum stock box by its generated id.
                        hidFocus.Value = "#rptReorderUpdation_txtMinStock_0"
                    End If
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','No records found for these values')", False)
                    hidFocus.Value = "input[aria-controls=tblCategory]"
                End If

            Else
                _genFun.RunScript(Me, "ShowError('Warning','Please select category')", False)
                ' Points focus at the first category check box so the user can start selecting.
                hidFocus.Value = "#rptCategory_chkRoWSelect_0"
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error', 'Failed to load details ')", False)
        End Try
    End Sub

    ''' <summary>
    ''' Purpose     : For Save button
    ''' </summary>
    Protected Sub btSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSave.Click
        ' Collects one DTO per row; nothing is sent until every row has passed all checks.
        Dim _ResultList As New List(Of ReOrderUpdationStoreDTO)
        Dim _ReOrderUpdationDTO As ReOrderUpdationStoreDTO
        Try
            Dim _result As Object

            Dim i As Integer
            With rptReorderUpdation
                ' Rows are checked in order, and each failed check shows a warning naming the
                ' item, sets focus on the offending box and leaves the method, so an error in any
                ' row saves none of the rows.
                For i = 0 To rptReorderUpdation.Items.Count - 1
                    ' Every comparison reads the box again and treats an empty box as 0; text that
                    ' is not a whole number makes Integer.Parse throw, which lands in the catch
                    ' block and shows the save failure message.
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)) Then
                        ' JavaScriptStringEncode escapes the item label so quotes in it cannot end
                        ' the ShowError string literal.
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum stock must be greater than minimum stock')", False)
                        CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Focus()
                        Exit Sub
                    End If

                    ' Together the checks enforce min stock <= reorder min <= reorder medium <=
                    ' reorder max <= max stock, with equal values allowed; for example 10, 15, 25,
                    ' 40, 50 passes every check.
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)) < Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum stock must not be less than minimum reorder level')", False)
                        CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)) < Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum stock must not be less than medium reorder level')", False)
                        CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)) < Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum stock must not be less than maximum reorder level')", False)
                        CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Focus()
                        Exit Sub
                    End If

                    ' Ordering among the three reorder levels; with reorder min 30 and medium 25
                    ' this check fails first and focus goes to the reorder min box.
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Minimum reorder level must not be greater than medium reorder level')", False)
                        CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Minimum reorder level must not be greater than maximum reorder level')", False)
                        CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)) < Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Medium  reorder level must be greater than minimum reorder level')", False)
                        CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum reorder level must be greater than medium reorder level')", False)
                        CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)) < Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum reorder level must be greater than medium reorder level')", False)
                        CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Maximum reorder level must not be greater than maximum stock')", False)
                        CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    ' Ties the lower bound: min stock 20 with max stock 50 and reorder levels 15,
                    ' 25, 40 passes every earlier check and fails only here.
                    If Integer.Parse(IIf(CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value)) > Integer.Parse(IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)) Then
                        _genFun.RunScript(Me, "ShowError('Warning','(Item-" + HttpUtility.JavaScriptStringEncode(CType(.Items(i).FindControl("lblItem"), Label).Text) + ") Minimum stock must be less than or equal to minimum reorder level')", False)
                        CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Focus()
                        Exit Sub
                    End If

                    ' A fresh DTO per row, built only after that row passed every check.
                    _ReOrderUpdationDTO = New ReOrderUpdationStoreDTO
                    ' Values are copied with the same empty-as-0 rule the checks use, so a blank
                    ' box is saved as 0.
                    _ReOrderUpdationDTO.MinQty = IIf(CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMinStock"), HtmlInputText).Value)
                    _ReOrderUpdationDTO.MaxQty = IIf(CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtMaxStock"), HtmlInputText).Value)
                    _ReOrderUpdationDTO.MinReQty = IIf(CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMin"), HtmlInputText).Value)
                    _ReOrderUpdationDTO.MedReQty = IIf(CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMedium"), HtmlInputText).Value)
                    _ReOrderUpdationDTO.MaxReQty = IIf(CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value = "", 0, CType(.Items(i).FindControl("txtReorderMax"), HtmlInputText).Value)
                    ' The hidden item code identifies the row being updated; a blank one becomes
                    ' 0.
                    _ReOrderUpdationDTO.ItemCode = IIf(CType(.Items(i).FindControl("hdnItemcode"), HtmlInputHidden).Value = "", 0, CType(.Items(i).FindControl("hdnItemcode"), HtmlInputHidden).Value)

                    _ResultList.Add(_ReOrderUpdationDTO)
                Next
            End With
            ' The whole list goes in one call with the session's StoreCounter value.
            _result = New PharmacyStoreBLL().SaveReOrderUpdation(_ResultList, Session("StoreCounter"))
            ' Only a Boolean result is reported; any other result shows no message and leaves the
            ' entry panel open.
            If (TypeOf (_result) Is Boolean) Then
                If CBool(_result) Then
                    _genFun.RunScript(Me, "ShowError('Info','Data saved successfully ')", False)
                    ' On success the page returns to the category panel and focus goes to an input
                    ' whose aria-controls names tblCategory.
                    divReorderUpdation.Visible = True
                    divReorderUpdationEntry.Visible = False
                    hidFocus.Value = "input[aria-controls=tblCategory]"
                Else
                    ' On false the entry panel stays visible so the typed values can be corrected
                    ' and saved again.
                    _genFun.RunScript(Me, "ShowError('Error','Failed to save data ')", False)
                End If
            End If
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error', 'Failed to save data ')", False)
        End Try
    End Sub

    ''' <summary>
    ''' Purpose     : For Close button
    ''' </summary>
    Protected Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Try
            ' Returns to the category panel without saving; the bound item rows are hidden, not
            ' cleared.
            divReorderUpdation.Visible = True
            divReorderUpdationEntry.Visible = False
        Catch ex As Exception
            Dim _genFun As New GenFunction
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error', 'Failed to close ')", False)
        End Try
    End Sub
#End Region

End Class
