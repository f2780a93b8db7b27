Imports System.Data
Imports Npgsql
Imports NpgsqlTypes
Imports Cylaza.Mediware.CAS.Domain

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>
    ''' Patient feedback: ranks, forms and their questions, the patient lists and the saved answers.
    ''' The where and filter texts come from the caller and are appended as they are.
    ''' </summary>
    Public Class PatientFeedBackBLL

        ''' <summary>
        ''' The inpatient and outpatient lists share these columns. The leading comma joins them to
        ''' the previous select item, and the trailing space keeps the FROM that follows apart.
        ''' </summary>
        Private Const AgeColumns As String = ", patient.PTN_YEARAGE AS ""PTN_YEARAGE"", patient.PTN_MONTHAGE AS ""PTN_MONTHAGE"", patient.PTN_DAYAGE AS ""PTN_DAYAGE"" "

        ''' <summary>The number of feedback headers that match the WHERE text.</summary>
        Public Function GetFeedBackCount(ByVal where As String) As String
            ' COUNT(*) always returns one row, so Rows(0) exists. The where text follows the table
            ' name directly, so it must be empty or begin with WHERE.
            Return GetDataTable("SELECT COUNT(*) FROM PF_FEEDBACK " + where).Rows(0)(0).ToString()
        End Function

        ''' <summary>The ranks, highest value first: serial, name, description, value.</summary>
        Public Function GetRanks(ByVal where As String) As DataTable
            ' The where text comes before ORDER BY, so it may hold a WHERE clause but no ordering.
            ' The quoted aliases keep their upper-case names in PostgreSQL, which folds unquoted
            ' names to lower case.
            Return GetDataTable("SELECT PFN_SLNO AS ""PFN_SLNO"", PFC_NAME AS ""PFC_NAME"", PFC_DESC AS ""PFC_DESC"", PFN_VALUE AS ""PFN_VALUE"" FROM PF_RANK " + where + " ORDER BY PFN_VALUE DESC")
        End Function

        Public Function GetRanksCnt() As Integer
            ' Counts every rank with no filter; CInt narrows the bigint count.
            Return CInt(GetDataTable("SELECT COUNT(*) FROM PF_RANK").Rows(0)(0))
        End Function

        ''' <summary>Inpatients admitted on or before the date and not discharged before it.</summary>
        Public Function GetInPatientListFrontDesk(ByVal onDate As Date, ByVal filter As String) As DataTable
            ' A stay is listed when the admission is on or before the date and there is no
            ' discharge or the discharge is on or after it. For example, a stay admitted on day 10
            ' and discharged on day 15 is listed for any date from 10 to 15. The filter follows
            ' these conditions, so it must begin with AND. The LEFT JOIN keeps admissions with no
            ' doctor.
            Return GetDataTable("SELECT TO_CHAR(IPADMISS.IPD_ADMITDATE, 'DD/MM/YYYY') AS ""AdmitDate"", TO_CHAR(IPADMISS.IPD_DISCHARGEDATE, 'DD/MM/YYYY') AS ""DischargeDate"", " _
                + "DOCTOR.DRC_NAME AS ""DoctorName"", patient.PTC_SEX AS ""PTC_SEX"", patient.PTC_NAME AS ""PatientName"", IPADMISS.IP_NO AS ""ip_no"", patient.PT_NO AS ""pt_no"", " _
                + "IPADMISS.IPC_BEDNO AS ""BedNo"", IPADMISS.IPC_ROOMTYPE AS ""RoomType""" + AgeColumns _
                + "FROM IPADMISS JOIN PATIENT patient ON patient.PT_NO = IPADMISS.PT_NO LEFT JOIN DOCTOR ON DOCTOR.DR_CODE = IPADMISS.DR_CODE " _
                + "WHERE IPADMISS.IPD_ADMITDATE <= @onDate AND (IPADMISS.IPD_DISCHARGEDATE IS NULL OR IPADMISS.IPD_DISCHARGEDATE >= @onDate) " + filter,
                DateParameter(onDate))
        End Function

        ''' <summary>Outpatient visits on the date.</summary>
        Public Function GetOutPatientList(ByVal onDate As Date, ByVal filter As String) As DataTable
            ' Only visits whose date equals the parameter are listed. The LEFT JOINs keep visits
            ' with no doctor or consultation room, and the filter is appended after the date
            ' condition.
            Return GetDataTable("SELECT TO_CHAR(visitdetl.VSD_DATE, 'DD/MM/YYYY') AS ""VSD_DATE"", DOCTOR.DRC_NAME AS ""DoctorName"", patient.PTC_SEX AS ""PTC_SEX"", " _
                + "patient.PTC_NAME AS ""PatientName"", patient.PT_NO AS ""pt_no"", CONSROOM.CRC_DESC AS ""CRC_DESC"", visitdetl.VSC_CONTACTPERSON AS ""VSC_CONTACTPERSON""" + AgeColumns _
                + "FROM VISITDETL visitdetl JOIN PATIENT patient ON patient.PT_NO = visitdetl.PT_NO LEFT JOIN DOCTOR ON DOCTOR.DR_CODE = visitdetl.DR_CODE " _
                + "LEFT JOIN CONSROOM ON CONSROOM.CR_CODE = visitdetl.CR_CODE WHERE visitdetl.VSD_DATE = @onDate " + filter,
                DateParameter(onDate))
        End Function

        ''' <summary>
        ''' The questions of a form (A: the form's questions, B: the form master) in their order,
        ''' with group, sub-group and the question's serial.
        ''' </summary>
        Public Function GetFeedBackFormMaster(ByVal where As String, ByVal idType As String, ByVal userCode As String, ByVal id As String) As DataTable
            ' The where text follows WHERE directly, so it cannot be empty. ROW_NUMBER numbers the
            ' rows in the same FBORDER order they are returned in, so FBORDER 10, 20, 30 gives
            ' SiNO 1, 2, 3. The inner joins drop a question whose option, group or sub-group row
            ' is missing.
            Return GetDataTable("SELECT A.FB_SLNO AS ""FB_SLNO"", A.PFOP_SLNO AS ""PFOP_SLNO"", O.GR_CODE AS ""GR_CODE"", G.GRC_DESC AS ""GRC_DESC"", O.SG_CODE AS ""SG_CODE"", " _
                + "S.SGC_DESC AS ""SGC_DESC"", O.PFC_OPTION AS ""PFC_OPTION"", A.FBORDER AS ""FBORDER"", ROW_NUMBER() OVER (ORDER BY A.FBORDER) AS ""SiNO"" " _
                + "FROM PF_FORMOPTION A JOIN PF_FORMMASTER B ON B.FB_SLNO = A.FB_SLNO JOIN PF_OPTION O ON O.PFOP_SLNO = A.PFOP_SLNO " _
                + "JOIN PF_GROUP G ON G.GR_CODE = O.GR_CODE JOIN PF_SUBGROUP S ON S.SG_CODE = O.SG_CODE WHERE " + where + " ORDER BY A.FBORDER")
        End Function

        ''' <summary>Stores the answers and the header's PSI, user, HO code and status in one transaction.</summary>
        Public Sub InsertFeedBackDetails(ByVal dto As PFeedBackDto)
            ' One connection carries every statement, so all of them share the transaction.
            Using connection As NpgsqlConnection = OpenConnection()
                ' The answers and the header update commit together. If any statement throws,
                ' Commit is never reached and disposing the transaction rolls it back.
                Using transaction As NpgsqlTransaction = connection.BeginTransaction()
                    For Each detail As PFeedBackDetlDto In dto.FeedBackList
                        ' Only details marked "N" are inserted. An unanswered question in such a
                        ' detail is still stored with its -1 answer.
                        If detail.ActionReq = "N" Then
                            Using command As New NpgsqlCommand("INSERT INTO PF_FEEDBACKDETL (PFB_SLNO, PFOP_SLNO, GR_CODE, SG_CODE, PDN_ANSWER, PDC_REMARKS) " _
                                + "VALUES (@slNo, @option, @group, @subGroup, @answer, @remarks)", connection, transaction)
                                ' The names have no "@"; Npgsql matches them to @slNo and the
                                ' other placeholders in the SQL.
                                command.Parameters.AddWithValue("slNo", dto.FeedBackSlNo)
                                command.Parameters.AddWithValue("option", detail.OptionSlNo)
                                command.Parameters.AddWithValue("group", detail.GroupId)
                                command.Parameters.AddWithValue("subGroup", detail.SubGroupId)
                                command.Parameters.AddWithValue("answer", detail.AnswerValue)
                                command.Parameters.AddWithValue("remarks", detail.Remarks)
                                command.ExecuteNonQuery()
                            End Using
                        End If
                    Next
                    ' The header update runs even when no detail was inserted. A number with no
                    ' header row updates nothing and raises no error.
                    Using command As New NpgsqlCommand("UPDATE PF_FEEDBACK SET PBN_PSI = @psi, PBC_ENTRYUSER = @user, PBC_HOCODE = @hoCode, PFB_CANCELED = @canceled " _
                        + "WHERE PFB_SLNO = @slNo", connection, transaction)
                        command.Parameters.AddWithValue("psi", dto.PSI)
                        command.Parameters.AddWithValue("user", dto.EntryUser)
                        command.Parameters.AddWithValue("hoCode", dto.HoCode)
                        ' The Boolean is stored as the text flag "Y" or "N".
                        command.Parameters.AddWithValue("canceled", If(dto.CancelledStatus, "Y", "N"))
                        command.Parameters.AddWithValue("slNo", dto.FeedBackSlNo)
                        command.ExecuteNonQuery()
                    End Using
                    ' Commits only after every insert and the update have succeeded.
                    transaction.Commit()
                End Using
            End Using
        End Sub

        Private Shared Function DateParameter(ByVal value As Date) As NpgsqlParameter
            ' Both patient lists use this @onDate parameter. Taking .Date drops any time of day,
            ' so the value compares as a plain date.
            Return New NpgsqlParameter("onDate", NpgsqlDbType.Date) With {.Value = value.Date}
        End Function

    End Class

End Namespace
