Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' GetDoctorSettings fills each string with the raw column text, unparsed; the defaults stand
    ''' for a doctor who has no settings row.
    ''' </summary>
    Public Class DoctorSettingsDto
        Public Property EnableTextSelection As Boolean
        Public Property HideLabresultsInSummary As String = ""
        Public Property DefaultHistoryDisplay As String = ""
        Public Property HistoryAllDepartment As String = ""
        Public Property ShowSummaryinTS As String = ""
        Public Property ShowHistoryinTS As String = ""
        Public Property ShowIpNotesinTS As String = ""
        Public Property ShowDischargeSummaryinTS As String = ""
        ''' <summary>
        ''' Y lets the viewer see other doctors' hidden visits; VisitTests shows D3 with Y seeing
        ''' D2's hidden visit.
        ''' </summary>
        Public Property UnhideVisitAndPres As String = ""
        Public Property DefaultDocLabel As String = ""
    End Class

End Namespace
