Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class radiology_radiologyreportreturn_aspx
        Inherits Global.Radiology_RadiologyReportReturn
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __fileDependencies As Object

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Radiology/RadiologyReportReturn.aspx"
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/Radiology/RadiologyReportReturn.aspx"
                dependencies(1) = "~/Radiology/RadiologyReportReturn.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim headTitle As New HtmlTitle()
            Return headTitle
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            link.Href = "../Img/favicon.ico"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/EMRStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/EMRPatientRecord.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../css/NSStyle.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            link.Href = "../css/basic.css"
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(link, IAttributeAccessor).SetAttribute("media", "screen")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As HtmlLink
            Dim link As New HtmlLink()
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            CType(link, IAttributeAccessor).SetAttribute("rel", "Stylesheet")
            link.Href = "../CSS/bluestyle.css"
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As HtmlLink
            Dim link As New HtmlLink()
            link.Href = "../CSS/StyleForms.css"
            CType(link, IAttributeAccessor).SetAttribute("type", "text/css")
            CType(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return link
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim head As New HtmlHead("head")
            Dim headTitle As HtmlTitle = Me.__BuildControl__control3()
            Dim faviconLink, emrStyleLink, patientRecordLink, nsStyleLink, jqueryUiLink, basicLink, blueStyleLink, styleFormsLink As HtmlLink
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(headTitle)
            faviconLink = Me.__BuildControl__control4()
            parser.AddParsedSubObject(faviconLink)
            emrStyleLink = Me.__BuildControl__control5()
            parser.AddParsedSubObject(emrStyleLink)
            patientRecordLink = Me.__BuildControl__control6()
            parser.AddParsedSubObject(patientRecordLink)
            nsStyleLink = Me.__BuildControl__control7()
            parser.AddParsedSubObject(nsStyleLink)
            jqueryUiLink = Me.__BuildControl__control8()
            parser.AddParsedSubObject(jqueryUiLink)
            basicLink = Me.__BuildControl__control9()
            parser.AddParsedSubObject(basicLink)
            blueStyleLink = Me.__BuildControl__control10()
            parser.AddParsedSubObject(blueStyleLink)
            styleFormsLink = Me.__BuildControl__control11()
            parser.AddParsedSubObject(styleFormsLink)
            head.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return head
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            __w.Write(vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-1.9.0.js""></script>" & vbCrLf & "    <script type=""text/javascript"" src=""../jqueryui/js/jquery-ui-1.10.0.custom.js""></script>" & vbCrLf & "    ")
            __w.Write("<script type=""text/javascript"" src=""../js/RadiologyReportReturn.js""></script>" & vbCrLf & "    ")
            parameterContainer.Controls(5).RenderControl(__w)
            __w.Write(vbCrLf & "    ")
            parameterContainer.Controls(6).RenderControl(__w)
            parameterContainer.Controls(7).RenderControl(__w)
            parameterContainer.Controls(8).RenderControl(__w)
            __w.Write(vbCrLf &
                "    <script language=""javascript"" type=""text/javascript"">" & vbCrLf &
                "        var blnShift = false, blnAlert = false;" & vbCrLf &
                "        $(document).ready(function () {" & vbCrLf &
                "            $(document).on('keydown', function (evt) {" & vbCrLf &
                "                if (evt.keyCode == 16)" & vbCrLf &
                "                    blnShift = true;" & vbCrLf &
                "                if (evt.keyCode == 18)" & vbCrLf &
                "                    blnAlert = true;" & vbCrLf &
                "                if (evt.keyCode == 82 && blnAlert == true)//r" & vbCrLf &
                "                    $(""#")
            __w.Write(btnrefresh.ClientID)
            __w.Write(""").click();" & vbCrLf &
                "                if (evt.keyCode == 67 && blnAlert == true)//c" & vbCrLf &
                "                    $(""#btnClear"").click();" & vbCrLf &
                "               " & vbCrLf &
                "            })" & vbCrLf &
                "              .on('keyup', function (evt) {" & vbCrLf &
                "                  if (evt.keyCode == 16)" & vbCrLf &
                "                      blnShift = false;" & vbCrLf &
                "                  if (evt.keyCode == 18)" & vbCrLf &
                "                      blnAlert = false;" & vbCrLf &
                "              });" & vbCrLf &
                vbCrLf &
                "            $('input').keypress(function (e) {" & vbCrLf &
                "                if (e.keyCode == 13) {" & vbCrLf &
                "                    e.keyCode = 9;" & vbCrLf &
                "                }" & vbCrLf &
                vbCrLf &
                "            });" & vbCrLf &
                "        }); " & vbCrLf &
                vbCrLf &
                "        $(document).ready(function () {" & vbCrLf &
                "            document.getElementById(""txtSearchType"").focus();" & vbCrLf &
                "            $(""#txtSearchType"").autocomplete({" & vbCrLf &
                "                minLength: 0," & vbCrLf &
                "                autofocus: true," & vbCrLf &
                "                source: function (request, response) {" & vbCrLf &
                "                    $.ajax({" & vbCrLf &
                "                        url: ""../general/Intensive.aspx?param=searchBrnch""," & vbCrLf &
                "                        dataType: ""json""," & vbCrLf &
                "                        data: {" & vbCrLf &
                "                            term: request.term" & vbCrLf &
                "                        }," & vbCrLf &
                "                        success: function (data) {" & vbCrLf &
                "                            response($.map(data, function (item) {" & vbCrLf &
                "                                return {" & vbCrLf &
                "                                    value: item.value," & vbCrLf &
                "                                    label: item.value," & vbCrLf &
                "                                    val: item.val" & vbCrLf &
                "                                }" & vbCrLf &
                "                            }))" & vbCrLf &
                "                        }" & vbCrLf &
                "                    });" & vbCrLf &
                "                }," & vbCrLf &
                "                select: function (event, ui) {" & vbCrLf &
                "                    $(""#txtSearchType"").val(ui.item.label);" & vbCrLf &
                "                    $(""#hidSearchType"").val(ui.item.val);" & vbCrLf &
                "                }" & vbCrLf &
                "            })" & vbCrLf &
                "        })" & vbCrLf &
                "    </script>" & vbCrLf)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlscripmanager1() As ScriptManager
            Dim manager As New ScriptManager()
            Me.scripmanager1 = manager
            manager.ID = "scripmanager1"
            Return manager
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top:28px"">" & vbCrLf & "                    Processing.. Please Wait...</div>" & vbCrLf & "            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim progress As New UpdateProgress()
            Me.divLoadMessage = progress
            progress.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            progress.ID = "divLoadMessage"
            Return progress
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidSearchType() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hidSearchType = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidSearchType"
            hidden.Value = "B"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlhidBackDays() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            Me.hidBackDays = hidden
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidBackDays"
            Return hidden
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As ListItem
            Dim item As New ListItem()
            item.Value = "B"
            item.Text = "Bill#"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As ListItem
            Dim item As New ListItem()
            item.Value = "P"
            item.Text = "Patient ID"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As ListItem
            Dim item As New ListItem()
            item.Value = "N"
            item.Text = "Patient Name"
            Return item
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlcmbSearchType() As HtmlSelect
            Dim selectControl As New HtmlSelect()
            Me.cmbSearchType = selectControl
            selectControl.TemplateControl = Me
            selectControl.ID = "cmbSearchType"
            Dim billItem As ListItem = Me.__BuildControl__control14()
            Dim patientIdItem, patientNameItem As ListItem
            Dim parser As IParserAccessor = selectControl
            parser.AddParsedSubObject(billItem)
            patientIdItem = Me.__BuildControl__control15()
            parser.AddParsedSubObject(patientIdItem)
            patientNameItem = Me.__BuildControl__control16()
            parser.AddParsedSubObject(patientNameItem)
            Return selectControl
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControllblSearchType() As HtmlGenericControl
            Dim label As New HtmlGenericControl("label")
            Me.lblSearchType = label
            label.TemplateControl = Me
            label.ID = "lblSearchType"
            CType(label, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            Dim parser As IParserAccessor = label
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return label
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtSearchType() As HtmlInputText
            Dim textBox As New HtmlInputText()
            Me.txtSearchType = textBox
            textBox.TemplateControl = Me
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtSearchType"
            CType(textBox, IAttributeAccessor).SetAttribute("style", "margin-left: 5px;")
            CType(textBox, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(textBox, IAttributeAccessor).SetAttribute("class", "Mandatory")
            CType(textBox, IAttributeAccessor).SetAttribute("autofocus", "")
            CType(textBox, IAttributeAccessor).SetAttribute("onkeypress", "return NumbersOnly(event);")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtFromDate() As HtmlInputText
            Dim textBox As New HtmlInputText()
            Me.txtFromDate = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtFromDate"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "dd/MM/yyyy")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 75px;")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControltxtToDate() As HtmlInputText
            Dim textBox As New HtmlInputText()
            Me.txtToDate = textBox
            CType(textBox, IAttributeAccessor).SetAttribute("type", "text")
            textBox.ID = "txtToDate"
            CType(textBox, IAttributeAccessor).SetAttribute("placeholder", "dd/MM/yyyy")
            CType(textBox, IAttributeAccessor).SetAttribute("style", "width: 75px;")
            Return textBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControldivDate() As HtmlGenericControl
            Dim div As New HtmlGenericControl("div")
            Me.divDate = div
            div.TemplateControl = Me
            CType(div, IAttributeAccessor).SetAttribute("style", "position: relative; text-align: left; margin-right: 10px;" & vbCrLf & "                            display: none;")
            div.ID = "divDate"
            Dim fromDate, toDate As HtmlInputText
            Dim parser As IParserAccessor = div
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            From Date" & vbCrLf & "                            "))
            fromDate = Me.__BuildControltxtFromDate()
            parser.AddParsedSubObject(fromDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            To Date" & vbCrLf & "                            "))
            toDate = Me.__BuildControltxtToDate()
            parser.AddParsedSubObject(toDate)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            Return div
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnrefresh() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnrefresh = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnrefresh"
            button.Value = "Search [Alt+R]"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "r")
            CType(button, IAttributeAccessor).SetAttribute("style", "")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtnClear() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btnClear = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btnClear"
            CType(button, IAttributeAccessor).SetAttribute("style", "  ")
            button.Value = "Clear [Alt+C]"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("accesskey", "c")
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkAll"
            CType(checkBox, IAttributeAccessor).SetAttribute("title", "Click to select all")
            CType(checkBox, IAttributeAccessor).SetAttribute("class", "Checkbox")
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control17(ByVal __ctrl As Control)
            Dim selectAll As HtmlInputCheckBox
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                                            <thead>" & vbCrLf &
                "                                                <tr class=""table_header_row_fix"">" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 1%; height: 14px"">" & vbCrLf &
                "                                                        <strong>Sl.No</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 5%"">" & vbCrLf &
                "                                                        <strong>Order No</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 5%"">" & vbCrLf &
                "                                                        <strong>Bill No</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 5%"">" & vbCrLf &
                "                                                        <strong>Date</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 5%"">" & vbCrLf &
                "                                                        <strong>PID</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 5%"">" & vbCrLf &
                "                                                        <strong>Invest Code</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 20%"">" & vbCrLf &
                "                                                        <strong>Patient Name</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width:15%"">" & vbCrLf &
                "                                                        <strong>Investigation</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 1%"">" & vbCrLf &
                "                                                        <strong>" & vbCrLf &
                "                                                            <img src=""../Img/Flag.png"" /></strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                     <th scope=""col"" style=""text-align: center; width: 10%"">" & vbCrLf &
                "                                                       <strong>Returned By</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                     <th scope=""col"" style=""text-align: center; width: 10%"">" & vbCrLf &
                "                                                       <strong>Return Date</strong>" & vbCrLf &
                "                                                    </th>" & vbCrLf &
                "                                                    <th scope=""col"" style=""text-align: center; width: 2%"">" & vbCrLf &
                "                                                        <strong><span title=""Click to select all"">" & vbCrLf &
                "                                          "))
            selectAll = Me.__BuildControl__control18()
            parser.AddParsedSubObject(selectAll)
            parser.AddParsedSubObject(New LiteralControl("</span>" & vbCrLf & "                                            </th>" & vbCrLf & "                                        </tr>" & vbCrLf & "                                    </thead>" & vbCrLf & "                                    <tbody>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(2, 1)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                <tr >" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control20
            Return literal
        End Function

        Public Sub __DataBind__control20(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(Container.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hdnScanNo"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control21
            Return hidden
        End Function

        Public Sub __DataBinding__control21(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("SCAN_NO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidBmcSlno"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control22
            Return hidden
        End Function

        Public Sub __DataBinding__control22(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("BMC_SLNO"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidBmcCnt"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control23
            Return hidden
        End Function

        Public Sub __DataBinding__control23(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("BMC_CNT"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidPdCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control24
            Return hidden
        End Function

        Public Sub __DataBinding__control24(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidPdCodeSub"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control25
            Return hidden
        End Function

        Public Sub __DataBinding__control25(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("PD_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidFlCode"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control26
            Return hidden
        End Function

        Public Sub __DataBinding__control26(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(Container.DataItem("FL_CODE"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputHidden
            Dim hidden As New HtmlInputHidden()
            hidden.TemplateControl = Me
            CType(hidden, IAttributeAccessor).SetAttribute("type", "hidden")
            hidden.ID = "hidDelTime"
            AddHandler hidden.DataBinding, AddressOf Me.__DataBinding__control27
            Return hidden
        End Function

        Public Sub __DataBinding__control27(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim hidden As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Container = CType(hidden.BindingContainer, RepeaterItem)
            hidden.Value = Convert.ToString(New GenFunction().GetDateString(Container.DataItem("TSD_DELIVERYTIME"), "dd/MM/yyyy hh:mm:ss tt"), CultureInfo.CurrentCulture)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As DataBoundLiteralControl
            Dim literal As New DataBoundLiteralControl(12, 11)
            literal.TemplateControl = Me
            literal.SetStaticString(0, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td class=""OrdrActnce"">" & vbCrLf & "                                        ")
            literal.SetStaticString(1, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(2, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(3, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(4, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(5, vbCrLf & "                                        ")
            literal.SetStaticString(6, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(7, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""width:10%"">" & vbCrLf & "                                        ")
            literal.SetStaticString(8, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td style=""text-align:center"">" & vbCrLf & "                                        ")
            literal.SetStaticString(9, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(10, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td>" & vbCrLf & "                                        ")
            literal.SetStaticString(11, vbCrLf & "                                    </td>" & vbCrLf & "                                    <td align=""center"">" & vbCrLf & "                                        ")
            AddHandler literal.DataBinding, AddressOf Me.__DataBind__control28
            Return literal
        End Function

        Public Sub __DataBind__control28(ByVal sender As Object, ByVal e As EventArgs)
            Dim Container As RepeaterItem
            Dim literal As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Container = CType(literal.BindingContainer, RepeaterItem)
            literal.SetDataBoundString(0, Convert.ToString(Container.DataItem("SRC_RADORDERNO"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(1, Convert.ToString(Container.DataItem("BM_NO"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(2, Convert.ToString(New GenFunction().GetDateString(Container.DataItem("BMD_DATE"), "dd/MM/yyyy"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(3, Convert.ToString(Container.DataItem("PT_NO"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(4, Convert.ToString(Container.DataItem("SAC_ALIAS"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(5, Convert.ToString(Container.DataItem("PTC_NAME"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(6, Convert.ToString(Container.DataItem("PDC_DESC"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(7, Convert.ToString(Container.DataItem("FLC_DESC"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(8, Convert.ToString(Container.DataItem("FLN_USED"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(9, Convert.ToString(Container.DataItem("TSC_DELIVEREDTO"), CultureInfo.CurrentCulture))
            literal.SetDataBoundString(10, Convert.ToString(New GenFunction().GetDateString(Container.DataItem("TSD_DELIVERYTIME"), "dd/MM/yyyy hh:mm tt"), CultureInfo.CurrentCulture))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As HtmlInputCheckBox
            Dim checkBox As New HtmlInputCheckBox()
            checkBox.TemplateControl = Me
            CType(checkBox, IAttributeAccessor).SetAttribute("type", "checkbox")
            checkBox.ID = "chkSelect"
            CType(checkBox, IAttributeAccessor).SetAttribute("onclick", "CheckStatus(this);")
            Return checkBox
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control19(ByVal __ctrl As Control)
            Dim rowStart As DataBoundLiteralControl = Me.__BuildControl__control20()
            Dim selectBox As HtmlInputCheckBox
            Dim scanNo, bmcSlno, bmcCnt, pdCode, pdCodeSub, flCode, delTime As HtmlInputHidden
            Dim rowCells As DataBoundLiteralControl
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(rowStart)
            scanNo = Me.__BuildControl__control21()
            parser.AddParsedSubObject(scanNo)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            bmcSlno = Me.__BuildControl__control22()
            parser.AddParsedSubObject(bmcSlno)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            bmcCnt = Me.__BuildControl__control23()
            parser.AddParsedSubObject(bmcCnt)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            pdCode = Me.__BuildControl__control24()
            parser.AddParsedSubObject(pdCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            pdCodeSub = Me.__BuildControl__control25()
            parser.AddParsedSubObject(pdCodeSub)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            flCode = Me.__BuildControl__control26()
            parser.AddParsedSubObject(flCode)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
            delTime = Me.__BuildControl__control27()
            parser.AddParsedSubObject(delTime)
            rowCells = Me.__BuildControl__control28()
            parser.AddParsedSubObject(rowCells)
            selectBox = Me.__BuildControl__control29()
            parser.AddParsedSubObject(selectBox)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                    </td>" & vbCrLf & "                                </tr>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            </tbody>" & vbCrLf & "                                </table>" & vbCrLf & "                            "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlrptReports() As Repeater
            Dim reports As New Repeater()
            Me.rptReports = reports
            reports.TemplateControl = Me
            reports.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control17))
            reports.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control19))
            reports.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
            reports.ID = "rptReports"
            Return reports
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim button As New HtmlInputButton()
            Me.btSave = button
            button.TemplateControl = Me
            CType(button, IAttributeAccessor).SetAttribute("type", "button")
            button.ID = "btSave"
            button.Value = "Return"
            CType(button, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(button, IAttributeAccessor).SetAttribute("style", "width: 100px;")
            button.Disabled = True
            Return button
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim searchType As HtmlSelect
            Dim searchLabel As HtmlGenericControl
            Dim searchText As HtmlInputText
            Dim dateDiv As HtmlGenericControl
            Dim refreshButton, clearButton As HtmlInputButton
            Dim reports As Repeater
            Dim saveButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    <tr>" & vbCrLf & "                        <td style=""width:15%;text-align:right"">" & vbCrLf & "                            "))
            searchType = Me.__BuildControlcmbSearchType()
            parser.AddParsedSubObject(searchType)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width:28%"">" & vbCrLf & "                        "))
            searchLabel = Me.__BuildControllblSearchType()
            parser.AddParsedSubObject(searchLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        " & vbCrLf & "                        "))
            searchText = Me.__BuildControltxtSearchType()
            parser.AddParsedSubObject(searchText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                        <td style=""width:40%"">" & vbCrLf & "                        "))
            dateDiv = Me.__BuildControldivDate()
            parser.AddParsedSubObject(dateDiv)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                   </td>" & vbCrLf & "                   <td>" & vbCrLf & "                        "))
            refreshButton = Me.__BuildControlbtnrefresh()
            parser.AddParsedSubObject(refreshButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                       </td>    " & vbCrLf & "                       <td>" & vbCrLf & "                         "))
            clearButton = Me.__BuildControlbtnClear()
            parser.AddParsedSubObject(clearButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "                        </td>" & vbCrLf &
                "                    </tr>" & vbCrLf &
                "                    <tr>" & vbCrLf &
                "                        <td colspan=""7"">" & vbCrLf &
                "                            <div style=""height: 480px; margin-top: 1px; overflow: auto;"">" & vbCrLf &
                "                                <table id=""tbReports"" frame=""box"" cellspacing=""1"" rules=""all"" border=""1"" class=""tbl_sale_cover"">" & vbCrLf &
                "                                    "))
            reports = Me.__BuildControlrptReports()
            parser.AddParsedSubObject(reports)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        </td>" & vbCrLf & "                    </tr>" & vbCrLf & "                    "))
            saveButton = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControl__control32() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btSave"
            trigger.EventName = "ServerClick"
            Return trigger
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControl__control31(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control32()
            __ctrl.Add(trigger)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlUpdParameter() As UpdatePanel
            Dim panel As New UpdatePanel()
            Me.UpdParameter = panel
            panel.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
            panel.ID = "UpdParameter"
            ' Mono's UpdatePanel takes no attributes; through CObj the cast is checked at run time.
            Dim attributes As IAttributeAccessor = TryCast(CObj(panel), IAttributeAccessor)
            If attributes IsNot Nothing Then attributes.SetAttribute("style", "margin-top:0px !important")
            Me.__BuildControl__control31(panel.Triggers)
            Return panel
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim form As New HtmlForm()
            Me.form1 = form
            form.ID = "form1"
            Dim manager As ScriptManager
            Dim progress As UpdateProgress
            Dim searchTypeHidden, backDaysHidden As HtmlInputHidden
            Dim panel As UpdatePanel
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            manager = Me.__BuildControlscripmanager1()
            parser.AddParsedSubObject(manager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "   " & vbCrLf & "         "))
            progress = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "    </style>" & vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "        " & vbCrLf &
                "    </style>" & vbCrLf &
                "    "))
            searchTypeHidden = Me.__BuildControlhidSearchType()
            parser.AddParsedSubObject(searchTypeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                "))
            backDaysHidden = Me.__BuildControlhidBackDays()
            parser.AddParsedSubObject(backDaysHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                 <div id=""SummaryDiv"" style=""width: 100%; padding: 1px !important;box-sizing:border-box;margin-top:36px"">" & vbCrLf & "                 "))
            panel = Me.__BuildControlUpdParameter()
            parser.AddParsedSubObject(panel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
            Return form
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As radiology_radiologyreportreturn_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            Me.__BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.Request.ValidateInput()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1736396773
        End Function

        <System.Diagnostics.DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
