Imports Cylaza.Sysatro.CAS.SqlDataLayer

Namespace Cylaza.Sysatro.CAS.Core

    Public Class HospitalBLL

        ''' <summary>
        ''' Every hospital's code and name, unfiltered and in no set order, from a query without
        ''' parameters.
        ''' </summary>
        Public Function RetrieveAsDt() As DataTable
            Return New ClassDbFunctions().GetDataTable("SELECT MHC_CODE, MHC_DESC FROM HOSPITAL")
        End Function

    End Class

End Namespace
