Namespace Cylaza.Mediware.CAS.Domain

    Public Class EClaimBLL

        ' One e-claim setting (column paramvalue); its name is matched without regard to case.
        Public Function GetParmval(ByVal name As String) As DataTable
            Return Db.Query("SELECT paramvalue FROM eclaim_settings WHERE upper(paramid) = upper(@p0)", name)
        End Function

        ' "Y" when this installation serves several hospitals, else "N".
        Public Function GetMultihosp() As String
            Return Db.Scalar("SELECT CASE WHEN COUNT(*) > 1 THEN 'Y' ELSE 'N' END FROM hospital")
        End Function

    End Class

End Namespace
