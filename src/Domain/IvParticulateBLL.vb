Imports Cylaza.Mediware.CAS.Core

Namespace Cylaza.Mediware.CAS.Domain

    ' One IV particulate report per row of iv_particulate; a cancelled report has ipc_cancelled = 'Y'.
    Public Class IvParticulateBLL

        ''' <summary>
        ''' Inserts a new report and returns True only when exactly one row was added. ipd_date is
        ''' stamped with the server's Date.Now instead of a DTO value. The serial, the pharmacy
        ''' fields and ipc_cancelled are not written here.
        ''' </summary>
        Public Function SaveIVParticulate(ByVal dto As IvParticulateDto) As Boolean
            Return Db.Execute("INSERT INTO iv_particulate (pt_no, ip_no, do_code, bd_code, us_code, ipd_date, ipc_status, " &
                "ipc_solution, ipc_batchno, ipc_company, ipc_medicineadded, it_code, ipd_starttime, ipd_particlenoticed, " &
                "ipc_startedperson, ipc_noticedperson, ipc_actiondiscontinue, ipc_actionseal, ipc_actionsendns, ipc_actioninform) " &
                "VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9, @p10, @p11, @p12, @p13, @p14, @p15, @p16, @p17, @p18, @p19)",
                dto.PT_NO, dto.IP_NO, dto.DO_CODE, dto.BD_CODE, dto.US_CODE, Date.Now, dto.IPC_STATUS,
                dto.IPC_SOLUTION, dto.IPC_BATCHNO, dto.IPC_COMPANY, dto.IPC_MEDICINEADDED, dto.IT_CODE, dto.IPD_STARTTIME, dto.IPD_PARTICLENOTICED,
                dto.IPC_STARTEDPERSON, dto.IPC_NOTICEDPERSON, dto.IPC_ACTIONDISCONTINUE, dto.IPC_ACTIONSEAL, dto.IPC_ACTIONSENDNS, dto.IPC_ACTIONINFORM) = 1
        End Function

        ''' <summary>
        ''' Chooses the columns by cmodule: exactly "NS" rewrites the nursing half, and any other
        ''' value, Nothing included, rewrites the pharmacy half. Both branches also set ipc_status.
        ''' The row is found by ipn_slno alone, and CInt throws on a non-numeric serial before any
        ''' SQL runs.
        ''' </summary>
        Public Function UpdateIVParticulate(ByVal dto As IvParticulateDto, ByVal cmodule As String) As Boolean
            If cmodule = "NS" Then
                ' The serial is passed first as @p0, so the SET placeholders start at @p1. The
                ' method returns True when at least one row matched.
                Return Db.Execute("UPDATE iv_particulate SET ipc_solution = @p1, ipc_batchno = @p2, ipc_company = @p3, " &
                    "ipc_medicineadded = @p4, it_code = @p5, ipd_starttime = @p6, ipd_particlenoticed = @p7, ipc_startedperson = @p8, " &
                    "ipc_noticedperson = @p9, ipc_actiondiscontinue = @p10, ipc_actionseal = @p11, ipc_actionsendns = @p12, " &
                    "ipc_actioninform = @p13, ipc_status = @p14 WHERE ipn_slno = @p0",
                    CInt(dto.IPN_SLNO), dto.IPC_SOLUTION, dto.IPC_BATCHNO, dto.IPC_COMPANY,
                    dto.IPC_MEDICINEADDED, dto.IT_CODE, dto.IPD_STARTTIME, dto.IPD_PARTICLENOTICED, dto.IPC_STARTEDPERSON,
                    dto.IPC_NOTICEDPERSON, dto.IPC_ACTIONDISCONTINUE, dto.IPC_ACTIONSEAL, dto.IPC_ACTIONSENDNS,
                    dto.IPC_ACTIONINFORM, dto.IPC_STATUS) > 0
            End If
            Return Db.Execute("UPDATE iv_particulate SET ipc_receiveperson = @p1, ipd_receiptdate = @p2, ipc_pharmacyaction = @p3, " &
                "ipc_finalreport = @p4, ipc_nsinform = @p5, ipc_supervisorinform = @p6, ipc_pharmacyuscode = @p7, ipc_status = @p8 " &
                "WHERE ipn_slno = @p0",
                CInt(dto.IPN_SLNO), dto.IPC_RECEIVEPERSON, dto.IPD_RECEIPTDATE, dto.IPC_PHARMACYACTION,
                dto.IPC_FINALREPORT, dto.IPC_NSINFORM, dto.IPC_SUPERVISORINFORM, dto.IPC_PHARMACYUSCODE, dto.IPC_STATUS) > 0
        End Function

        Public Function CancelIVParticulate(ByVal ptno As String, ByVal ipno As String, ByVal slno As String) As Boolean
            ' Soft delete: the row stays in the table but is flagged, which hides it from
            ' Loadprevious and GetLastSlnoforpharmacy. All three keys must match, so a serial
            ' belonging to another patient or admission changes nothing and returns False.
            Return Db.Execute("UPDATE iv_particulate SET ipc_cancelled = 'Y' WHERE pt_no = @p0 AND ip_no = @p1 AND ipn_slno = @p2",
                ptno, ipno, CInt(slno)) > 0
        End Function

        Public Function Loadprevious(ByVal ptno As String, ByVal ipno As String) As DataTable
            ' Lists only rows whose ipc_cancelled is NULL, with the highest serial first.
            Return Db.GetTable("SELECT ipn_slno, ipd_date, ipc_solution, ipd_starttime, ipd_particlenoticed, ipc_noticedperson " &
                "FROM iv_particulate WHERE pt_no = @p0 AND ip_no = @p1 AND ipc_cancelled IS NULL ORDER BY ipn_slno DESC", ptno, ipno)
        End Function

        Public Function Loadpreviousdetails(ByVal ptno As String, ByVal ipno As String, ByVal slno As String) As DataTable
            ' Unlike the list queries, this one does not check ipc_cancelled, so a cancelled
            ' report can still be read by its serial. NULL us_code and ipc_status come back as
            ' empty strings, and it_code is returned under the name medicine.
            Return Db.GetTable("SELECT ipc_solution, ipc_batchno, ipc_company, ipc_medicineadded, it_code AS medicine, ipd_starttime, ipd_particlenoticed, " &
                "ipc_startedperson, ipc_noticedperson, ipc_actiondiscontinue, ipc_actionseal, ipc_actionsendns, ipc_actioninform, " &
                "ipc_receiveperson, ipd_receiptdate, ipc_pharmacyaction, ipc_supervisorinform, ipc_finalreport, ipc_nsinform, " &
                "coalesce(us_code, '') AS us_code, coalesce(ipc_status, '') AS ipc_status " &
                "FROM iv_particulate WHERE pt_no = @p0 AND ip_no = @p1 AND ipn_slno = @p2", ptno, ipno, CInt(slno))
        End Function

        Public Function GetLastSlnoforpharmacy(ByVal ptno As String, ByVal ipno As String) As DataTable
            ' Returns at most one row, holding the highest non-cancelled serial for the admission,
            ' or an empty table when there is none.
            Return Db.GetTable("SELECT ipn_slno FROM iv_particulate WHERE pt_no = @p0 AND ip_no = @p1 AND ipc_cancelled IS NULL " &
                "ORDER BY ipn_slno DESC LIMIT 1", ptno, ipno)
        End Function

    End Class

End Namespace
