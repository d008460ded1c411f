Namespace Cylaza.Sysatro.CAS.Core
    ''' <summary>One reading of the hemodialysis flow sheet.</summary>
    Public Class HDFlowSheetDTO
        ''' <summary>
        ''' Names the row that an update in mode E rewrites; an insert leaves it out and the
        ''' database assigns the serial.
        ''' </summary>
        Public Property FlowSlNo As Long
        Public Property DvSlno As String
        Public Property TakeTime As DateTime
        Public Property SBP As Double
        Public Property DBP As Double
        Public Property Pulse As Double
        Public Property BlodFlow As Double
        Public Property VP As Double
        Public Property AP As Double
        Public Property TmpDp As Double
        Public Property Complication As String
        Public Property Medication As String
        Public Property MediRoute As String
        Public Property Remarks As String
        Public Property UFRate As Double
    End Class

    ''' <summary>
    ''' SettingsBLL fills this from the first HOSPITAL_SETTINGS row, with DefaultUnitOfTemp holding
    ''' that column as text.
    ''' </summary>
    Public Class HospitalSettingsDto
        Public Property DefaultUnitOfTemp As String
    End Class
End Namespace
