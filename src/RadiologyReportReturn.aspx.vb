Imports System.Data
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web.Script.Serialization
Imports System.Collections.Generic

Partial Class Radiology_RadiologyReportReturn
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Serves a page that looks up radiology reports and records their return. On first load it
    ''' fills the date range from the outlet's parameter settings. The refresh handler checks and
    ''' normalises the search text for the mode held in hidSearchType, which is B for bill, P for
    ''' patient ID or N for patient name. It then queries the report rows and binds them to
    ''' rptReports. The page's client script sends the chosen rows to the shared ReportReturn web
    ''' method, which saves them in one batch, and the clear handler resets the form for the current
    ''' mode.
    ''' </summary>
    Dim _genFun As New GenFunction

    Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        _genFun.CheckSession()

        If Not IsPostBack Then

            Dim prmBiz As RadiologyBLL = New RadiologyBLL
            Dim Prmdto As RadiologyParameterDTO = prmBiz.GetRadiologyParaMeterSettings(Session("HoCode"), Session("OutletCode"))

            ' The back-days value is stored negated, so a QueryBackDays of 7 gives -7 here and a
            ' From date seven days before today.
            hidBackDays.Value = Prmdto.QueryBackDays * -1
            txtFromDate.Value = New GenFunction().GetDateString(System.DateTime.Now.AddDays(0 - Prmdto.QueryBackDays), "dd/MM/yyyy")
            txtToDate.Value = New GenFunction().GetDateString(System.DateTime.Now, "dd/MM/yyyy")

        Else
            ' After each postback the page asks the browser to run FromDatePicker and ToDatePicker
            ' again.
            _genFun.RunScript(Me, "FromDatePicker();ToDatePicker();", False)
        End If

    End Sub


    Protected Sub btnrefresh_ServerClick(sender As Object, e As EventArgs) Handles btnrefresh.ServerClick
        Dim fromDate As Date
        Dim toDate As Date
        Dim Dtresult As DataTable
        ' If hidSearchType holds none of B, P or N, no case runs and the query below still runs
        ' with the text as typed.
        Select Case hidSearchType.Value
            Case "B"
                divDate.Style.Add("display", "none")
                cmbSearchType.Value = "B"
                lblSearchType.InnerText = "Bill#"
                If txtSearchType.Value.Trim.Length > 0 Then
                    ' Bill numbers are left-padded with zeros to six characters, so 123 becomes
                    ' 000123, which matches how the search text is passed to the query.
                    txtSearchType.Value = txtSearchType.Value.PadLeft(6, "0"c)
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Please Type a Bill number')", False)
                    txtSearchType.Focus()
                    Exit Sub
                End If
            Case "P"
                divDate.Style.Add("display", "none")
                cmbSearchType.Value = "P"
                lblSearchType.InnerText = "Patient ID"
                If txtSearchType.Value.Trim.Length > 0 Then
                    txtSearchType.Value = New PatientBLL().PatientNumberConvert(txtSearchType.Value.Trim)
                Else
                    _genFun.RunScript(Me, "ShowError('Warning','Please Type a Patient Number')", False)
                    txtSearchType.Focus()
                    Exit Sub
                End If
            Case "N"
                ' Only name searches parse the date boxes; for bill and patient searches fromDate
                ' and toDate keep the default Date value when passed to the query.
                _genFun.ConvertToDate(txtFromDate.Value, fromDate, "dd/MM/yyyy")
                _genFun.ConvertToDate(txtToDate.Value, toDate, "dd/MM/yyyy")
                divDate.Style.Remove("display")
                cmbSearchType.Value = "N"
                lblSearchType.InnerText = "Patient Name"
                If txtSearchType.Value.Trim.Length = 0 Then
                    _genFun.RunScript(Me, "ShowError('Warning','Please Type a Patient Name')", False)
                    txtSearchType.Focus()
                    Exit Sub
                End If
        End Select

        Dim radiologybiz As RadiologyBLL = New RadiologyBLL
        ' The search text, mode and date range are combined with the hospital, outlet and user
        ' codes from the session.
        Dtresult = radiologybiz.GetReportReturnData(Session("HoCode"), Session("OutletCode"), Session("UserCode"), txtSearchType.Value, hidSearchType.Value, fromDate, toDate)

        If IsNothing(Dtresult) = False Then
            rptReports.DataSource = Dtresult
            rptReports.DataBind()
            Dim prmDto As New RadiologyParameterDTO
            Dim biz As New RadiologyBLL()
            prmDto = biz.GetRadiologyParaMeterSettings(Session("HoCode"), Session("OutletCode"))
            ' A setting of N hides every element with the OrdrActnce class after the repeater is
            ' bound.
            If prmDto.orderAcceptenceRequResultEntry = "N" Then

                _genFun.RunScript(Me, "$('.OrdrActnce').css('display','none');", True)
            End If
            ' Save is disabled only when a table came back with zero rows; a Nothing result leaves
            ' the repeater and button unchanged.
            If Dtresult.Rows.Count <= 0 Then
                btSave.Disabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Called from page script with one dictionary per report row. Each dictionary must hold the
    ''' keys bmcslno, bmccnt, pdcode, pdcodesub, delby, deltime, FlCode and scanNo, or the indexer
    ''' throws. The result is the string Success or Failure, depending on the boolean from
    ''' SaveReportReturn.
    ''' </summary>
    <System.Web.Services.WebMethod()> _
    Public Shared Function ReportReturn(data As List(Of Dictionary(Of String, String))) As String

        Dim biz As New RadiologyBLL()

        Dim lstdto As New List(Of RadiologyReportReturnDTO)
        Dim lstReturn As New List(Of RadiologyReportReturnDTO)
        Dim Result As String
        Dim _genFun As New GenFunction
        _genFun.CheckSession()
        For Each item In data
            Dim dto As New RadiologyReportReturnDTO
            dto.BmcSlno = item("bmcslno").Trim.ToString()
            dto.BmcCnt = item("bmccnt").Trim.ToString()
            dto.PdCode = item("pdcode").Trim.ToString()
            dto.PdCodeSub = item("pdcodesub").Trim.ToString()
            ' The deliverer is always the session user; the delby value from the client becomes
            ' DeliveredTo.
            dto.DeleiveredBy = HttpContext.Current.Session("UserCode").ToString().Trim()
            dto.DeliveredTo = item("delby").Trim.ToString()
            ' The delivery time uses a 12-hour clock with an AM or PM designator, so the client
            ' must send it in exactly that layout.
            _genFun.ConvertToDate(item("deltime").ToString().Trim(), dto.DeliveryTime, "dd/MM/yyyy hh:mm:ss tt")

            dto.MultiHospitalCode = HttpContext.Current.Session("HoCode")
            dto.FlCode = item("FlCode").Trim.ToString()
            dto.ScanNo = item("scanNo").Trim.ToString()
            lstdto.Add(dto)
        Next
        ' The whole list goes to the business layer in a single call, so one status covers every
        ' row.
        Dim status As Boolean = biz.SaveReportReturn(lstdto)
        If status = True Then
            Result = "Success"
        Else
            Result = "Failure"
        End If

        Return Result
    End Function

    Protected Sub btnClear_ServerClick(sender As Object, e As EventArgs) Handles btnClear.ServerClick

        Dim fromDate As Date
        Dim toDate As Date
        Dim prmBiz As RadiologyBLL = New RadiologyBLL
        Dim Prmdto As RadiologyParameterDTO = prmBiz.GetRadiologyParaMeterSettings(Session("HoCode"), Session("OutletCode"))

        hidBackDays.Value = Prmdto.QueryBackDays * -1
        txtFromDate.Value = New GenFunction().GetDateString(System.DateTime.Now.AddDays(0 - Prmdto.QueryBackDays), "dd/MM/yyyy")
        txtToDate.Value = New GenFunction().GetDateString(System.DateTime.Now, "dd/MM/yyyy")
        txtSearchType.Value = ""
        Select Case hidSearchType.Value
            Case "B"
                divDate.Style.Add("display", "none")
                cmbSearchType.Value = "B"
                lblSearchType.InnerText = "Bill#"
                ' Bill mode limits keypresses to the client NumbersOnly check; the patient ID and
                ' name modes remove that handler.
                _genFun.RunScript(Me, "$('#txtSearchType').attr('onkeypress','return NumbersOnly(event);');", True)
            Case "P"
                divDate.Style.Add("display", "none")
                cmbSearchType.Value = "P"
                lblSearchType.InnerText = "Patient ID"
                _genFun.RunScript(Me, "$('#txtSearchType').removeAttr('onkeypress');", True)
            Case "N"
                _genFun.ConvertToDate(txtFromDate.Value, fromDate, "dd/MM/yyyy")
                _genFun.ConvertToDate(txtToDate.Value, toDate, "dd/MM/yyyy")
                divDate.Style.Remove("display")
                cmbSearchType.Value = "N"
                lblSearchType.InnerText = "Patient Name"
                _genFun.RunScript(Me, "$('#txtSearchType').removeAttr('onkeypress');", True)
        End Select
        ' Binding an empty string gives the repeater zero items, which clears any earlier results.
        rptReports.DataSource = ""
        rptReports.DataBind()
        txtSearchType.Focus()
    End Sub

End Class
