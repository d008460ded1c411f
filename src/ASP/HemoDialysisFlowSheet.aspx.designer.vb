Option Explicit On

Imports System.Globalization
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    Public Class dialysis_hemodialysisflowsheet_aspx
        Inherits Global.Dialysis_HemoDialysisFlowSheet
        Implements System.Web.SessionState.IRequiresSessionState

        Private Shared __initialized As Boolean

        Private Shared __stringResource As Object

        Private Shared __fileDependencies As Object

        <DebuggerNonUserCode()>
        Public Sub New()
            MyBase.New()
            Me.AppRelativeVirtualPath = "~/Dialysis/HemoDialysisFlowSheet.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/Dialysis/HemoDialysisFlowSheet.aspx"
                dependencies(1) = "~/Dialysis/HemoDialysisFlowSheet.aspx.vb"
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
        End Sub

        Protected Overrides ReadOnly Property SupportAutoEvents() As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlTitle
            Dim ctrl As HtmlTitle = New HtmlTitle()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl("Dialysis Flow Sheet"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../jqueryui/css/cupertino/jquery-ui-1.10.0.custom.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../css/EMRPatientRecord.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/NSStyle.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As HtmlLink
            Dim ctrl As HtmlLink = New HtmlLink()
            ctrl.Href = "../CSS/jquery.datetimepicker.css"
            CType(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As HtmlHead
            Dim ctrl As HtmlHead = New HtmlHead("head")
            Dim title As HtmlTitle = Me.__BuildControl__control3()
            Dim link1, link2, link3, link4, link5, link6 As HtmlLink
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(title)
            link1 = Me.__BuildControl__control4()
            parser.AddParsedSubObject(link1)
            link2 = Me.__BuildControl__control5()
            parser.AddParsedSubObject(link2)
            link3 = Me.__BuildControl__control6()
            parser.AddParsedSubObject(link3)
            link4 = Me.__BuildControl__control7()
            parser.AddParsedSubObject(link4)
            link5 = Me.__BuildControl__control8()
            parser.AddParsedSubObject(link5)
            link6 = Me.__BuildControl__control9()
            parser.AddParsedSubObject(link6)
            ctrl.SetRenderMethodDelegate(New RenderMethod(AddressOf Me.__Render__control2))
            Return ctrl
        End Function

        Private Sub __Render__control2(ByVal __w As HtmlTextWriter, ByVal parameterContainer As Control)
            parameterContainer.Controls(0).RenderControl(__w)
            parameterContainer.Controls(1).RenderControl(__w)
            parameterContainer.Controls(2).RenderControl(__w)
            parameterContainer.Controls(3).RenderControl(__w)
            parameterContainer.Controls(4).RenderControl(__w)
            parameterContainer.Controls(5).RenderControl(__w)
            parameterContainer.Controls(6).RenderControl(__w)
            Me.WriteUTF8ResourceString(__w, 0, 7670, True)
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("Pt_No")))
            __w.Write("';" & vbCrLf & "                var docode = '")
            __w.Write(HttpUtility.JavaScriptStringEncode(Request("DoCode")))
            Me.WriteUTF8ResourceString(__w, 7670, 6598, True)
            __w.Write(Session("HospitalTime"))
            Me.WriteUTF8ResourceString(__w, 14268, 8825, True)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlScriptManager1() As ScriptManager
            Dim ctrl As ScriptManager = New ScriptManager()
            ScriptManager1 = ctrl
            ctrl.ID = "ScriptManager1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control10(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                <div class=""divLoadStatus"" style=""top: 40px"">" & vbCrLf & "                    Working...Please Wait..." & vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdateProgress1() As UpdateProgress
            Dim ctrl As UpdateProgress = New UpdateProgress()
            updateProgress1 = ctrl
            ctrl.ProgressTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control10))
            ctrl.ID = "updateProgress1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidVisitSlno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidVisitSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidVisitSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidMode() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidMode = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidMode"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhidSlno() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hidSlno = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSlno"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtDialStartTime() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtDialStartTime = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDialStartTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblstTime() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblstTime = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblstTime"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; color: black;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControltxtdialStart() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            txtdialStart = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtdialStart"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "Mandatory")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlhiddialStart() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            hiddialStart = ctrl
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hiddialStart"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllblstby() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            lblstby = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "lblstby"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "display: none; width: 100px; color: black;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlBtnStartDialysis() As HtmlInputButton
            Dim ctrl As HtmlInputButton = New HtmlInputButton()
            BtnStartDialysis = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "BtnStartDialysis"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "button")
            ctrl.Value = "Start Dialysis"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "margin-left: 10px")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control12(ByVal __ctrl As Control)
            Dim startTimeText As HtmlInputText
            Dim startTimeLabel As HtmlGenericControl
            Dim dialStartText As HtmlInputText
            Dim dialStartHidden As HtmlInputHidden
            Dim startByLabel As HtmlGenericControl
            Dim startButton As HtmlInputButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23093, 857, True))
            startTimeText = Me.__BuildControltxtDialStartTime()
            parser.AddParsedSubObject(startTimeText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & "                                                    "))
            startTimeLabel = Me.__BuildControllblstTime()
            parser.AddParsedSubObject(startTimeLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(23950, 908, True))
            dialStartText = Me.__BuildControltxtdialStart()
            parser.AddParsedSubObject(dialStartText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            dialStartHidden = Me.__BuildControlhiddialStart()
            parser.AddParsedSubObject(dialStartHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            startByLabel = Me.__BuildControllblstby()
            parser.AddParsedSubObject(startByLabel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                                <td style=""width: 190px;"">" & vbCrLf & "                                                    "))
            startButton = Me.__BuildControlBtnStartDialysis()
            parser.AddParsedSubObject(startButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                </td>" & vbCrLf & "                                            </tr>" & vbCrLf & "                                        </table>" & vbCrLf & "                                    </div>" & vbCrLf & "                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupd1() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            upd1 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control12))
            TryCast(CObj(ctrl), IAttributeAccessor)?.SetAttribute("style", "line-height: 4px;")
            ctrl.ID = "upd1"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As HtmlGenericControl
            Dim ctrl As HtmlGenericControl = New HtmlGenericControl("label")
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%;")
            ctrl.ID = "lblTempUnit"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                        Temp/DP" & vbCrLf & "                                                                    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.ID = "txtDate"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 93%; text-align: center;")
            CType(ctrl, IAttributeAccessor).SetAttribute("readonly", "readonly")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 4
            ctrl.ID = "txtSbp"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 35%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 4
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            ctrl.ID = "txtDbp"
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 35%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 4
            ctrl.ID = "txtPulse"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 4
            ctrl.ID = "txtBF"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 86%; text-align: center;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.MaxLength = 4
            ctrl.ID = "txtVp"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 78%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtAP"
            ctrl.MaxLength = 4
            ctrl.ID = "txtAP"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 75%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtTemp"
            ctrl.MaxLength = 5
            ctrl.ID = "txtTemp"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 85%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control24() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            ctrl.TemplateControl = Me
            ctrl.Name = "txtComplication"
            ctrl.Rows = 2
            ctrl.Cols = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "450")
            ctrl.ID = "txtComplication"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 14px; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control25() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            ctrl.TemplateControl = Me
            ctrl.Name = "txtMedication"
            ctrl.Rows = 2
            ctrl.Cols = 20
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "450")
            ctrl.ID = "txtMedication"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 14px; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control26() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            ctrl.TemplateControl = Me
            ctrl.Name = "txtOralIV"
            ctrl.Rows = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "40")
            ctrl.Cols = 20
            ctrl.ID = "txtOralIV"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 14px; width: 85%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control27() As HtmlInputText
            Dim ctrl As HtmlInputText = New HtmlInputText()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "text")
            ctrl.Name = "txtufrate"
            ctrl.MaxLength = 4
            ctrl.ID = "txtufrate"
            CType(ctrl, IAttributeAccessor).SetAttribute("onkeypress", "return numOnly(event)")
            CType(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 84%; text-align: center")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control28() As HtmlTextArea
            Dim ctrl As HtmlTextArea = New HtmlTextArea()
            ctrl.TemplateControl = Me
            ctrl.Name = "txtremarks"
            ctrl.Rows = 2
            CType(ctrl, IAttributeAccessor).SetAttribute("maxlength", "40")
            ctrl.Cols = 20
            ctrl.ID = "txtremarks"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "height: 14px; width: 84%;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control29() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgSave"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px; margin-top: 0px;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "../Img/OK.png"
            ctrl.ToolTip = "Add Row"
            ctrl.CommandName = "NewRow"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control14(ByVal __ctrl As Control)
            Dim tempUnitLabel As HtmlGenericControl
            Dim complicationArea, medicationArea, routeArea As HtmlTextArea
            Dim ufRateText As HtmlInputText
            Dim remarksArea As HtmlTextArea
            Dim saveImage As ImageButton
            Dim dateText, sbpText, dbpText, pulseText, bloodFlowText, vpText, apText, tempText As HtmlInputText
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(24858, 2346, True))
            tempUnitLabel = Me.__BuildControl__control15()
            parser.AddParsedSubObject(tempUnitLabel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(27204, 1885, True))
            dateText = Me.__BuildControl__control16()
            parser.AddParsedSubObject(dateText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29089, 281, True))
            sbpText = Me.__BuildControl__control17()
            parser.AddParsedSubObject(sbpText)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                    "))
            dbpText = Me.__BuildControl__control18()
            parser.AddParsedSubObject(dbpText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29370, 281, True))
            pulseText = Me.__BuildControl__control19()
            parser.AddParsedSubObject(pulseText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29651, 281, True))
            bloodFlowText = Me.__BuildControl__control20()
            parser.AddParsedSubObject(bloodFlowText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(29932, 281, True))
            vpText = Me.__BuildControl__control21()
            parser.AddParsedSubObject(vpText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30213, 281, True))
            apText = Me.__BuildControl__control22()
            parser.AddParsedSubObject(apText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30494, 281, True))
            tempText = Me.__BuildControl__control23()
            parser.AddParsedSubObject(tempText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(30775, 282, True))
            complicationArea = Me.__BuildControl__control24()
            parser.AddParsedSubObject(complicationArea)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31057, 281, True))
            medicationArea = Me.__BuildControl__control25()
            parser.AddParsedSubObject(medicationArea)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31338, 281, True))
            routeArea = Me.__BuildControl__control26()
            parser.AddParsedSubObject(routeArea)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31619, 281, True))
            ufRateText = Me.__BuildControl__control27()
            parser.AddParsedSubObject(ufRateText)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(31900, 281, True))
            remarksArea = Me.__BuildControl__control28()
            parser.AddParsedSubObject(remarksArea)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32181, 281, True))
            saveImage = Me.__BuildControl__control29()
            parser.AddParsedSubObject(saveImage)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32462, 340, True))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control34() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control34
            Return ctrl
        End Function

        Public Sub __DataBind__control34(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(item.ItemIndex + 1, CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control33() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 1%;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control34()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control36() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                            ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control36
            Return ctrl
        End Function

        Public Sub __DataBind__control36(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(CDate(item.DataItem("TakeTime")).ToString("dd MMM yyyy hh:mm tt"), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control37() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hidSno"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control37
            Return ctrl
        End Function

        Public Sub __DataBinding__control37(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(CLng(item.DataItem("SlNo")), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control38() As HtmlInputHidden
            Dim ctrl As HtmlInputHidden = New HtmlInputHidden()
            CType(ctrl, IAttributeAccessor).SetAttribute("type", "hidden")
            ctrl.ID = "hdndate"
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBinding__control38
            Return ctrl
        End Function

        Public Sub __DataBinding__control38(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As HtmlInputHidden = CType(sender, HtmlInputHidden)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.Value = System.Convert.ToString(CDate(item.DataItem("TakeTime")).ToString("dd/MM/yyyy hh:mm tt"), CultureInfo.CurrentCulture)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control35() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 12%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control36()
            Dim slnoHidden, dateHidden As HtmlInputHidden
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            slnoHidden = Me.__BuildControl__control37()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                                 "))
            dateHidden = Me.__BuildControl__control38()
            parser.AddParsedSubObject(dateHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control40() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control40
            Return ctrl
        End Function

        Public Sub __DataBind__control40(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("SBP") = 0, "", Val(item.DataItem("SBP")) & "-" & IIf(item.DataItem("DBP") = 0, "", item.DataItem("DBP"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control39() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control40()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control42() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control42
            Return ctrl
        End Function

        Public Sub __DataBind__control42(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("Pulse") = 0, "", Val(item.DataItem("Pulse"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control41() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control42()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control44() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control44
            Return ctrl
        End Function

        Public Sub __DataBind__control44(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("BlodFlow") = 0, "", Val(item.DataItem("BlodFlow"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control43() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control44()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control46() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control46
            Return ctrl
        End Function

        Public Sub __DataBind__control46(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("VP") = 0, "", Val(item.DataItem("VP"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control45() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 6%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control46()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control48() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control48
            Return ctrl
        End Function

        Public Sub __DataBind__control48(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("AP") = 0, "", Val(item.DataItem("AP"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control47() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 5%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control48()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control50() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control50
            Return ctrl
        End Function

        Public Sub __DataBind__control50(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, System.Convert.ToString(IIf(item.DataItem("TempDP") = 0, "", Val(item.DataItem("TempDP"))), CultureInfo.CurrentCulture))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control49() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; text-align: center;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control50()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control52() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control52
            Return ctrl
        End Function

        Public Sub __DataBind__control52(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(item.DataItem("Complication"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control51() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 10%; white-space: initial; text-align: center;")
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control52()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control54() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control54
            Return ctrl
        End Function

        Public Sub __DataBind__control54(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(item.DataItem("Medication"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control53() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 9%; white-space: initial; text-align: center;")
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control54()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control56() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control56
            Return ctrl
        End Function

        Public Sub __DataBind__control56(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(item.DataItem("Route"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control55() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "white-space: initial; width: 8%; text-align: center;")
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control56()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control58() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control58
            Return ctrl
        End Function

        Public Sub __DataBind__control58(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(item.DataItem("DSN_UFRATE"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control57() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "white-space: pre-line; width: 4%; text-align: center;")
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control58()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control60() As DataBoundLiteralControl
            Dim ctrl As DataBoundLiteralControl = New DataBoundLiteralControl(2, 1)
            ctrl.SetStaticString(0, vbCrLf & "                                                            ")
            ctrl.SetStaticString(1, vbCrLf & "                                                        ")
            AddHandler ctrl.DataBinding, AddressOf Me.__DataBind__control60
            Return ctrl
        End Function

        Public Sub __DataBind__control60(ByVal sender As Object, ByVal e As EventArgs)
            Dim target As DataBoundLiteralControl = CType(sender, DataBoundLiteralControl)
            Dim item As RepeaterItem = CType(target.BindingContainer, RepeaterItem)
            target.SetDataBoundString(0, HttpUtility.HtmlEncode(System.Convert.ToString(item.DataItem("DSC_REMARKS"), CultureInfo.CurrentCulture)))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control59() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            ctrl.Align = "left"
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 8%; white-space: initial; text-align: center;")
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim literal As DataBoundLiteralControl = Me.__BuildControl__control60()
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(literal)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control62() As ImageButton
            Dim ctrl As ImageButton = New ImageButton()
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "imgEdit"
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "padding: 0px;  margin-top: 0px;")
            ctrl.CssClass = "NewButton"
            ctrl.ImageUrl = "~/img/Edit.png"
            ctrl.ToolTip = "Edit Row"
            ctrl.CommandName = "EditRow"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control61() As HtmlTableCell
            Dim ctrl As HtmlTableCell = New HtmlTableCell("td")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "text-align: center; width: 5%;")
            ctrl.Align = "center"
            ctrl.NoWrap = True
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "TableHead")
            Dim editImage As ImageButton
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                            "))
            editImage = Me.__BuildControl__control62()
            parser.AddParsedSubObject(editImage)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                        "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control32(ByVal __ctrl As HtmlTableCellCollection)
            Dim indexCell As HtmlTableCell = Me.__BuildControl__control33()
            __ctrl.Add(indexCell)
            Dim medicationCell, routeCell, ufRateCell, remarksCell, editCell As HtmlTableCell
            Dim dateCell As HtmlTableCell = Me.__BuildControl__control35()
            __ctrl.Add(dateCell)
            Dim bpCell As HtmlTableCell = Me.__BuildControl__control39()
            __ctrl.Add(bpCell)
            Dim pulseCell As HtmlTableCell = Me.__BuildControl__control41()
            __ctrl.Add(pulseCell)
            Dim bloodFlowCell As HtmlTableCell = Me.__BuildControl__control43()
            __ctrl.Add(bloodFlowCell)
            Dim vpCell As HtmlTableCell = Me.__BuildControl__control45()
            __ctrl.Add(vpCell)
            Dim apCell As HtmlTableCell = Me.__BuildControl__control47()
            __ctrl.Add(apCell)
            Dim tempCell As HtmlTableCell = Me.__BuildControl__control49()
            __ctrl.Add(tempCell)
            Dim complicationCell As HtmlTableCell = Me.__BuildControl__control51()
            __ctrl.Add(complicationCell)
            medicationCell = Me.__BuildControl__control53()
            __ctrl.Add(medicationCell)
            routeCell = Me.__BuildControl__control55()
            __ctrl.Add(routeCell)
            ufRateCell = Me.__BuildControl__control57()
            __ctrl.Add(ufRateCell)
            remarksCell = Me.__BuildControl__control59()
            __ctrl.Add(remarksCell)
            editCell = Me.__BuildControl__control61()
            __ctrl.Add(editCell)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control31() As HtmlTableRow
            Dim ctrl As HtmlTableRow = New HtmlTableRow()
            ctrl.TemplateControl = Me
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "width: 100%; text-align: center;")
            ctrl.ID = "trvital"
            Me.__BuildControl__control32(ctrl.Cells)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control30(ByVal __ctrl As Control)
            Dim row As HtmlTableRow
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    "))
            row = Me.__BuildControl__control31()
            parser.AddParsedSubObject(row)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control63(ByVal __ctrl As Control)
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                                    </tbody> " & vbCrLf & "                               " & vbCrLf & "                                </table>" & vbCrLf & "                                                "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlRepFlowSheet() As Repeater
            Dim ctrl As Repeater = New Repeater()
            RepFlowSheet = ctrl
            ctrl.TemplateControl = Me
            ctrl.HeaderTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control14))
            ctrl.ItemTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control30))
            ctrl.FooterTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control63))
            ctrl.ID = "RepFlowSheet"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control13(ByVal __ctrl As Control)
            Dim flowSheet As Repeater
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                            "))
            flowSheet = Me.__BuildControlRepFlowSheet()
            parser.AddParsedSubObject(flowSheet)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control65() As PostBackTrigger
            Dim ctrl As PostBackTrigger = New PostBackTrigger()
            ctrl.ControlID = "btnPrev"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control66() As PostBackTrigger
            Dim ctrl As PostBackTrigger = New PostBackTrigger()
            ctrl.ControlID = "btnSkip"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control64(ByVal __ctrl As UpdatePanelTriggerCollection)
            Dim prevTrigger As PostBackTrigger = Me.__BuildControl__control65()
            __ctrl.Add(prevTrigger)
            Dim skipTrigger As PostBackTrigger = Me.__BuildControl__control66()
            __ctrl.Add(skipTrigger)
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdateRepeater() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdateRepeater = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control13))
            ctrl.ID = "UpdateRepeater"
            TryCast(CObj(ctrl), IAttributeAccessor)?.SetAttribute("style", "width: 100%; height: 100%;")
            Me.__BuildControl__control64(ctrl.Triggers)
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSave() As Button
            Dim ctrl As Button = New Button()
            btnSave = ctrl
            ctrl.TemplateControl = Me
            ctrl.ApplyStyleSheetSkin(Me)
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            ctrl.Text = "Save & Continue[Alt+S]"
            CType(ctrl, IAttributeAccessor).SetAttribute("value", "Save & Continue [Alt+S]")
            CType(ctrl, IAttributeAccessor).SetAttribute("Style", "margin-right: 25px; margin-left: 3px;")
            ctrl.ID = "btnSave"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control67(ByVal __ctrl As Control)
            Dim saveButton As Button
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                            "))
            saveButton = Me.__BuildControlbtnSave()
            parser.AddParsedSubObject(saveButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlupdatepanel9() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            updatepanel9 = ctrl
            ctrl.TemplateControl = Me
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control67))
            ctrl.ID = "updatepanel9"
            TryCast(CObj(ctrl), IAttributeAccessor)?.SetAttribute("style", "float: right; display: none;")
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnPrev() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnPrev = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnPrev"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: normal")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Go to Previous [Alt+Z]"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlbtnSkip() As HtmlButton
            Dim ctrl As HtmlButton = New HtmlButton()
            btnSkip = ctrl
            ctrl.TemplateControl = Me
            ctrl.ID = "btnSkip"
            CType(ctrl, IAttributeAccessor).SetAttribute("class", "NewButton")
            CType(ctrl, IAttributeAccessor).SetAttribute("style", "font-weight: normal; margin-right: 18px;")
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        Go to Next [Alt+X]"))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControl__control11(ByVal __ctrl As Control)
            Dim visitSlnoHidden, modeHidden, slnoHidden As HtmlInputHidden
            Dim startPanel, repeaterPanel, savePanel As UpdatePanel
            Dim prevButton, skipButton As HtmlButton
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(32802, 1115, True))
            visitSlnoHidden = Me.__BuildControlhidVisitSlno()
            parser.AddParsedSubObject(visitSlnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            modeHidden = Me.__BuildControlhidMode()
            parser.AddParsedSubObject(modeHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        "))
            slnoHidden = Me.__BuildControlhidSlno()
            parser.AddParsedSubObject(slnoHidden)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                        <div id=""DivDialStart"" style=""margin-top: 0px; height: 10%; width: 100%;"">" & vbCrLf & "                            "))
            startPanel = Me.__BuildControlupd1()
            parser.AddParsedSubObject(startPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(33917, 1211, True))
            repeaterPanel = Me.__BuildControlUpdateRepeater()
            parser.AddParsedSubObject(repeaterPanel)
            parser.AddParsedSubObject(Me.CreateResourceBasedLiteralControl(35128, 365, True))
            savePanel = Me.__BuildControlupdatepanel9()
            parser.AddParsedSubObject(savePanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            prevButton = Me.__BuildControlbtnPrev()
            parser.AddParsedSubObject(prevButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                    "))
            skipButton = Me.__BuildControlbtnSkip()
            parser.AddParsedSubObject(skipButton)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "                </div>" & vbCrLf & "            "))
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlUpdDyalisisFlowSh() As UpdatePanel
            Dim ctrl As UpdatePanel = New UpdatePanel()
            UpdDyalisisFlowSh = ctrl
            ctrl.ContentTemplate = New CompiledTemplateBuilder(New BuildTemplateMethod(AddressOf Me.__BuildControl__control11))
            ctrl.ID = "UpdDyalisisFlowSh"
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As HtmlForm = New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim scriptManager As ScriptManager
            Dim progress As UpdateProgress
            Dim mainPanel As UpdatePanel
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            scriptManager = Me.__BuildControlScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            progress = Me.__BuildControlupdateProgress1()
            parser.AddParsedSubObject(progress)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "        "))
            mainPanel = Me.__BuildControlUpdDyalisisFlowSh()
            parser.AddParsedSubObject(mainPanel)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "    "))
            Return ctrl
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(ByVal __ctrl As dialysis_hemodialysisflowsheet_aspx)
            Me.InitializeCulture()
            Dim head As HtmlHead
            Dim form As HtmlForm
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & vbCrLf & vbCrLf & "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">" & vbCrLf & "<html>" & vbCrLf))
            head = Me.__BuildControl__control2()
            parser.AddParsedSubObject(head)
            parser.AddParsedSubObject(New LiteralControl(vbCrLf & "<body>" & vbCrLf & "    " & vbCrLf & "    <div id=""divLoadStatus1"" class=""divLoadStatus"" style=""display: none; top: 40px"">" & vbCrLf & "        Refreshing...." & vbCrLf & "    </div>" & vbCrLf & "    "))
            form = Me.__BuildControlform1()
            parser.AddParsedSubObject(form)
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
            Return -912566691
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(ByVal context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
