Namespace Cylaza.Mediware.CAS.Core

    ' One sclerotherapy course of a patient, as the page saves it.
    Public Class ScleroPatientDTO
        Public Property PT_NO As String
        Public Property SPN_COURSENO As Integer
        ''' <summary>
        ''' When true, SaveData ignores the incoming SPN_COURSENO, replaces it with the patient's
        ''' highest stored course number plus one and inserts a row. When false, it updates the row
        ''' matching PT_NO and SPN_COURSENO.
        ''' </summary>
        Public Property NEWCOURSE As Boolean
        Public Property VSC_SLNO As String
        Public Property IP_NO As String
        Public Property DO_CODE As String
        Public Property SPN_WEIGHT As Decimal
        Public Property SPN_HEIGHT As Decimal
        Public Property SPN_BMI As Decimal
        Public Property SPC_OCCUP As String
        ''' <summary>
        ''' An unset Date stays at Date.MinValue. DataAccess stores it as NULL, and it stores an
        ''' empty string as NULL too, so blank fields of this object never reach the table as "" or
        ''' year 1.
        ''' </summary>
        Public Property SPD_DOA As Date
        Public Property SPD_DOD As Date
        Public Property SPD_OPDATE As Date
        Public Property SPC_HISTORY As String
        Public Property SPC_LFTPRESCOMPLNT As String
        Public Property SPC_RGTPRESCOMPLNT As String
        ''' <summary>
        ''' Stored as the text "Y" or "N" rather than a boolean column.
        ''' </summary>
        Public Property SPC_ISGENBAKGROUND As Boolean
        Public Property SPC_GENTICBKGROUND As String
        Public Property SPC_LTCEAP As String
        Public Property SPC_RTCEAP As String
        Public Property SPC_BP As String
        Public Property SPC_BLOOD As String
        Public Property SPC_LFTCOLORDOPPLER As String
        Public Property SPC_RGTCOLORDOPPLER As String
        Public Property SPC_ECG As String
        Public Property SPD_THERAPYDATE As Date
        Public Property SPC_THERAPYON As String
        Public Property SPD_LFTPROCDDATE As Date
        Public Property SPC_LFTPROCDNO As String
        Public Property SPD_RGTPROCDDATE As Date
        Public Property SPC_RGTPROCDNO As String
        Public Property SPC_PROCDOFFERTO As String
        Public Property SPC_REMARKS As String
        Public Property SPC_DRUGUSED As String
        Public Property SPC_SKINTEST As String
        Public Property SPC_FONDOPARINEX As String
        Public Property SPC_ADVERSREACTNS As String
        Public Property SPC_CONSULTATIONS As String
        Public Property SPC_NOTES As String
        Public Property SPC_PREVSURGERY As String
        Public Property SPC_REFERRDFROM As String
        Public Property SPC_SAMPLERGCB As String
        Public Property SPD_CLASSATTENDED As Date
        ''' <summary>
        ''' Each save deletes every stored follow-up of the course and inserts this list in its
        ''' place, so an empty list removes them all. Each item's SPN_ORDER is stored as given, and
        ''' LoadFollowupdata sorts by it.
        ''' </summary>
        Public Property lstFollowUp As New List(Of Followup)
    End Class

End Namespace
