Imports System.Configuration
Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class NSDoctorCallSheduleBLL

        ''' <summary>
        ''' Each call opens a new connection from the "CallShedule" connection string, and the
        ''' caller owns it: both Fill and SaveDoctorsCallShedule dispose it through Using.
        ''' </summary>
        Private Function OpenConnection() As NpgsqlConnection
            Dim con As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("CallShedule").ConnectionString)
            con.Open()
            Return con
        End Function

        Private Function Fill(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
            Dim dt As New DataTable
            Using con As NpgsqlConnection = OpenConnection(), cmd As New NpgsqlCommand(Sql, con)
                For i As Integer = 0 To Values.Length - 1
                    cmd.Parameters.AddWithValue("p" & i, Values(i))
                Next
                ' The reader is read to the end while the connection is still open, so the
                ' returned table is still usable after the Using block closes the connection.
                dt.Load(cmd.ExecuteReader())
            End Using
            Return dt
        End Function

        ' Stores the list for the department on SheduleDate and on each of the next RepeatDays days,
        ' replacing what the department had on those days.
        Public Function SaveDoctorsCallShedule(ByVal DocSheduleList As List(Of NSDoctorCallSheduleDto), ByVal SheduleDate As Date, ByVal DepartId As String, ByVal RepeatDays As Integer) As Boolean
            ' The delete and every insert share one transaction. If any statement throws, the
            ' transaction is disposed without Commit and rolls back, so the department's earlier
            ' days stay as they were.
            Using con As NpgsqlConnection = OpenConnection(), tran As NpgsqlTransaction = con.BeginTransaction()
                Using cmd As New NpgsqlCommand("DELETE FROM NS_CALL_SHEDULE WHERE DEPT_ID = @dept AND SHEDULE_DATE BETWEEN @from AND @to", con, tran)
                    cmd.Parameters.AddWithValue("dept", DepartId)
                    cmd.Parameters.AddWithValue("from", NpgsqlTypes.NpgsqlDbType.Date, SheduleDate.Date)
                    ' BETWEEN includes both ends, so the range covers RepeatDays + 1 days. For
                    ' example, 10 Jan with RepeatDays 1 covers 10 and 11 Jan. With a negative
                    ' RepeatDays, from is later than to and nothing is deleted.
                    cmd.Parameters.AddWithValue("to", NpgsqlTypes.NpgsqlDbType.Date, SheduleDate.Date.AddDays(RepeatDays))
                    cmd.ExecuteNonQuery()
                    ' generate_series over the same @from and @to gives one row per day, so each
                    ' doctor is written for every day by a single statement. The statement reuses
                    ' the dept, from and to parameters that are already on the command.
                    cmd.CommandText = "INSERT INTO NS_CALL_SHEDULE (SHEDULE_DATE, DEPT_ID, DO_CODE, DOC_RANK) " &
                        "SELECT day::date, @dept, @code, @rank FROM generate_series(@from, @to, interval '1 day') AS day"
                    ' These two parameters are added once with fixed types, and only their values
                    ' change for each doctor.
                    cmd.Parameters.Add("code", NpgsqlTypes.NpgsqlDbType.Varchar)
                    cmd.Parameters.Add("rank", NpgsqlTypes.NpgsqlDbType.Integer)
                    ' With an empty list only the delete runs, which clears the whole range.
                    For Each dto As NSDoctorCallSheduleDto In DocSheduleList
                        cmd.Parameters("code").Value = dto.DoCode
                        cmd.Parameters("rank").Value = dto.DocRank
                        cmd.ExecuteNonQuery()
                    Next
                End Using
                tran.Commit()
            End Using
            ' Failures come out as exceptions, so this method never returns False.
            Return True
        End Function

        ''' <summary>
        ''' The inner join leaves out schedule rows whose DO_CODE has no NS_DOCTOR row. DOC_RANK is
        ''' returned as PRIORITY, lowest first.
        ''' </summary>
        Public Function GetDoctorShedule(ByVal SheduleDate As Date, ByVal DepartId As String) As DataTable
            Return Fill("SELECT d.DOC_NAME AS ""DOC_NAME"", s.DO_CODE AS ""DO_CODE"", s.DOC_RANK AS ""PRIORITY"" " &
                "FROM NS_CALL_SHEDULE s JOIN NS_DOCTOR d ON d.DO_CODE = s.DO_CODE " &
                "WHERE s.SHEDULE_DATE = @p0 AND s.DEPT_ID = @p1 ORDER BY s.DOC_RANK", SheduleDate.Date, DepartId)
        End Function

        Public Function GetDepartments(ByVal HoCode As String, ByVal SearchText As String) As DataTable
            ' The match is a case-insensitive substring test. An empty SearchText matches every
            ' department of the hospital, because strpos finds the empty string at position 1.
            Return Fill("SELECT DEPT_ID AS ""id"", DEPT_NAME AS ""name"" FROM NS_DEPARTMENT " &
                "WHERE HO_CODE = @p0 AND strpos(lower(DEPT_NAME), lower(@p1)) > 0 ORDER BY DEPT_NAME", HoCode, SearchText)
        End Function

        Public Function GetDoctors(ByVal HoCode As String, ByVal SearchText As String) As DataTable
            ' A missing contact number becomes an empty string, so the JSON carries "" rather than
            ' null.
            Return Fill("SELECT DO_CODE AS ""code"", DOC_NAME AS ""name"", coalesce(CONTACT_NO, '') AS ""contact"" FROM NS_DOCTOR " &
                "WHERE HO_CODE = @p0 AND strpos(lower(DOC_NAME), lower(@p1)) > 0 ORDER BY DOC_NAME", HoCode, SearchText)
        End Function

    End Class

End Namespace
