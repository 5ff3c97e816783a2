Namespace Cylaza.Sysatro.CAS.Domain

    ''' <summary>
    ''' GetHospitalSettings leaves these defaults when HOSPITALSETTINGS is empty.
    ''' </summary>
    Public Class HospitalSettingsDto
        Public Property EnablePACSButton As Boolean
        Public Property PatNoValueinPACS As Boolean
        Public Property PacsLink As String = ""
        ''' <summary>
        ''' Used instead of PacsLink when web.config's PublicNetwork is Y, as
        ''' PublicNetworkTakesThePublicLink checks.
        ''' </summary>
        Public Property PacsLinkPublic As String = ""
        Public Property PacsLinkFormat As String = ""
        Public Property PacsUserName As String = ""
        Public Property PacsPassword As String = ""
    End Class

End Namespace
