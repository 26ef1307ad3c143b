Imports Cylaza.Mediware.CAS.Core
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' Reads and writes the course tables sclero_patient, sclero_followup and sclero_opconsult.
    ''' </summary>
    Public Class ScleroPatientBLL

        ' The patient's latest course; the two procedure dates come as dd/MM/yyyy text.
        Public Function GetScleroPatData(ByVal strPatientNo As String) As DataTable
            ' DESC with LIMIT 1 keeps the highest course number, and a patient with no course
            ' gives an empty table. A NULL procedure date becomes NULL text rather than "". Other
            ' dates come back as date values, and spc_isgenbakground comes back as its stored "Y"
            ' or "N".
            Return GetTable("SELECT spn_courseno, spn_weight, spn_height, spn_bmi, spc_occup, spd_doa, spd_dod, spd_opdate, " &
                            "spc_history, spc_lftprescomplnt, spc_rgtprescomplnt, spc_isgenbakground, spc_genticbkground, " &
                            "spc_ltceap, spc_rtceap, spc_bp, spc_blood, spc_lftcolordoppler, spc_rgtcolordoppler, spc_ecg, " &
                            "spd_therapydate, spc_therapyon, spc_lftprocdno, to_char(spd_lftprocddate, 'DD/MM/YYYY') AS spd_lftprocddate, " &
                            "spc_rgtprocdno, to_char(spd_rgtprocddate, 'DD/MM/YYYY') AS spd_rgtprocddate, spc_procdofferto, " &
                            "spc_remarks, spc_drugused, spc_skintest, spc_fondoparinex, spc_adversreactns, spc_consultations, " &
                            "spc_notes, spc_prevsurgery, spc_referrdfrom, spc_samplergcb, spd_classattended " &
                            "FROM sclero_patient WHERE pt_no = @p0 ORDER BY spn_courseno DESC LIMIT 1", strPatientNo)
        End Function

        ' The course's follow-ups, numbered 1..n in their order.
        Public Function LoadFollowupdata(ByVal strPatientNo As String, ByVal intCourseNo As Integer) As DataTable
            ' row_number renumbers from 1 whatever spn_order holds, so stored orders 2, 5 and 9
            ' show as SlNo 1, 2 and 3. IsRemoved is a constant 'N' on every row. The quoted
            ' aliases keep their capitals as column names.
            Return GetTable("SELECT row_number() OVER (ORDER BY spn_order) AS ""SlNo"", spd_followupdate AS ""FollowupDate"", " &
                            "spc_remarks AS ""Remarks"", spc_investigations AS ""Investigation"", 'N' AS ""IsRemoved"" " &
                            "FROM sclero_followup WHERE pt_no = @p0 AND spn_courseno = @p1 ORDER BY spn_order", strPatientNo, intCourseNo)
        End Function

        ' Inserts the next course (NEWCOURSE) or updates course SPN_COURSENO, with its follow-ups and the visit.
        Public Function SaveData(ByVal eScleroDto As ScleroPatientDTO, ByVal eOpd As OpConsultDto) As Boolean
            ' Any exception is logged and turned into False. The transaction is then disposed
            ' without Commit, so Npgsql rolls back everything this call wrote.
            Try
                Using conn As NpgsqlConnection = OpenConnection(), tran As NpgsqlTransaction = conn.BeginTransaction()
                    With eScleroDto
                        If .NEWCOURSE Then
                            ' For example, stored courses 1 and 2 give 3, and none gives
                            ' COALESCE(NULL, 0) + 1 = 1. The Object result is converted to Integer
                            ' on assignment.
                            .SPN_COURSENO = NewCommand(conn, "SELECT COALESCE(MAX(spn_courseno), 0) + 1 FROM sclero_patient WHERE pt_no = @p0", {.PT_NO}).ExecuteScalar()
                        End If
                        ' pt_no and spn_courseno are the first two entries, so @p0 and @p1 carry
                        ' them. The UPDATE's WHERE relies on exactly those two.
                        Dim columns As New Dictionary(Of String, Object) From {
                            {"pt_no", .PT_NO}, {"spn_courseno", .SPN_COURSENO}, {"vsc_slno", .VSC_SLNO}, {"ip_no", .IP_NO},
                            {"do_code", .DO_CODE}, {"spn_weight", .SPN_WEIGHT}, {"spn_height", .SPN_HEIGHT}, {"spn_bmi", .SPN_BMI},
                            {"spc_occup", .SPC_OCCUP}, {"spd_doa", .SPD_DOA}, {"spd_dod", .SPD_DOD}, {"spd_opdate", .SPD_OPDATE},
                            {"spc_history", .SPC_HISTORY}, {"spc_lftprescomplnt", .SPC_LFTPRESCOMPLNT}, {"spc_rgtprescomplnt", .SPC_RGTPRESCOMPLNT},
                            {"spc_isgenbakground", IIf(.SPC_ISGENBAKGROUND, "Y", "N")}, {"spc_genticbkground", .SPC_GENTICBKGROUND},
                            {"spc_ltceap", .SPC_LTCEAP}, {"spc_rtceap", .SPC_RTCEAP}, {"spc_bp", .SPC_BP}, {"spc_blood", .SPC_BLOOD},
                            {"spc_lftcolordoppler", .SPC_LFTCOLORDOPPLER}, {"spc_rgtcolordoppler", .SPC_RGTCOLORDOPPLER}, {"spc_ecg", .SPC_ECG},
                            {"spd_therapydate", .SPD_THERAPYDATE}, {"spc_therapyon", .SPC_THERAPYON},
                            {"spd_lftprocddate", .SPD_LFTPROCDDATE}, {"spc_lftprocdno", .SPC_LFTPROCDNO},
                            {"spd_rgtprocddate", .SPD_RGTPROCDDATE}, {"spc_rgtprocdno", .SPC_RGTPROCDNO},
                            {"spc_procdofferto", .SPC_PROCDOFFERTO}, {"spc_remarks", .SPC_REMARKS}, {"spc_drugused", .SPC_DRUGUSED},
                            {"spc_skintest", .SPC_SKINTEST}, {"spc_fondoparinex", .SPC_FONDOPARINEX}, {"spc_adversreactns", .SPC_ADVERSREACTNS},
                            {"spc_consultations", .SPC_CONSULTATIONS}, {"spc_notes", .SPC_NOTES}, {"spc_prevsurgery", .SPC_PREVSURGERY},
                            {"spc_referrdfrom", .SPC_REFERRDFROM}, {"spc_samplergcb", .SPC_SAMPLERGCB}, {"spd_classattended", .SPD_CLASSATTENDED}}
                        ' Dictionary Keys and Values enumerate in matching order, so the name at
                        ' index i pairs with the value bound to @p i.
                        Dim names As List(Of String) = columns.Keys.ToList()
                        Dim strSql As String
                        If .NEWCOURSE Then
                            ' For example, this builds "INSERT INTO sclero_patient (pt_no,
                            ' spn_courseno, ...) VALUES (@p0, @p1, ...)" using the index overload
                            ' of Select.
                            strSql = "INSERT INTO sclero_patient (" & String.Join(", ", names) & ") VALUES (" &
                                     String.Join(", ", names.Select(Function(n, i) "@p" & i)) & ")"
                        Else
                            ' The SET list also assigns pt_no and spn_courseno, but to the same
                            ' values the WHERE matches, so they don't change.
                            strSql = "UPDATE sclero_patient SET " & String.Join(", ", names.Select(Function(n, i) n & " = @p" & i)) &
                                     " WHERE pt_no = @p0 AND spn_courseno = @p1"
                        End If
                        ' Zero rows means the course to update doesn't exist. The throw goes to
                        ' the Catch, which logs it and returns False with nothing committed.
                        If NewCommand(conn, strSql, columns.Values.ToArray()).ExecuteNonQuery() <> 1 Then
                            Throw New ApplicationException("No course " & .SPN_COURSENO & " for patient " & .PT_NO)
                        End If

                        ' Follow-ups are replaced wholesale: delete all, then insert each one from
                        ' the list. Rows removed on the page therefore vanish from the table.
                        NewCommand(conn, "DELETE FROM sclero_followup WHERE pt_no = @p0 AND spn_courseno = @p1", {.PT_NO, .SPN_COURSENO}).ExecuteNonQuery()
                        For Each eFollowup As Followup In .lstFollowUp
                            NewCommand(conn, "INSERT INTO sclero_followup (pt_no, spn_courseno, spn_order, spd_followupdate, spc_remarks, spc_investigations) " &
                                       "VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                                       {.PT_NO, .SPN_COURSENO, eFollowup.SPN_ORDER, eFollowup.SPD_FOLLOWUPDATE, eFollowup.SPC_REMARKS, eFollowup.SPC_INVESTIGATIONS}).ExecuteNonQuery()
                        Next

                        If eOpd IsNot Nothing Then
                            ' A postgres upsert on (pt_no, vsc_slno): saving again from the same
                            ' visit overwrites its doctor, date and course instead of adding a
                            ' row. The patient number here comes from eOpd, not from the course.
                            NewCommand(conn, "INSERT INTO sclero_opconsult (pt_no, do_code, vsc_slno, vsd_visitdate, spn_courseno) VALUES (@p0, @p1, @p2, @p3, @p4) " &
                                       "ON CONFLICT (pt_no, vsc_slno) DO UPDATE SET do_code = EXCLUDED.do_code, vsd_visitdate = EXCLUDED.vsd_visitdate, spn_courseno = EXCLUDED.spn_courseno",
                                       {eOpd.PatientNo, eOpd.DoctorCode, eOpd.VisitSlNo, eOpd.VisitDate, .SPN_COURSENO}).ExecuteNonQuery()
                        End If
                    End With
                    ' Commit comes only after every statement has run. A failure anywhere before
                    ' it leaves the database as it was.
                    tran.Commit()
                End Using
                Return True
            Catch ex As Exception
                ' Only the message is logged, not the stack trace. If writing the log throws, that
                ' exception leaves SaveData.
                Call New GenFunction().AddToLogFile("ScleroPatientBLL SaveData: " & ex.Message)
                Return False
            End Try
        End Function

    End Class

End Namespace
