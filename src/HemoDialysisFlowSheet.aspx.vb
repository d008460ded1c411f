Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain
Imports System.Web

''' <summary>
''' Hemodialysis flow-sheet page for one visit. Readings are typed into the entry inputs found under
''' the repeater's first child control and saved as a new or edited row. The repeater is then
''' rebound to list all rows for the visit. The visit number, the mode and the serial being edited
''' travel between postbacks only in hidden fields.
''' </summary>
Public Class Dialysis_HemoDialysisFlowSheet
    Inherits System.Web.UI.Page

    Protected WithEvents ScriptManager1 As ScriptManager
    Protected WithEvents updateProgress1 As UpdateProgress
    ''' <summary>
    ''' Set from the "VisitNo" query value on the first load only; every later request reads the
    ''' visit number back from this hidden field.
    ''' </summary>
    Protected WithEvents hidVisitSlno As HtmlInputHidden
    ''' <summary>
    ''' "N" for a new entry, "E" while an existing row is being edited; the first character is
    ''' passed to the save call as the mode.
    ''' </summary>
    Protected WithEvents hidMode As HtmlInputHidden
    ''' <summary>
    ''' Serial number of the row being edited, kept at 0 for new entries and sent as FlowSlNo on
    ''' save.
    ''' </summary>
    Protected WithEvents hidSlno As HtmlInputHidden
    Protected WithEvents txtDialStartTime As HtmlInputText
    Protected WithEvents lblstTime As HtmlGenericControl
    Protected WithEvents txtdialStart As HtmlInputText
    ''' <summary>
    ''' Holds the staff code picked for the start of dialysis; an empty value blocks the start
    ''' action.
    ''' </summary>
    Protected WithEvents hiddialStart As HtmlInputHidden
    Protected WithEvents lblstby As HtmlGenericControl
    Protected WithEvents BtnStartDialysis As HtmlInputButton
    Protected WithEvents upd1 As UpdatePanel
    Protected WithEvents RepFlowSheet As Repeater
    Protected WithEvents UpdateRepeater As UpdatePanel
    Protected WithEvents btnSave As Button
    Protected WithEvents updatepanel9 As UpdatePanel
    Protected WithEvents btnPrev As HtmlButton
    Protected WithEvents btnSkip As HtmlButton
    Protected WithEvents UpdDyalisisFlowSh As UpdatePanel
    Protected WithEvents form1 As HtmlForm

    Private _DialysisBLL As New DialysisBLL
    Private _genFun As New GenFunction
    ''' <summary>
    ''' Recomputed in Page_Load on every request and never persisted. Page_Load runs before postback
    ''' event handlers, so the save and start handlers see the current value.
    ''' </summary>
    Private _visitLocked As Boolean = False

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Runs before any visit or rights lookup so the later reads of session values have a
        ' session to work with.
        _genFun.CheckSession()

        ' The hidden fields are seeded and the repeater bound only on the first request; postbacks
        ' keep their posted values and the repeater's view state.
        If Not Me.Page.IsPostBack Then
            hidVisitSlno.Value = Request("VisitNo")
            FillRepeater(hidVisitSlno.Value)
            hidMode.Value = "N"
            hidSlno.Value = 0
        End If

        Dim dtuserRights As New DataTable
        Dim _userRightsBll As New MenuBLL
        Dim strEditAccess As String = "N"
        Dim strstatus As String = ""
        ' The visit status is read on every request, so a visit closed elsewhere locks the page on
        ' its next postback.
        Dim DtVisitList As DataTable = _DialysisBLL.GetDialysisVisits(hidVisitSlno.Value, "")
        If DtVisitList IsNot Nothing AndAlso DtVisitList.Rows.Count > 0 Then
            strstatus = IIf(IsDBNull(DtVisitList.Rows(0).Item("Dvc_Status")), "", DtVisitList.Rows(0).Item("Dvc_Status"))
        End If

        dtuserRights = _userRightsBll.GetUserMenuData(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "DL", "S", "")

        If dtuserRights.Rows.Count > 0 Then
            ' Any one matching menu row in the "DL" rights list grants edit access; duplicates
            ' change nothing.
            For i As Integer = 0 To dtuserRights.Rows.Count - 1
                If dtuserRights.Rows(i).Item("CMENU_UNIQUEID").ToString = "ALLOW_DIALYSIS_ENTRY_EDIT" Then
                    strEditAccess = "Y"
                End If
            Next
        End If

        ' A closed visit ("C") without the edit right is locked both ways: inputs are disabled in
        ' the browser, and the save and start handlers return early on _visitLocked.
        If strstatus = "C" AndAlso strEditAccess = "N" Then
            _visitLocked = True
            _genFun.RunScript(Me, "$(document).ready(function() {    $('input, select,  textarea').attr('disabled','disabled'); });", False)
        End If

        ' Runs on every load so the start-time label and the flow-sheet visibility are rebuilt
        ' after each postback.
        ExecuetScripts()
        _genFun.RunScript(Me, "datepickerSet();", True)
    End Sub
    Protected Sub RepFlowSheet_ItemCommand(ByVal source As Object, ByVal e As RepeaterCommandEventArgs) Handles RepFlowSheet.ItemCommand
        Try
            If e.CommandName = "NewRow" Then 'Add Row Event
                ' Saving validates, stores and rebinds the list; the date-picker script then
                ' re-initialises the fields that the partial update replaced.
                SaveHDFlowShet()
                _genFun.RunScript(Me, "DatePickerInitial();", False)

            ElseIf e.CommandName = "EditRow" Then 'Edit Row Event
                hidMode.Value = "E"
                ' The row's hidden serial is converted from string to Integer here; a non-numeric
                ' value throws and is logged by the catch below.
                Dim _hidSlNo As Integer = CType(RepFlowSheet.Items.Item(e.Item.ItemIndex).FindControl("hidSno"), HtmlInputHidden).Value
                EditFlowSheet(_hidSlNo)

            End If
            ExecuetScripts()
        Catch ex As Exception
            ' Scripts are still re-run on failure so the page keeps its started or not-started
            ' layout.
            ExecuetScripts()
            _genFun.AddToLogFile("Dialysis-> HemoDialysis Flow SHeet :", Nothing, "", ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Binds all flow-sheet rows for the visit, then applies the normal vital ranges. The ranges
    ''' must come after DataBind, because binding rebuilds the repeater's controls and would drop
    ''' attributes added earlier. Returns True only when the visit has at least one row, and False
    ''' on any exception.
    ''' </summary>
    Private Function FillRepeater(ByVal VisitSlno As String) As Boolean
        Try
            Dim DtFlowSheetData As New DataTable
            Dim DtVitalRangeData As New DataTable
            DtFlowSheetData = _DialysisBLL.GetHemoDialysisFlowSheetDT(VisitSlno)
            RepFlowSheet.DataSource = DtFlowSheetData
            RepFlowSheet.DataBind()
            DtVitalRangeData = _DialysisBLL.GetVitalsRange()
            RangeSetting(DtVitalRangeData)
            If DtFlowSheetData.Rows.Count > 0 Then
                FillRepeater = True
            Else
                FillRepeater = False
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            FillRepeater = False
        End Try
    End Function

    ''' <summary>
    ''' Copies normal ranges from the first row of the vitals table onto the entry inputs as
    ''' data-min, data-max and data-unit attributes for client-side script. Val turns each value
    ''' into a number, so "36.5" becomes 36.5. An empty table makes Rows(0) throw; that is logged
    ''' and the method returns False. The hospital-settings read sits outside the Try, so its
    ''' failures propagate to the caller.
    ''' </summary>
    Private Function RangeSetting(ByVal _dt As DataTable) As Boolean
        Dim oHospitlSetting As New HospitalSettingsDto
        Dim oSettingbll As New Cylaza.Sysatro.CAS.Domain.SettingsBLL()
        oHospitlSetting = oSettingbll.GetHospitalSettings()
        Try
            Dim item As Control = RepFlowSheet.Controls(0).Controls(0)
            CType(item.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("TEMP_NORM_MIN")))
            CType(item.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("TEMP_NORM_MAX")))
            ' Fahrenheit is used only when the hospital default is exactly "F"; any other value
            ' shows Celsius.
            CType(item.FindControl("txtTemp"), HtmlInputText).Attributes.Add("data-unit", IIf(oHospitlSetting.DefaultUnitOfTemp = "F", "<sup>o</sup>F", "<sup>o</sup>C"))
            CType(item.FindControl("txtBF"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("VNN_BLDMINFLRATE")))
            CType(item.FindControl("txtBF"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("VNN_BLDMaxFLRATE")))
            CType(item.FindControl("txtBF"), HtmlInputText).Attributes.Add("data-unit", "ml/min")
            CType(item.FindControl("txtVp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("VNN_VPMINPRESSURE")))
            CType(item.FindControl("txtVp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("VNN_VPMAXPRESSURE")))
            CType(item.FindControl("txtVp"), HtmlInputText).Attributes.Add("data-unit", "mmhg")
            CType(item.FindControl("txtAP"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("VNN_ALKMINPHOS")))
            CType(item.FindControl("txtAP"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("VNN_ALKMAXPHOS")))
            CType(item.FindControl("txtAP"), HtmlInputText).Attributes.Add("data-unit", "mmhg")
            CType(item.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("PULSE_NORM_MIN")))
            CType(item.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("PULSE_NORM_MAX")))
            CType(item.FindControl("txtPulse"), HtmlInputText).Attributes.Add("data-unit", "/min")
            CType(item.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("SBP_NORM_MIN")))
            CType(item.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("SBP_NORM_MAX")))
            CType(item.FindControl("txtSbp"), HtmlInputText).Attributes.Add("data-unit", "mm Hg")
            CType(item.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-min", Val(_dt.Rows(0).Item("DBP_NORM_MIN")))
            CType(item.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-max", Val(_dt.Rows(0).Item("DBP_NORM_MAX")))
            CType(item.FindControl("txtDbp"), HtmlInputText).Attributes.Add("data-unit", "mm Hg")
            Return True
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Validates the entry inputs in order: the date must parse, at least one vital reading must be
    ''' present, and in new mode the date must not repeat an existing row. It then builds the DTO
    ''' and saves in the current mode. On success it clears the fields, shows a message, resets to
    ''' new mode and rebinds. Returns True only when the store call reports success.
    ''' </summary>
    Private Function SaveHDFlowShet() As Boolean
        Dim _hdFlowSheet As New HDFlowSheetDTO
        SaveHDFlowShet = False
        ' A locked visit is refused before any control is read, so even a forged postback changes
        ' nothing.
        If _visitLocked Then
            Return False
        End If
        Try
            Dim DateisOK As Boolean
            Dim Takedate As DateTime
            Dim item As Control = RepFlowSheet.Controls(0).Controls(0)
            Dim _dtProposedDate As DateTime
            Dim txtDate As HtmlInputText = item.FindControl("txtDate")
            ' The text must match the day-first 12-hour pattern "dd/MM/yyyy hh:mm tt". Anything
            ' else throws, and the catch shows the generic save-failure message.
            DateisOK = _genFun.ConvertToDate(txtDate.Value, Takedate, "dd/MM/yyyy hh:mm tt")
            If DateisOK = False Then
                Throw New Exception("Error in Date ")
            End If
            ' Only the seven vital fields count; an entry with only remarks, medication or UF rate
            ' is rejected.
            Dim noReading As Boolean = NoReadingEntered(CType(item.FindControl("txtSbp"), HtmlInputText).Value, CType(item.FindControl("txtDbp"), HtmlInputText).Value, CType(item.FindControl("txtPulse"), HtmlInputText).Value,
                       CType(item.FindControl("txtBF"), HtmlInputText).Value, CType(item.FindControl("txtVp"), HtmlInputText).Value, CType(item.FindControl("txtAP"), HtmlInputText).Value, CType(item.FindControl("txtTemp"), HtmlInputText).Value)

            If noReading = True Then
                _genFun.RunScript(Me, "ShowError('Warning','Must enter at least  one reading ');", False)
                ExecuetScripts()
                Return False
            End If

            ' Duplicate times are checked only for new entries, so an edited row may keep its own
            ' time. The check compares against each listed row's hidden date at minute precision.
            If hidMode.Value <> "E" Then
                For i As Integer = 0 To RepFlowSheet.Items.Count - 1
                    _genFun.ConvertToDate(CType(RepFlowSheet.Items(i).FindControl("hdndate"), HtmlInputHidden).Value, _dtProposedDate, "dd/MM/yyyy hh:mm tt")
                    If _dtProposedDate = Takedate Then
                        _genFun.RunScript(Me, "ShowError('Warning','Data already entered for selected date');", False)
                        ' Returning from inside the Try still runs the Finally, so scripts are
                        ' refreshed on this path too.
                        Return False
                    End If
                Next
            End If

            _hdFlowSheet.DvSlno = hidVisitSlno.Value.Trim()
            _hdFlowSheet.TakeTime = Takedate
            ' Val reads the leading number and turns a blank into 0, e.g. "120" gives 120 and ""
            ' gives 0. This is why EditFlowSheet shows stored zeros as blanks.
            _hdFlowSheet.SBP = Val(CType(item.FindControl("txtSbp"), HtmlInputText).Value)
            _hdFlowSheet.DBP = Val(CType(item.FindControl("txtDbp"), HtmlInputText).Value)
            _hdFlowSheet.Pulse = Val(CType(item.FindControl("txtPulse"), HtmlInputText).Value)
            _hdFlowSheet.BlodFlow = Val(CType(item.FindControl("txtBF"), HtmlInputText).Value)
            _hdFlowSheet.VP = Val(CType(item.FindControl("txtVp"), HtmlInputText).Value)
            _hdFlowSheet.AP = Val(CType(item.FindControl("txtAP"), HtmlInputText).Value)
            _hdFlowSheet.TmpDp = Val(CType(item.FindControl("txtTemp"), HtmlInputText).Value)
            _hdFlowSheet.Complication = CType(item.FindControl("txtComplication"), HtmlTextArea).Value.Trim()
            _hdFlowSheet.Medication = CType(item.FindControl("txtMedication"), HtmlTextArea).Value.Trim()
            _hdFlowSheet.MediRoute = CType(item.FindControl("txtOralIV"), HtmlTextArea).Value.Trim()
            _hdFlowSheet.FlowSlNo = hidSlno.Value
            _hdFlowSheet.Remarks = CType(item.FindControl("txtremarks"), HtmlTextArea).Value
            _hdFlowSheet.UFRate = Val(CType(item.FindControl("txtufrate"), HtmlInputText).Value)

            ' CType to Char takes the first character of the mode, "N" or "E".
            SaveHDFlowShet = _DialysisBLL.SaveHemoDialysisFlowSheet(_hdFlowSheet, CType(hidMode.Value, Char))
            If SaveHDFlowShet = True Then
                _genFun.RunScript(Me, "ClearFields();", False)
                If hidMode.Value = "N" Then
                    _genFun.RunScript(Me, "ShowSuccess();", False)
                Else
                    _genFun.RunScript(Me, "ShowError('Info','Data Updated Successfully ');", True)
                End If

                ' Mode returns to new only after a successful save. The rebind shows the stored
                ' row and reapplies the ranges on the recreated inputs.
                hidMode.Value = "N"
                FillRepeater(hidVisitSlno.Value.Trim())
            Else
                ' On failure the mode and the typed values stay, so the user can correct and
                ' resubmit.
                _genFun.RunScript(Me, "$('#RepFlowSheet_txtSbp').focus();", False)
                _genFun.RunScript(Me, "ShowError('Error','Failed To Save Flow Sheet Entry ');", False)
            End If
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed To Save Flow Sheet Entry ');", False)
            Return False
        Finally
            ' Runs on every exit path, including the validation returns above.
            ExecuetScripts()
        End Try
    End Function

    ''' <summary>
    ''' Loads one stored row into the entry inputs for editing. hidSlno is reset to 0 first, so a
    ''' missing row or an exception leaves no stale serial, and in those cases the mode falls back
    ''' to "N". Numeric zeros are shown as blanks, mirroring Val on save. Text fields are trimmed
    ''' and DBNull becomes an empty string.
    ''' </summary>
    Private Sub EditFlowSheet(ByVal Slno As Integer)
        Try
            Dim item As Control = RepFlowSheet.Controls(0).Controls(0)
            Dim RetData As New DataTable
            hidSlno.Value = 0
            RetData = _DialysisBLL.GetHemoDialysisFlowSheetSingleRow(Slno)
            If RetData.Rows.Count > 0 Then
                Dim TakeTime As DateTime = RetData.Rows(0)("TakeTime")
                ' Written with InvariantCulture in the same pattern the save path parses, so the
                ' value round-trips regardless of server culture.
                CType(item.FindControl("txtDate"), HtmlInputText).Value = TakeTime.ToString("dd/MM/yyyy hh:mm tt", System.Globalization.CultureInfo.InvariantCulture)
                CType(item.FindControl("txtSbp"), HtmlInputText).Value = IIf(RetData.Rows(0)("SBP") = 0, "", RetData.Rows(0)("SBP"))
                CType(item.FindControl("txtDbp"), HtmlInputText).Value = IIf(RetData.Rows(0)("DBP") = 0, "", RetData.Rows(0)("DBP"))
                CType(item.FindControl("txtPulse"), HtmlInputText).Value = IIf(RetData.Rows(0)("Pulse") = 0, "", RetData.Rows(0)("Pulse"))
                CType(item.FindControl("txtBF"), HtmlInputText).Value = IIf(RetData.Rows(0)("BlodFlow") = 0, "", RetData.Rows(0)("BlodFlow"))
                CType(item.FindControl("txtVp"), HtmlInputText).Value = IIf(RetData.Rows(0)("VP") = 0, "", RetData.Rows(0)("VP"))
                CType(item.FindControl("txtAP"), HtmlInputText).Value = IIf(RetData.Rows(0)("AP") = 0, "", RetData.Rows(0)("AP"))
                CType(item.FindControl("txtTemp"), HtmlInputText).Value = IIf(RetData.Rows(0)("TempDP") = 0, "", RetData.Rows(0)("TempDP"))
                CType(item.FindControl("txtComplication"), HtmlTextArea).Value = IIf(IsDBNull(RetData.Rows(0)("Complication")), "", RetData.Rows(0)("Complication").ToString().Trim())
                CType(item.FindControl("txtMedication"), HtmlTextArea).Value = IIf(IsDBNull(RetData.Rows(0)("Medication")), "", RetData.Rows(0)("Medication").ToString().Trim())
                CType(item.FindControl("txtOralIV"), HtmlTextArea).Value = IIf(IsDBNull(RetData.Rows(0)("Route")), "", RetData.Rows(0)("Route").ToString().Trim())
                CType(item.FindControl("txtremarks"), HtmlTextArea).Value = IIf(IsDBNull(RetData.Rows(0)("DSC_REMARKS")), "", RetData.Rows(0)("DSC_REMARKS").ToString().Trim())
                CType(item.FindControl("txtufrate"), HtmlInputText).Value = IIf(IsDBNull(RetData.Rows(0)("DSN_UFRATE")), "", RetData.Rows(0)("DSN_UFRATE"))
                ' Keeping the loaded serial here makes the next save in mode "E" target this row.
                hidSlno.Value = IIf(RetData.Rows(0)("SlNo") = 0, "", RetData.Rows(0)("SlNo"))
            Else
                hidMode.Value = "N"
            End If
        Catch ex As Exception
            hidMode.Value = "N"
            _genFun.AddToLogFile("Method : " + System.Reflection.MethodBase.GetCurrentMethod().Name + " , Exception: " + ex.Message + " Exception Path : " + HttpContext.Current.Request.RawUrl, ex, "", "")

        Finally
            ExecuetScripts()
        End Try

    End Sub

    ''' <summary>
    ''' True only when all seven raw strings are exactly empty. Values are not trimmed, so a field
    ''' holding spaces counts as entered.
    ''' </summary>
    Private Function NoReadingEntered(ByVal sbp As String, ByVal dbp As String, ByVal pulse As String, ByVal bloodFlow As String,
                                      ByVal vp As String, ByVal ap As String, ByVal temp As String) As Boolean
        If sbp = "" And dbp = "" And pulse = "" And bloodFlow = "" And vp = "" And ap = "" And temp = "" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Starting dialysis requires a plan for the visit; without one, only the info panel is shown.
    ''' A start time in the same day-first pattern and a chosen staff code are then required. On a
    ''' successful update, ExecuetScripts switches the page to the started layout.
    ''' </summary>
    Protected Sub BtnStartDialysis_ServerClick(sender As Object, e As EventArgs) Handles BtnStartDialysis.ServerClick
        'On Click of this button It is need to check whether Plan had entered or not if not entered then show an information Div
        If _visitLocked Then
            Exit Sub
        End If

        Dim _returnDT As New DataTable
        Dim _ActualDialysisStartTime As DateTime
        _returnDT = _DialysisBLL.GetDialysisPlan(hidVisitSlno.Value.Trim())
        If _returnDT.Rows.Count > 0 Then
            Dim DateisOK As Boolean = _genFun.ConvertToDate(txtDialStartTime.Value.Trim(), _ActualDialysisStartTime, "dd/MM/yyyy hh:mm tt")
            If DateisOK = False Then
                _genFun.RunScript(Me, "ShowError('Error','Error in dialysis start date');", False)
                Exit Sub
            End If

            'txtdialStart hidden field to get initial s names
            If hiddialStart.Value = "" Then
                _genFun.RunScript(Me, "ShowError('Error','Please Select The User');", False)
                txtdialStart.Focus()
                Exit Sub
            End If

            Dim _HDvisitNo As String = hidVisitSlno.Value.Trim()
            Dim _startstaffCode As String = hiddialStart.Value.Trim()
            Dim _retVal As Boolean
            _retVal = _DialysisBLL.UpdateDialStartTime(_HDvisitNo, _ActualDialysisStartTime, _startstaffCode)
            If _retVal = True Then
                ExecuetScripts()
            End If
        Else
            ' The script is registered with the trailing flag set to True, unlike the error
            ' messages above, which pass False.
            _genFun.RunScript(Me, "$('#infodiv').show();", True)
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the started or not-started state from the stored start time. A blank start time
    ''' leaves the start controls visible and the flow sheet hidden. Otherwise it looks up the
    ''' starting staff name, hides the start controls, shows the flow sheet and re-runs the client
    ''' helpers. It is called after every load, save, edit and start, so the layout always follows
    ''' the stored state.
    ''' </summary>
    Private Sub ExecuetScripts()
        ' Clears any inline display style so the labels render whenever the server fills them.
        lblstTime.Style.Remove("display")
        lblstby.Style.Remove("display")
        lblstTime.InnerText = _DialysisBLL.getDialStartTime(hidVisitSlno.Value.Trim()).Rows(0).Item("StartTime").ToString()
        Dim dtData As DataTable = _DialysisBLL.GetDialysisStaff("", "")
        If lblstTime.InnerText.Trim.Length > 0 Then
            Dim _startStaffCode As String = ""
            Dim _startstaffName As String = ""
            _startStaffCode = _DialysisBLL.getDialStartTime(hidVisitSlno.Value.Trim()).Rows(0).Item("DVC_STARTSTAFFCODE").ToString()
            If Not IsNothing(_startStaffCode) AndAlso _startStaffCode.Trim.Length > 0 AndAlso Not IsNothing(dtData) Then
                ' Single quotes are doubled for the DataTable filter syntax, so a code such as
                ' AB'C becomes the literal 'AB''C'. With no matching staff row the name stays
                ' blank.
                Dim foundRows As DataRow() = dtData.Select("[ST_CODE]='" + _startStaffCode.Replace("'", "''") + "'")
                If Not IsNothing(foundRows) AndAlso foundRows.Count > 0 Then
                    _startstaffName = foundRows(0)("STC_DESC").ToString()
                End If
            End If
            lblstby.InnerText = _startstaffName
            ' Hidden on the server as well as by the scripts below, so the staff picker stays
            ' hidden even before script runs.
            txtdialStart.Style.Add("display", "none")
            _genFun.RunScript(Me, "$('#DivFlowSheeet').show();", True)
            _genFun.RunScript(Me, "datepickerSet();", True)
            _genFun.RunScript(Me, " RecalFunctions();", True)
            _genFun.RunScript(Me, "$('#BtnStartDialysis').hide();", True)
            _genFun.RunScript(Me, "$('#txtDialStartTime').hide();", True)
            _genFun.RunScript(Me, "$('#lblDialStartTime').show();", True)
        End If
    End Sub


End Class
