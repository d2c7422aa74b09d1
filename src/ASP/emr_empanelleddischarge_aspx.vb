' Builds the server control tree for a discharge-entry page and renders its head. In the head, a
' script block is put together from slices of the shared markup text and from values read from the
' request. The constructor loads that markup text and the file dependency list once into shared
' fields. FrameworkInitialize then points the page at the text before building the tree, because
' the resource-based literals read from it. The tree is a head and a form holding hidden inputs, a
' script manager, a progress panel and an update panel that holds the date and remarks inputs and
' the save button.
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls

Namespace ASP
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Partial Public Class emr_empanelleddischarge_aspx
        Inherits Global.EMR_EmpanelledDischarge

        ''' <summary>
        ''' Shared across all instances of the page class, so the resource text and dependency list
        ''' are read only by the first instance built; later instances skip that block and reuse the
        ''' shared fields.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Markup text returned by ReadStringResource. FrameworkInitialize hands it to
        ''' SetStringResourcePointer at offset 0, and every WriteUTF8ResourceString and
        ''' CreateResourceBasedLiteralControl call then reads an offset and length from it.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the two dependency paths, built once and attached to each instance in
        ''' FrameworkInitialize through AddWrappedFileDependencies.
        ''' </summary>
        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            ' The virtual path is set before the shared block runs, and on every instance, not
            ' only the first.
            Me.AppRelativeVirtualPath = "~/EMR/EmpanelledDischarge.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' An upper bound of 1 gives two elements, index 0 for the markup file and index 1
                ' for the code file.
                Dim dependencies(1) As String
                dependencies(0) = "~/EMR/EmpanelledDischarge.aspx"
                dependencies(1) = "~/EMR/EmpanelledDischarge.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Sits outside the first-instance block, so the script timeout is assigned on every
            ' construction of the page.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of page event handlers by method name, so any
        ''' handler in the base class must be attached explicitly to run.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlMeta
            Dim ctrl As New HtmlMeta()
            CType(ctrl, IAttributeAccessor).SetAttribute("http-equiv", "Content-Type")
            ctrl.Content = "text/html; charset=utf-8"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Progress Notes"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        ''' <summary>
        ''' Unlike the other three stylesheet links, this one gets no type attribute.
        ''' </summary>
        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Me.Head1 = ctrl
            ctrl.ID = "Head1"
            Dim meta As HtmlMeta = Me.__BuildControl__control2()
            Dim titleCtrl As HtmlTitle
            Dim link1, link2, link3, link4 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(meta)
            titleCtrl = Me.__BuildControl__control3()
            parser.AddParsedSubObject(titleCtrl)
            link1 = Me.__BuildControl__control4()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link4)
            ' Replaces the head's normal child rendering with __RenderHead1, so markup slices and
            ' request values can be written between and after the child controls.
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__RenderHead1))
            Return ctrl
        End Function

        ''' <summary>
        ''' Writes head children 0 to 4, then a markup slice, then child 5, the datetimepicker
        ''' stylesheet, then the inline script. The preceding text opens each request value's
        ''' single-quoted JavaScript literal, and the following text starts with the closing quote.
        ''' For example, admitstatus becomes the value compared with "Y": on Y the script calls
        ''' ClearData, otherwise it hides divDischarge.
        ''' </summary>
        Private Sub __RenderHead1(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            ' The resource text is the markup file EMR/EmpanelledDischarge.aspx itself. Each slice
            ' is the byte offset and length of the markup between the server parts around it:
            ' 752 + 5 here, and so on up to 8570 + 56. Changing the markup means shifting every
            ' offset after the change, including those in CreateResourceBasedLiteralControl.
            Me.WriteUTF8ResourceString(__w, 752, 5, True)
            parameterContainer.Controls(5).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 838, 598, True)
            ' JavaScriptStringEncode escapes quotes, backslashes and control characters, so the
            ' request value cannot end the surrounding single-quoted literal early.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("admitstatus")))
            __w.Write("'" & vbCrLf & "        if (admitstatus == ""Y"") {" & vbCrLf & "            ClearData();" & vbCrLf & vbCrLf & "        }" & vbCrLf & "        else {" & vbCrLf & "            $(""#divDischarge"").hide();" & vbCrLf & "        }" & vbCrLf & vbCrLf & "        $('#TxtDate').val('")
            ' Default text for TxtDate uses the server's current time in 12-hour form with an
            ' AM/PM designator, matching the picker format 'd/m/Y h:i A'. No culture is passed, so
            ' the designator and separators follow the thread culture.
            __w.Write(Date.Now.ToString("dd/MM/yyyy hh:mm tt"))
            __w.Write("');" & vbCrLf & vbCrLf & "        $('#TxtDate').datetimepicker({" & vbCrLf & "            format: 'd/m/Y h:i A'," & vbCrLf & "            timepicker: true," & vbCrLf & "            minDate: '")
            ' Only the text before the first space is kept, so the picker's lower bound is the
            ' admission day with no time part. A missing AdmitDate is written as an empty string.
            __w.Write(HttpUtility.JavaScriptStringEncode(If(Request("AdmitDate"), "").Split(" "c)(0).Trim()))
            __w.Write("'," & vbCrLf & "            formatDate: 'd/m/Y'," & vbCrLf & "            maxDate: '")
            ' The upper bound is today's date. InvariantCulture makes the custom-format "/" render
            ' as a literal slash whatever the thread culture is.
            __w.Write(Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture))
            Me.WriteUTF8ResourceString(__w, 2095, 816, True)
            ' DoCode is written twice because the script builds the doctor-lookup request URL in
            ' both branches of a client-side condition; both copies end up inside single quotes.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            __w.Write("' + ""&ctrlId="" + $(this).attr(""id"");" & vbCrLf & "                        }" & vbCrLf & "                        else {" & vbCrLf & "                            RequestUrl = ""../AjaxRequest.aspx?ReqType=EMR-GetDoctor&Word="" + escape(sCurWord) + ""&DoCode="" + '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 3247, 471, True)
            ' These values fill the paramData object used by the page script. The property name
            ' for pt_no comes from the end of the preceding slice, and each later property name is
            ' written in the literal text after the value before it.
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("pt_no")))
            __w.Write("'" & vbCrLf & "        paramData.EacSlno = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("extslno")))
            __w.Write("'" & vbCrLf & "        paramData.Visitno = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Visitno")))
            __w.Write("'" & vbCrLf & "        paramData.DocCode = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("docode")))
            ' The final script slice, 4044 + 2227, follows the last value.
            Me.WriteUTF8ResourceString(__w, 4044, 2227, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidTxtPrepearedCode() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidTxtPrepearedCode = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidTxtPrepearedCode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnIrnSlno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnIrnSlno = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnIrnSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdnOpnKey() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdnOpnKey = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdnOpnKey"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhdndischarged() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hdndischarged = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdndischarged"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As New ScriptManager()
            Me.ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control8(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        <div class=""divLoadStatus"" style=""top:40px"">Working...Please Wait...</div>" & vbCrLf & "        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControldivLoadMessage() As UpdateProgress
            Dim ctrl As New UpdateProgress()
            Me.divLoadMessage = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control8))
            ctrl.ID = "divLoadMessage"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTxtDate() As HtmlInputText
            Dim ctrl As New HtmlInputText()
            Me.TxtDate = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "ForDisable Jumpfocus Mandatory")
            ctrl.ID = "TxtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width:130px")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTxtRemarks() As HtmlTextArea
            Dim ctrl As New HtmlTextArea()
            Me.TxtRemarks = ctrl
            ctrl.Name = "TxtRemarks"
            ctrl.ID = "TxtRemarks"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Jumpfocus ForDisable ")
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "1000")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 105px;width:85%;max-height: 105px;resize:none")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidProgSlno() As HtmlInputHidden
            Dim ctrl As New HtmlInputHidden()
            Me.hidProgSlno = ctrl
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidProgSlno"
            ' Starts each request empty; a posted value or view state, applied later in the page
            ' lifecycle, can replace it.
            ctrl.Value = ""
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDivCarePlanIP() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.DivCarePlanIP = ctrl
            ctrl.ID = "DivCarePlanIP"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 20px;")
            Dim dateCtrl As HtmlInputText
            Dim remarksCtrl As HtmlTextArea
            Dim progSlnoCtrl As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "     <table style=""width:100%;float:right;margin-top:10px"">" & vbCrLf & "             <tr>" & vbCrLf & "                <td style=""font-weight:bold"" >Date</td>" & vbCrLf & "                <td>" & vbCrLf & "                "))
            dateCtrl = Me.__BuildControlTxtDate()
            parser.AddParsedSubObject(dateCtrl)
            ' The markup between the date input and the remarks textarea comes from resource slice
            ' 7936 + 308.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7936, 308, True))
            remarksCtrl = Me.__BuildControlTxtRemarks()
            parser.AddParsedSubObject(remarksCtrl)
            parser.AddParsedSubObject(New LiteralControl("</td>" & vbCrLf & "            </tr>" & vbCrLf & "          " & vbCrLf & "        </table>" & vbCrLf & "        "))
            progSlnoCtrl = Me.__BuildControlhidProgSlno()
            parser.AddParsedSubObject(progSlnoCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlSummaryDiv() As HtmlGenericControl
            Dim ctrl As New HtmlGenericControl("div")
            Me.SummaryDiv = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "SummaryDiv"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; padding: 2px !important;box-sizing:border-box;margin-top:16px")
            Dim carePlanCtrl As HtmlGenericControl
            Dim parser As IParserAccessor = ctrl
            ' The fieldset and legend markup that opens SummaryDiv comes from resource slice 7413
            ' + 177.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(7413, 177, True))
            carePlanCtrl = Me.__BuildControlDivCarePlanIP()
            parser.AddParsedSubObject(carePlanCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtSave() As HtmlInputButton
            Dim ctrl As New HtmlInputButton()
            Me.btSave = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.ID = "btSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("Class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-right:40px")
            ctrl.Value = "Discharge [Alt+S]"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control9(ByVal __ctrl As Control)
            Dim summaryCtrl As HtmlGenericControl
            Dim saveCtrl As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            summaryCtrl = Me.__BuildControlSummaryDiv()
            parser.AddParsedSubObject(summaryCtrl)
            ' The divDischarge wrapper around the save button comes from resource slice 8570 +
            ' 56. The closing tag is written after the button.
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(8570, 56, True))
            saveCtrl = Me.__BuildControlbtSave()
            parser.AddParsedSubObject(saveCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    </div>" & vbCrLf & "    "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As AsyncPostBackTrigger
            Dim trigger As New AsyncPostBackTrigger()
            trigger.ControlID = "btSave"
            Return trigger
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim trigger As AsyncPostBackTrigger = Me.__BuildControl__control11()
            __ctrl.Add(trigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdate1() As UpdatePanel
            Dim ctrl As New UpdatePanel()
            Me.Update1 = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control9))
            ctrl.ID = "Update1"
            Me.__BuildControl__control10(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlProgressNote() As HtmlForm
            Dim ctrl As New HtmlForm()
            Me.ProgressNote = ctrl
            ctrl.ID = "ProgressNote"
            Dim preparedCodeCtrl, irnSlnoCtrl, opnKeyCtrl, dischargedCtrl As HtmlInputHidden
            Dim scriptManagerCtrl As ScriptManager
            Dim progressCtrl As UpdateProgress
            Dim panelCtrl As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            preparedCodeCtrl = Me.__BuildControlhidTxtPrepearedCode()
            parser.AddParsedSubObject(preparedCodeCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "  " & vbCrLf & "    "))
            irnSlnoCtrl = Me.__BuildControlhdnIrnSlno()
            parser.AddParsedSubObject(irnSlnoCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            opnKeyCtrl = Me.__BuildControlhdnOpnKey()
            parser.AddParsedSubObject(opnKeyCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            dischargedCtrl = Me.__BuildControlhdndischarged()
            parser.AddParsedSubObject(dischargedCtrl)
            ' divErrorMessage and divSaveMessage are plain markup with fixed IDs rather than
            ' server controls, so only client script can change them.
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    &nbsp;&nbsp;&nbsp;" & vbCrLf & "            <div id=""divErrorMessage"" style="""">" & vbCrLf & "               </div>" & vbCrLf & "                    <div id=""divSaveMessage"" style="""">" & vbCrLf & "        Data saved successfully</div>" & vbCrLf & "    "))
            scriptManagerCtrl = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManagerCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            progressCtrl = Me.__BuildControldivLoadMessage()
            parser.AddParsedSubObject(progressCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "    <div id=""divLoadStatus"" class=""divLoadStatus"" style=""display:none;top:40px"">            " & vbCrLf & "                RRefreshing....</div>" & vbCrLf & "                "))
            panelCtrl = Me.__BuildControlUpdate1()
            parser.AddParsedSubObject(panelCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As emr_empanelleddischarge_aspx)
            Me.InitializeCulture()
            Dim headCtrl As HtmlHead
            Dim formCtrl As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf))
            headCtrl = Me.__BuildControlHead1()
            parser.AddParsedSubObject(headCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf))
            formCtrl = Me.__BuildControlProgressNote()
            parser.AddParsedSubObject(formCtrl)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf))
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
            Return -2000226993
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
