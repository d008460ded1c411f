Imports Cylaza.Sysatro.CAS.Core
Imports Cylaza.Sysatro.CAS.Domain

Public Class DataLayerTests
    Private ReadOnly _db As New TestDatabase
    Private ReadOnly _bll As New DialysisBLL

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this seed runs before every test: visits 1 and
    ''' 2 with statuses O and C, and two staff.
    ''' </summary>
    Public Sub New()
        _db.Run("INSERT INTO DIALYSIS_VISIT (DVN_SLNO, PT_NO, DVC_STATUS) VALUES (1, 'P1', 'O'), (2, 'P2', 'C');
                 INSERT INTO DIALYSIS_STAFF VALUES ('S1', 'Anna Mathew'), ('S2', 'Ravi Kumar');")
    End Sub

    <Fact>
    Public Sub AddsReadingsAndListsThemInTimeOrderWithTextAsTyped()
        ' The apostrophes must come back unchanged, which holds because the BLL sends the texts as
        ' parameters.
        Assert.True(_bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.DvSlno = "1", .TakeTime = #12/16/2026 11:00:00 AM#, .SBP = 120, .Complication = "patient's", .Medication = "O'Neil's mix", .MediRoute = "i'v"}, "N"c))
        ' This reading is saved after the 11:00 one but is earlier in the day, so the list must
        ' order by time rather than by insertion.
        Assert.True(_bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.DvSlno = "1", .TakeTime = #12/16/2026 9:30:00 AM#, .Pulse = 80}, "N"c))
        ' A reading of visit 2, which must not appear in visit 1's list of two.
        Assert.True(_bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.DvSlno = "2", .TakeTime = #12/16/2026 8:00:00 AM#, .Pulse = 70}, "N"c))
        Dim rows As DataTable = _bll.GetHemoDialysisFlowSheetDT("1")
        Assert.Equal(2, rows.Rows.Count)
        Assert.Equal(#12/16/2026 9:30:00 AM#, CDate(rows.Rows(0)("TakeTime")))
        ' Rows(1) is the 11:00 reading, and the route comes back under the alias Route.
        Assert.Equal({"patient's", "O'Neil's mix", "i'v"}, {rows.Rows(1)("Complication"), rows.Rows(1)("Medication"), rows.Rows(1)("Route")})
    End Sub

    <Fact>
    Public Sub UpdatesTheReadingItIsGivenAndReadsItBackAlone()
        _bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.DvSlno = "1", .TakeTime = #12/16/2026 9:30:00 AM#, .Pulse = 80}, "N"c)
        _bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.DvSlno = "1", .TakeTime = #12/16/2026 10:30:00 AM#, .Pulse = 82}, "N"c)
        ' Rows(1) is the 10:30 reading; its database-assigned serial is what gets edited.
        Dim slNo As Long = _bll.GetHemoDialysisFlowSheetDT("1").Rows(1)("SlNo")
        Assert.True(_bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.FlowSlNo = slNo, .DvSlno = "1", .TakeTime = #12/16/2026 10:45:00 AM#, .Pulse = 90, .Remarks = "settled"}, "E"c))
        ' The count is still two, because mode E must not add a row.
        Assert.Equal(2, _bll.GetHemoDialysisFlowSheetDT("1").Rows.Count)
        Dim row As DataRow = _bll.GetHemoDialysisFlowSheetSingleRow(slNo).Rows(0)
        ' Pulse comes back as a Double, hence 90.0, and the remarks are read under their column
        ' name DSC_REMARKS.
        Assert.Equal({90.0, #12/16/2026 10:45:00 AM#, "settled"}, {row("Pulse"), row("TakeTime"), row("DSC_REMARKS")})
        Assert.Equal(80.0, _bll.GetHemoDialysisFlowSheetDT("1").Rows(0)("Pulse"))
        ' No reading has serial 99, so nothing is updated and the save reports False.
        Assert.False(_bll.SaveHemoDialysisFlowSheet(New HDFlowSheetDTO With {.FlowSlNo = 99, .DvSlno = "1", .TakeTime = #12/16/2026 10:45:00 AM#}, "E"c))
    End Sub

    <Fact>
    Public Sub StartTimeIsEmptyUntilDialysisStartsThenShownWithTheStaffCode()
        ' Visit 1 is seeded without a start time.
        Assert.Equal("", _bll.getDialStartTime("1").Rows(0)("StartTime"))
        Assert.True(_bll.UpdateDialStartTime("1", #12/16/2026 2:05:00 PM#, "S2"))
        Dim row As DataRow = _bll.getDialStartTime("1").Rows(0)
        ' 2:05 PM is written as 02:05 PM in the 12-hour form.
        Assert.Equal({"16/12/2026 02:05 PM", "S2"}, {row("StartTime"), row("DVC_STARTSTAFFCODE")})
        ' Starting visit 1 leaves visit 2 untouched.
        Assert.Equal("", _bll.getDialStartTime("2").Rows(0)("StartTime"))
    End Sub

    <Fact>
    Public Sub FindsPlansVisitsAndStaffByWhatIsGiven()
        _db.Run("INSERT INTO DIALYSIS_PLAN (DVN_SLNO) VALUES (1);")
        Assert.Equal(1, _bll.GetDialysisPlan("1").Rows.Count)
        Assert.Equal(0, _bll.GetDialysisPlan("2").Rows.Count)
        Assert.Equal("C", _bll.GetDialysisVisits("2", "").Rows(0)("Dvc_Status"))
        Assert.Equal(2, _bll.GetDialysisStaff("", "").Rows.Count)
        ' The lower-case text finds Ravi Kumar, so the database's LIKE ignores case here.
        Assert.Equal("S2", _bll.GetDialysisStaff("", "kum").Rows(0)("ST_CODE"))
        Assert.Equal("Anna Mathew", _bll.GetDialysisStaff("S1", "").Rows(0)("STC_DESC"))
    End Sub

    <Fact>
    Public Sub ReadsAUsersRightsInTheModuleAndTheHospitalSettings()
        ' U1 holds the right in module DL. U2 holds it only in module OP and has another item in
        ' DL.
        _db.Run("INSERT INTO USER_MENU_RIGHTS VALUES ('H1', 'U1', 'DL', 'S', 'ALLOW_DIALYSIS_ENTRY_EDIT'), ('H1', 'U2', 'DL', 'S', 'OTHER'), ('H1', 'U2', 'OP', 'S', 'ALLOW_DIALYSIS_ENTRY_EDIT');
                 INSERT INTO HOSPITAL_SETTINGS VALUES ('F');")
        Dim menu As New MenuBLL
        Assert.Equal("ALLOW_DIALYSIS_ENTRY_EDIT", menu.GetUserMenuData("H1", "U1", "Nurse", "DL", "S", "").Rows(0)("CMENU_UNIQUEID"))
        ' Of U2's rows, only the DL one passes the module filter.
        Assert.Equal(1, menu.GetUserMenuData("H1", "U2", "Doctor", "DL", "S", "").Rows.Count)
        Assert.Equal("F", New SettingsBLL().GetHospitalSettings().DefaultUnitOfTemp)
    End Sub
End Class

Public Class GenFunctionTests
    <Fact>
    Public Sub ConvertsOnlyTextInTheExactForm()
        Dim result As DateTime
        Assert.True(New GenFunction().ConvertToDate("16/12/2026 02:05 PM", result, "dd/MM/yyyy hh:mm tt"))
        Assert.Equal(#12/16/2026 2:05:00 PM#, result)
        ' Text in another layout is rejected rather than parsed loosely.
        Assert.False(New GenFunction().ConvertToDate("2026-12-16 14:05", result, "dd/MM/yyyy hh:mm tt"))
    End Sub
End Class
