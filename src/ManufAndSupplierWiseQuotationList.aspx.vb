Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Globalization

Partial Public Class PharmacyStore_ManufAndSupplierWiseQuotationList
    Inherits System.Web.UI.Page
    Dim objBLL As PharmacyStoreBLL = New PharmacyStoreBLL()
    Dim _genFn As GenFunction = New GenFunction()

    ''' <summary>
    ''' Every request first passes the session check. Only the first load sets a default date range,
    ''' running from three months before today to today, and then loads rights and the list.
    ''' Postbacks keep whatever dates the user has typed.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        _genFn.CheckSession()
        If Page.IsPostBack = False Then
            txtToDate.Value = DateTime.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            txtFrmDate.Value = DateTime.Now.AddMonths(-3).ToString("dd/MM/yyyy", CultureInfo.InvariantCulture)
            LoadRights()
            FillRepeater()
        End If
    End Sub
    ''' <summary>
    ''' Stores the user's menu data for the "PS" module in ViewState under "Rights", so it survives
    ''' postbacks. It runs on first load and again when the store counter changes.
    ''' </summary>
    Private Sub LoadRights()
        Dim objMenuBLL As MenuBLL = New MenuBLL()
        Dim RightsData As New DataTable
        RightsData = objMenuBLL.GetUserMenuData(Session("HoCode"), Session("UserCode"), Session("UserName"), "PS", "S", "")
        ViewState("Rights") = RightsData

        Dim objSetting As New LABParameterSettingDTO
        Dim str As New System.Text.StringBuilder
        Dim whereCondition As String = ""
        _genFn.CheckSession()
    End Sub
    ''' <summary>
    ''' A DBNull value gives an empty string. Text whose trimmed length is over 16 characters is cut
    ''' to its first 16, so a 20-character value returns 16.
    ''' </summary>
    Protected Function TrimString(ByVal Val As Object) As String
        If IsDBNull(Val) = True Then Return ""
        If Val.ToString.Trim.Length > 16 Then
            Return Val.ToString.Substring(0, 16)
        Else
            Return CType(Val, String)
        End If
    End Function
    ''' <summary>
    ''' The decimal places come from the hospital parameter on every call, and the starting value of
    ''' 2 is replaced. With 2 places, 12.345 becomes "12.35".
    ''' </summary>
    Protected Function RoundAmount(ByVal Input As Object) As String
        Dim i As Integer = 2

        i = objBLL.GetHospitalParam
        Return FormatNumber(CDbl(Input), i)
    End Function
    ''' <summary>
    ''' Builds a filter from the date range and quotation number and fetches matching rows for the
    ''' session's store counter. It then narrows the rows in memory according to the selected status
    ''' radio button.
    ''' </summary>
    Private Sub FillRepeater()
        Dim FromDate, ToDate As Date

        Try
            Dim dt As DataTable = New DataTable()
            Dim whereCond As String = ""
            Dim Wc As String = ""

            ' A bad date throws here, and the catch below logs it and shows a generic load error.
            If _genFn.ConvertToDate(txtFrmDate.Value.Trim(), FromDate, "dd/MM/yyyy") = False Then Throw New Exception("Invalid From Date")
            If _genFn.ConvertToDate(txtToDate.Value.Trim(), ToDate, "dd/MM/yyyy") = False Then Throw New Exception("Invalid To Date")

            ' A reversed range binds an empty table and exits. The Finally block still runs, so
            ' the client table script is applied anyway.
            If ToDate < FromDate Then
                _genFn.RunScript(Me, "ShowError('Warning','From date cannot be greater than to date')", True)
                txtFrmDate.Focus()
                Me.rptQuotation.DataSource = New DataTable
                Me.rptQuotation.DataBind()
                Exit Sub
            Else
                ' The range spans 00:00:00 on the from date to 23:59:59 on the to date, so both
                ' whole days are included.
                whereCond = whereCond + " and QUD_DATE >= to_date('" & _genFn.GetDateString(FromDate, "dd/MM/yyyy") & " 00:00:00','dd/MM/yyyy hh24:mi:ss') and QUD_DATE <= to_date('" & _genFn.GetDateString(ToDate, "dd/MM/yyyy") & " 23:59:59','dd/MM/yyyy hh24:mi:ss') "
            End If

            If txtQutationId.Value.Trim.Length > 0 Then
                ' Doubling single quotes keeps the typed text literal inside the SQL string. The
                ' LIKE pattern matches the text anywhere in the quotation number.
                whereCond = whereCond + " and QU_NO like '%" & txtQutationId.Value.Trim().Replace("'", "''") & "%'"
            End If

            Dim objStoreBLL As PharmacyStoreBLL = New PharmacyStoreBLL()
            dt = objStoreBLL.GetSavedManufAndSupplierWiseQuotations(whereCond, Session("StoreCounter"), Session("HoCode"))
            If radCanceled.Checked = True Then
                Wc = " QUC_CANCEL='Y'"
                _genFn.RunScript(Me, " $('.Canceled').addClass('SummaryActive');", True)
            End If

            ' Expired is checked after Canceled, so it wins if both are set. An empty Wc selects
            ' every row.
            If radExpired.Checked = True Then
                Wc = " Expiry='Y'"
                _genFn.RunScript(Me, " $('.Expired').addClass('SummaryActive');", True)
            End If

            Me.rptQuotation.DataSource = dt.Select(Wc, "QUD_DATE DESC")
            Me.rptQuotation.DataBind()
            ' The counters use the unfiltered table, so they show totals whatever status is
            ' selected.
            DivCanceled.InnerText = dt.Select("QUC_CANCEL='Y'").Count
            DivExpired.InnerText = dt.Select("Expiry='Y'").Count
            divtotal.InnerText = dt.Rows.Count

        Catch ex As Exception
            _genFn.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFn.RunScript(Me, "ShowError('Error','Failed to load List ');", True)
        Finally
            _genFn.RunScript(Me, "SetDatatable();", True)
        End Try
    End Sub
    Protected Sub btnShow_ServerClick(sender As Object, e As EventArgs) Handles btnShow.ServerClick
        FillRepeater()
    End Sub

    ''' <summary>
    ''' The store counter feeds the query, so a change reloads both rights and the list.
    ''' </summary>
    Protected Sub btnCounterChange_ServerChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCounterChange.ServerChange
        LoadRights()
        FillRepeater()
    End Sub

    Protected Function DateCheck(ByVal Data As Object) As String

        ' A DBNull date gives an empty string; any other value is shown as dd/MM/yyyy.
        If IsDBNull(Data) = True Then
            Return ""
        Else
            Return New GenFunction().GetDateString(CDate(Data), "dd/MM/yyyy")
        End If

    End Function

End Class
