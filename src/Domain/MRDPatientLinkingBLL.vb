Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads patient master data from mrd_patient through the shared GetTable helper.
    ''' </summary>
    Public Class MRDPatientLinkingBLL

        ' The patient's name, age, gender, address and mobile; no row for an unknown number.
        Public Function GetPatientDetails(ByVal strPatientNo As String) As DataTable
            ' PostgreSQL age() splits the time since birth into years, months and days. Someone
            ' born exactly 45 years ago today gets age "45 Y", YearAge 45, MonthAge 0 and DayAge
            ' 0. The number must match exactly, case and spaces included.
            Return GetTable("SELECT ptc_ptname, sac_alias, ptc_gender AS ""Gender"", " &
                            "date_part('year', age(ptd_dob))::int || ' Y' AS age, " &
                            "date_part('day', age(ptd_dob))::int AS ""DayAge"", " &
                            "date_part('month', age(ptd_dob))::int AS ""MonthAge"", " &
                            "date_part('year', age(ptd_dob))::int AS ""YearAge"", " &
                            "ptc_loadd1, ptc_loadd2, ptc_loadd3, ptc_loadd4, ptc_mobile " &
                            "FROM mrd_patient WHERE ptc_ptno = @p0", strPatientNo)
        End Function

    End Class

End Namespace
