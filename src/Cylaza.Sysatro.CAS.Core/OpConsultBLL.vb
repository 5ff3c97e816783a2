Imports Cylaza.Sysatro.CAS.SqlDataLayer

Namespace Cylaza.Sysatro.CAS.Core

    Public Class OpConsultBLL
        Private objDb As ClassDbFunctions = New ClassDbFunctions()

        ' The patient's visits, newest first; opnKey 0 gives every visit. A hidden visit is shown to its own doctor,
        ' or to every doctor where appliedTo (the viewer's UnhideVisitAndPres setting) is Y.
        Public Function GetOpVisits(ByVal ptNo As String, ByVal doCode As String, ByVal opnKey As Long, ByVal appliedTo As String) As DataTable
            Return objDb.GetDataTable("SELECT V.OPN_VISITDATE AS VISITDATE, D.DO_SALUTATION AS SalutAlieas, D.DO_NAME AS DOCTOR, D.DO_SPECIALITY AS Speciality," &
                " H.MHC_DESC, V.OPN_KEY, V.OPN_VISITSLNO AS VisitSlNo, V.OPN_DOCODE AS DoCode, V.OPN_MHCODE AS opc_mhcode" &
                " FROM OPVISIT V INNER JOIN DOCTOR D ON D.DO_CODE = V.OPN_DOCODE LEFT JOIN HOSPITAL H ON H.MHC_CODE = V.OPN_MHCODE" &
                " WHERE V.OPN_PTNO = @PtNo AND (@OpnKey = 0 OR V.OPN_KEY = @OpnKey)" &
                " AND (V.OPN_HIDE <> 'Y' OR V.OPN_DOCODE = @DoCode OR @AppliedTo = 'Y')" &
                " ORDER BY V.OPN_VISITDATE DESC, V.OPN_KEY DESC",
                "@PtNo", ptNo, "@OpnKey", opnKey, "@DoCode", doCode, "@AppliedTo", appliedTo)
        End Function

        Public Function CheckDoctorHideDataconfidential(ByVal doCode As String) As DataTable
            Return objDb.GetDataTable("SELECT DO_CODE FROM DOCTOR WHERE DO_CODE = @DoCode AND DO_HIDEDATACONF = 'Y'", "@DoCode", doCode)
        End Function

    End Class

End Namespace
