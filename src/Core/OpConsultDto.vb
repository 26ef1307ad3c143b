Namespace Cylaza.Mediware.CAS.Core

    ' The out-patient visit that a course was saved from.
    Public Class OpConsultDto
        Public Property PatientNo As String
        Public Property DoctorCode As String
        Public Property VisitSlNo As String
        Public Property VisitDate As Date
    End Class

End Namespace
