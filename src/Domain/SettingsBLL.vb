Namespace Cylaza.Mediware.CAS.Domain

    Public Class SettingsBLL

        ' The e-claim settings, a row each: PARAMID, PARAMVALUE.
        Public Function GetEClaimSettings() As DataTable
            Return Db.Query("SELECT paramid AS ""PARAMID"", paramvalue AS ""PARAMVALUE"" FROM eclaim_settings ORDER BY paramid")
        End Function

    End Class

End Namespace
