' Code-behind for a laundry page that searches uniform washing vendor records and binds the
' results to the rptList repeater. Page_Load sets a default date range on first load, and the
' search buttons re-run fillGrid. fillGrid reads the search text boxes, queries LaundryBLL and
' binds the returned table. The hidden fields hidFrmDate and hidToDate hold the range across
' postbacks, and btnClear restores the default range and empties the grid.
Imports System.Data.SqlClient
Imports System.Web
Imports System.Web.Mail
Imports Cylaza.Mediware.Common.Domain
Imports System.Web.UI
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.DTO
Imports Cylaza.Mediware.Security
Imports Cylaza.Mediware.CAS.Domain.iEvent
Imports System.Security.Cryptography
Imports Cylaza.Mediware.Logistics.DTO
Imports Cylaza.Mediware.Logistics.Domain
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Class Laundry_UniformWashingVendorList
    Inherits System.Web.UI.Page
    Dim _LaundryBLL As New LaundryBLL
    Dim _dt As New DataTable
    Dim _genFun As New GenFunction
    Dim RefProcessdate As DateTime
    Dim EntryProcessdate As DateTime
    ''' <summary>
    ''' Set only by fillGrid, from the vendor box. It starts empty on each request, so an empty box
    ''' sends "" to the query.
    ''' </summary>
    Dim vendor As String = ""
    Dim nameHRorHOD As String = ""
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()
        ' This runs on every request, so the range shown always comes from the hidden fields,
        ' including any value script stored there.
        txtFRMdate.Value = hidFrmDate.Value
        txtTOdate.Value = hidToDate.Value

        If Not Page.IsPostBack Then
            Try

                txtDateSearch.Value = ""
                txtDocNoSearch.Value = ""
                txtEntryDate.Value = ""
                txtVendorSearch.Value = ""

                txtTOdate.Value = _genFun.GetDateString(Now.Date, "dd/MM/yyyy")
                ' The default range ends today and starts that many days back. For example, 30
                ' back days on 15/06 gives a From date of 16/05.
                Dim backDay As Integer = New LaundryBLL().GetLaundryQueryBackdays(Trim(Session("HoCode")))
                backDay = backDay * -1
                txtFRMdate.Value = _genFun.GetDateString(Now.Date.AddDays(backDay), "dd/MM/yyyy")
                hidFrmDate.Value = txtFRMdate.Value
                hidToDate.Value = txtTOdate.Value

                fillGrid()
                txtDateSearch.Focus()
                _genFun.RunScript(Me, "resizeDiv();", True)

            Catch ex As Exception
                _genFun = New GenFunction
                _genFun.AddToLogFile(String.Concat("Method : ", System.Reflection.MethodBase.GetCurrentMethod().Name, " , Exception: ", ex.Message, " Exception Path : ", HttpContext.Current.Request.RawUrl), ex, "", "")
            End Try

        End If
    End Sub

    Protected Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        fillGrid()
    End Sub
    ''' <summary>
    ''' Any date box left empty keeps the Date default (01/01/0001) and is still passed to the
    ''' query.
    ''' </summary>
    Private Sub fillGrid()
        Dim refDate As Date
        Dim fromDate As Date
        Dim toDate As Date
        Dim entryDate As Date
        Try


            If txtFRMdate.Value <> "" Then
                If Not _genFun.ConvertToDate(txtFRMdate.Value, fromDate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid Transaction Date")
                End If
            End If
            If txtTOdate.Value <> "" Then
                If Not _genFun.ConvertToDate(txtTOdate.Value, toDate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid Transaction Date")
                End If
            End If

            If txtEntryDate.Value <> "" Then
                ' An entry date clears the range boxes on screen, but fromDate and toDate have
                ' already been parsed and are still sent.
                txtFRMdate.Value = "" : txtTOdate.Value = ""
                If Not _genFun.ConvertToDate(txtEntryDate.Value, entryDate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid Entry Date")
                End If
            End If

            If txtDateSearch.Value <> "" Then
                txtFRMdate.Value = "" : txtTOdate.Value = ""
                If Not _genFun.ConvertToDate(txtDateSearch.Value, refDate, "dd/MM/yyyy") Then
                    Throw New Exception("Invalid Reference Date")
                End If
            End If
            If txtVendorSearch.Value <> "" Then
                vendor = txtVendorSearch.Value
            End If

            ' Val reads the leading digits of the text, so an empty box gives 0 and "12abc" gives
            ' 12.
            _dt = _LaundryBLL.GetSearchGridUniformIRVendor(fromDate, toDate, vendor, CInt(Val(txtDocNoSearch.Value)), refDate, entryDate)


            If IsNothing(_dt) Then
                rptList.DataSource = _dt
                rptList.DataBind()
            Else
                ' The results panel is shown and the info panel hidden only when rows exist. An
                ' empty or missing table is bound without changing their visibility.
                If _dt.Rows.Count > 0 Then
                    rptList.DataSource = _dt
                    rptList.DataBind()
                    divRpt.Visible = True
                    infodiv.Visible = False
                Else
                    rptList.DataSource = _dt
                    rptList.DataBind()

                End If
            End If
        Catch ex As Exception
            ' The message is JavaScript-encoded so quotes in it cannot end the ShowError string
            ' early.
            _genFun.RunScript(Me, "ShowError('Error','" & HttpUtility.JavaScriptStringEncode(ex.Message) & "');", False)
            _genFun.AddToLogFile(String.Concat("Method : ", System.Reflection.MethodBase.GetCurrentMethod().Name, " , Exception: ", ex.Message, " Exception Path : ", HttpContext.Current.Request.RawUrl), ex, "", "")
        End Try


    End Sub

    Protected Function TrimString(Val As Object) As String
        If IsDBNull(Val) Then Return ""
        ' The length is checked on the trimmed text but the cut is taken from the untrimmed text.
        ' A 20-character value returns its first 16 characters.
        If Val.ToString.Trim.Length > 16 Then Return Val.ToString.Substring(0, 16)
        Return Val
    End Function

    Protected Sub btnSearchDate_ServerClick(sender As Object, e As EventArgs) Handles btnSearchDate.ServerClick
        fillGrid()

    End Sub

    Protected Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        txtDateSearch.Value = ""
        txtDocNoSearch.Value = ""
        txtEntryDate.Value = ""
        txtVendorActiveListSearch.Value = ""
        txtVendorHideListSearch.Value = ""
        txtVendorSearch.Value = ""

        txtTOdate.Value = _genFun.GetDateString(Now.Date, "dd/MM/yyyy")
        Dim backDay As Integer = New LaundryBLL().GetLaundryQueryBackdays(Trim(Session("HoCode")))
        backDay = backDay * -1
        txtFRMdate.Value = _genFun.GetDateString(Now.Date.AddDays(backDay), "dd/MM/yyyy")
        hidFrmDate.Value = txtFRMdate.Value
        hidToDate.Value = txtTOdate.Value
        ' Binding Nothing empties the repeater without running a query. fillGrid runs again only
        ' when a search button is clicked.
        rptList.DataSource = Nothing
        rptList.DataBind()

    End Sub


End Class
