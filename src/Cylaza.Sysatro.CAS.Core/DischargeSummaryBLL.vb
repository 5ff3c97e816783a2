Imports Cylaza.Sysatro.CAS.SqlDataLayer

Namespace Cylaza.Sysatro.CAS.Core

    Public Class DischargeSummaryBLL

        ''' <summary>
        ''' Returns every discharge summary row of the patient, newest DS_DATE first, whichever
        ''' doctor wrote it; DischargeSummariesAreCounted expects 2 for P1, whose rows come from D1
        ''' and D2.
        ''' </summary>
        Public Function GetPreviousDischarges(ByVal ptNo As String, ByVal doCode As String) As DataTable
            Return New ClassDbFunctions().GetDataTable("SELECT * FROM DISCHARGESUMMARY WHERE DS_PTNO = @PtNo ORDER BY DS_DATE DESC", "@PtNo", ptNo)
        End Function

    End Class

End Namespace
