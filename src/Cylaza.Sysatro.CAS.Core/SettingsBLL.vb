Imports Cylaza.Sysatro.CAS.Domain
Imports Cylaza.Sysatro.CAS.SqlDataLayer

Namespace Cylaza.Sysatro.CAS.Core

    Public Class SettingsBLL
        ''' <summary>
        ''' One ClassDbFunctions serves every call, but each GetDataTable call opens and closes its
        ''' own connection, so no connection state carries between calls.
        ''' </summary>
        Private objDb As ClassDbFunctions = New ClassDbFunctions()

        ' A doctor without settings gets the defaults of DoctorSettingsDto.
        Public Function GetDoctorSettings(ByVal doCode As String) As DoctorSettingsDto
            ' The DTO starts at its declared defaults, False and empty strings, so a doctor
            ' without a row gets exactly those back.
            Dim objDto As DoctorSettingsDto = New DoctorSettingsDto()
            ' Columns are read by name, so their order in DOCTORSETTINGS does not matter here;
            ' only the first row of the doctor counts.
            Dim dt As DataTable = objDb.GetDataTable("SELECT * FROM DOCTORSETTINGS WHERE DO_CODE = @DoCode", "@DoCode", doCode)
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' Only the exact text Y turns selection on; N, an empty string or NULL all give
                ' False.
                objDto.EnableTextSelection = (dr("EnableTextSelection") & "" = "Y")
                ' Appending "" turns a DBNull column into an empty string, so a row inserted with
                ' only some columns, as HiddenVisitShowsToItsOwnDoctorOrWhereUnhidden does, leaves
                ' the rest as "".
                objDto.HideLabresultsInSummary = dr("HideLabresultsInSummary") & ""
                objDto.DefaultHistoryDisplay = dr("DefaultHistoryDisplay") & ""
                objDto.HistoryAllDepartment = dr("HistoryAllDepartment") & ""
                objDto.ShowSummaryinTS = dr("ShowSummaryinTS") & ""
                objDto.ShowHistoryinTS = dr("ShowHistoryinTS") & ""
                objDto.ShowIpNotesinTS = dr("ShowIpNotesinTS") & ""
                objDto.ShowDischargeSummaryinTS = dr("ShowDischargeSummaryinTS") & ""
                objDto.UnhideVisitAndPres = dr("UnhideVisitAndPres") & ""
                objDto.DefaultDocLabel = dr("DefaultDocLabel") & ""
            End If
            Return objDto
        End Function

        ''' <summary>
        ''' Hospital-wide PACS settings; with no HOSPITALSETTINGS row every flag is False and every
        ''' string empty.
        ''' </summary>
        Public Function GetHospitalSettings() As HospitalSettingsDto
            Dim objDto As HospitalSettingsDto = New HospitalSettingsDto()
            ' LIMIT 1 without ORDER BY takes whichever row the database returns first, so the
            ' table is expected to hold one row.
            Dim dt As DataTable = objDb.GetDataTable("SELECT * FROM HOSPITALSETTINGS LIMIT 1")
            If dt.Rows.Count > 0 Then
                Dim dr As DataRow = dt.Rows(0)
                ' Both flags are True only for the exact text Y, as in GetDoctorSettings.
                objDto.EnablePACSButton = (dr("EnablePACSButton") & "" = "Y")
                objDto.PatNoValueinPACS = (dr("PatNoValueinPACS") & "" = "Y")
                objDto.PacsLink = dr("PacsLink") & ""
                objDto.PacsLinkPublic = dr("PacsLinkPublic") & ""
                objDto.PacsLinkFormat = dr("PacsLinkFormat") & ""
                objDto.PacsUserName = dr("PacsUserName") & ""
                objDto.PacsPassword = dr("PacsPassword") & ""
            End If
            Return objDto
        End Function

        ' The OP patient-number parameters: OPC_CHAR (Y where numbers carry a letter prefix), OPC_PATNOGENMODE and OPC_FIRST (the prefix).
        Public Function GetParamDetailsForPACS() As DataTable
            ' May return no rows; PacsTests leaves OPPARAM empty when strChar is Nothing and then
            ' expects the patient number unchanged.
            Return objDb.GetDataTable("SELECT OPC_CHAR, OPC_PATNOGENMODE, OPC_FIRST FROM OPPARAM")
        End Function

    End Class

End Namespace
