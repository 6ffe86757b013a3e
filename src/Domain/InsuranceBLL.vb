Namespace Cylaza.Mediware.CAS.Domain

    Public Class HospitalSettings
        Public Property HospitalDecimal As Integer
    End Class

    Public Class InsuranceBLL

        ' The settings of the signed-in user's hospital.
        Public Function GetHospitalSettings() As HospitalSettings
            Dim table As DataTable = Db.Query("SELECT hoc_decimal" & Db.HospitalRow,
                                              (New EClaimBLL).GetMultihosp(), Trim(HttpContext.Current.Session("HoCode")))
            Return New HospitalSettings With {.HospitalDecimal = table.Rows(0)("hoc_decimal")}
        End Function

        ' The TPAs (type "TPA") or insurance companies (type "INSURANCE") whose name holds term: code, name.
        Public Function GetPayers(ByVal type As String, ByVal term As String) As DataTable
            Return Db.Query("SELECT tpa_code AS code, tpa_name AS name FROM tpa WHERE @p0 = 'TPA' AND tpa_name ILIKE '%' || @p1 || '%' " &
                            "UNION ALL SELECT ins_code, ins_name FROM insurance WHERE @p0 = 'INSURANCE' AND ins_name ILIKE '%' || @p1 || '%' ORDER BY 2", type, term)
        End Function

    End Class

End Namespace
