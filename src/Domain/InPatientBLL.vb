Namespace Cylaza.Mediware.CAS.Domain

    Public Class InPatientBLL

        Public Function GetInPatientInfo(ByVal ipno As String) As DataTable
            ' Postgres age() splits the span from birth_date to today into whole years, months and
            ' days. For example, born 2000-03-15 and queried on 2026-05-20 gives YearAge 26,
            ' MonthAge 2 and DayAge 5. An unknown ip_no yields an empty table.
            Return Db.GetTable("SELECT admit_date AS AdmitDate, sex AS Sex, " &
                "date_part('year', age(current_date, birth_date))::int AS YearAge, " &
                "date_part('month', age(current_date, birth_date))::int AS MonthAge, " &
                "date_part('day', age(current_date, birth_date))::int AS DayAge, " &
                "patient_name AS PatientName, doctor_name AS DoctorName, nursing_station AS NursingStation, " &
                "room_type AS RoomType, rmc_desc AS RMC_DESC, bed_no AS BedNo, bed_code AS BedCode " &
                "FROM ip_patient WHERE ip_no = @p0", ipno)
        End Function

    End Class

End Namespace
