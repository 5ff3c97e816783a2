Namespace Cylaza.Sysatro.CAS.Core

    Public Class AppSettings

        ' web.config's PublicNetwork is Y where the site is used from the public network.
        Public Function IsPublicNetwork() As Boolean
            Return ConfigurationManager.AppSettings("PublicNetwork") = "Y"
        End Function

    End Class

End Namespace
