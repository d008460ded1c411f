Imports System.Globalization
Imports Cylaza.Sysatro.CAS.Core

Namespace Cylaza.Sysatro.CAS.Domain
    ''' <summary>The dialysis visits, plans, staff, normal ranges and flow sheet readings.</summary>
    Public Class DialysisBLL

        ''' <summary>
        ''' Both flow sheet reads share this. Callers read the aliases SlNo, TempDP and Route, while
        ''' the UF rate and the remarks keep their column names. The trailing space lets a WHERE
        ''' clause follow directly.
        ''' </summary>
        Private Const FlowSheetColumns As String = "SELECT SLNO AS SlNo, TAKETIME AS TakeTime, SBP, DBP, PULSE AS Pulse, BLODFLOW AS BlodFlow, VP, AP, " &
            "TEMPDP AS TempDP, COMPLICATION AS Complication, MEDICATION AS Medication, ROUTE AS Route, DSN_UFRATE, DSC_REMARKS FROM HD_FLOWSHEET "

        ''' <summary>The visit (all visits where visitNo is empty), of the patient where ptNo is given.</summary>
        Public Function GetDialysisVisits(ByVal visitNo As String, ByVal ptNo As String) As DataTable
            ' An empty string switches a filter off through the @p = '' test. Nothing is
            ' different: it is sent as DBNull, neither comparison is then true, and no visit
            ' matches, so callers pass empty strings.
            Return GetTable("SELECT DVN_SLNO, PT_NO, DVC_STATUS AS Dvc_Status FROM DIALYSIS_VISIT WHERE (@p0 = '' OR DVN_SLNO = @p0) AND (@p1 = '' OR PT_NO = @p1)", visitNo, ptNo)
        End Function

        ''' <summary>The visit's readings in time order.</summary>
        Public Function GetHemoDialysisFlowSheetDT(ByVal visitNo As String) As DataTable
            ' SLNO puts readings taken at the same time in serial order.
            Return GetTable(FlowSheetColumns & "WHERE DVN_SLNO = @p0 ORDER BY TAKETIME, SLNO", visitNo)
        End Function

        Public Function GetHemoDialysisFlowSheetSingleRow(ByVal slNo As Integer) As DataTable
            Return GetTable(FlowSheetColumns & "WHERE SLNO = @p0", slNo)
        End Function

        Public Function GetVitalsRange() As DataTable
            Return GetTable("SELECT * FROM VITALS_RANGE")
        End Function

        ''' <summary>Mode N adds a reading, E updates the reading FlowSlNo; True when saved.</summary>
        Public Function SaveHemoDialysisFlowSheet(ByVal dto As HDFlowSheetDTO, ByVal mode As Char) As Boolean
            ' Each position is the @p number in both statements; for example, UFRate is @p12 for
            ' DSN_UFRATE and Remarks is @p13 for DSC_REMARKS. A new field therefore needs the same
            ' slot in both SQL texts, and FlowSlNo, @p14, serves only the update's WHERE.
            Dim values As Object() = {dto.DvSlno, dto.TakeTime, dto.SBP, dto.DBP, dto.Pulse, dto.BlodFlow, dto.VP, dto.AP, dto.TmpDp,
                dto.Complication, dto.Medication, dto.MediRoute, dto.UFRate, dto.Remarks, dto.FlowSlNo}
            If mode = "E"c Then
                ' Returns False when no row has SLNO = FlowSlNo, because nothing is updated.
                Return Execute("UPDATE HD_FLOWSHEET SET DVN_SLNO = @p0, TAKETIME = @p1, SBP = @p2, DBP = @p3, PULSE = @p4, BLODFLOW = @p5, VP = @p6, AP = @p7, " &
                    "TEMPDP = @p8, COMPLICATION = @p9, MEDICATION = @p10, ROUTE = @p11, DSN_UFRATE = @p12, DSC_REMARKS = @p13 WHERE SLNO = @p14", values) > 0
            End If
            ' Every mode other than E inserts; SLNO is left out, so the database assigns the
            ' serial.
            Return Execute("INSERT INTO HD_FLOWSHEET (DVN_SLNO, TAKETIME, SBP, DBP, PULSE, BLODFLOW, VP, AP, TEMPDP, COMPLICATION, MEDICATION, ROUTE, DSN_UFRATE, DSC_REMARKS) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13)", values) > 0
        End Function

        ''' <summary>A row where the visit has a dialysis plan.</summary>
        Public Function GetDialysisPlan(ByVal visitNo As String) As DataTable
            Return GetTable("SELECT DPN_SLNO, DVN_SLNO FROM DIALYSIS_PLAN WHERE DVN_SLNO = @p0", visitNo)
        End Function

        Public Function UpdateDialStartTime(ByVal visitNo As String, ByVal startTime As DateTime, ByVal staffCode As String) As Boolean
            ' Returns True only when that visit exists; a start time and staff code already set
            ' are overwritten.
            Return Execute("UPDATE DIALYSIS_VISIT SET DVD_STARTTIME = @p1, DVC_STARTSTAFFCODE = @p2 WHERE DVN_SLNO = @p0", visitNo, startTime, staffCode) > 0
        End Function

        ''' <summary>The visit's StartTime (empty until dialysis started) and DVC_STARTSTAFFCODE.</summary>
        Public Function getDialStartTime(ByVal visitNo As String) As DataTable
            ' The empty StartTime column gives each row a text field to fill, and visits not yet
            ' started keep ''. Example: 2:05 PM on 16 Dec 2026 becomes 16/12/2026 02:05 PM. The
            ' invariant culture keeps the AM/PM marker independent of the server's culture.
            Dim table As DataTable = GetTable("SELECT DVD_STARTTIME, DVC_STARTSTAFFCODE, '' AS StartTime FROM DIALYSIS_VISIT WHERE DVN_SLNO = @p0", visitNo)
            For Each row As DataRow In table.Rows
                If Not IsDBNull(row("DVD_STARTTIME")) Then
                    row("StartTime") = CDate(row("DVD_STARTTIME")).ToString("dd/MM/yyyy hh:mm tt", CultureInfo.InvariantCulture)
                End If
            Next
            Return table
        End Function

        ''' <summary>The dialysis staff with that code and a name holding that text; empty arguments mean all.</summary>
        Public Function GetDialysisStaff(ByVal staffCode As String, ByVal staffName As String) As DataTable
            ' Empty strings switch the filters off; the name matches as a substring anywhere in
            ' STC_DESC.
            Return GetTable("SELECT ST_CODE, STC_DESC FROM DIALYSIS_STAFF WHERE (@p0 = '' OR ST_CODE = @p0) AND (@p1 = '' OR STC_DESC LIKE '%' || @p1 || '%') ORDER BY STC_DESC", staffCode, staffName)
        End Function
    End Class
End Namespace
