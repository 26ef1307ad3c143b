Namespace Cylaza.Mediware.CAS.Domain

    Public Class PatientBLL

        ' The patient number as stored (trimmed, upper case) when that patient exists, else "".
        Public Function PatientNumberConvert(ByVal strPatientNo As String) As String
            Dim strPtNo As String = Trim(strPatientNo).ToUpper()
            If strPtNo = "" Then Return ""
            Dim dt As DataTable = GetTable("SELECT ptc_ptno FROM mrd_patient WHERE ptc_ptno = @p0", strPtNo)
            Return IIf(dt.Rows.Count > 0, strPtNo, "")
        End Function

    End Class

End Namespace
