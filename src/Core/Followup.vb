Namespace Cylaza.Mediware.CAS.Core

    ' One follow-up visit of a course.
    Public Class Followup
        Public Property SPD_FOLLOWUPDATE As Date
        Public Property SPC_REMARKS As String
        Public Property SPC_INVESTIGATIONS As String
        Public Property SPN_ORDER As Integer
    End Class

End Namespace
