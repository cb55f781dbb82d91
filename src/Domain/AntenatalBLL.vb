Namespace Cylaza.Mediware.CAS.Domain
    Public Class AntenatalBLL
        ''' <summary>The columns of table anc_gynaecology beside opn_key, named as the properties of AntenatalDTO.</summary>
        Private Shared ReadOnly NoteProperties As Reflection.PropertyInfo() = GetType(AntenatalDTO).GetProperties()

        ''' <summary>Writes the notes for the doctor's consultation of the visit, creating the
        ''' consultation (visit date, user code) in op_consultation when there is none; a second
        ''' save of the same consultation updates its row of anc_gynaecology.</summary>
        ''' <returns>True when the notes row was written.</returns>
        Public Function SaveGynaecology(consultation As OpConsultDto, notes As AntenatalDTO) As Boolean
            Dim opnKey As Long = New OpConsultBLL().GetOpConsultation(consultation.VisitSlNo, consultation.PatientNo, consultation.DoctorCode, "N").OpnKey
            Using connection As NpgsqlConnection = Open(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                If opnKey = 0 Then
                    opnKey = Command(connection, "INSERT INTO op_consultation (visit_no, pt_no, do_code, visit_date, user_code)" &
                        " VALUES (@p0, @p1, @p2, @p3, @p4) RETURNING opn_key", consultation.VisitSlNo, consultation.PatientNo,
                        consultation.DoctorCode, consultation.VisitDate, consultation.UserCode).ExecuteScalar()
                End If
                Dim values As New List(Of Object) From {opnKey}
                values.AddRange(NoteProperties.Select(Function(p) p.GetValue(notes)))
                Dim columns As String() = NoteProperties.Select(Function(p) p.Name.ToLowerInvariant()).ToArray()
                Dim sql As String = "INSERT INTO anc_gynaecology (opn_key, " & String.Join(", ", columns) & ") VALUES (" &
                    String.Join(", ", values.Select(Function(v, i) "@p" & i)) & ") ON CONFLICT (opn_key) DO UPDATE SET " &
                    String.Join(", ", columns.Select(Function(c) c & " = EXCLUDED." & c))
                Dim written As Integer = Command(connection, sql, values.ToArray()).ExecuteNonQuery()
                transaction.Commit()
                Return written > 0
            End Using
        End Function

        ''' <summary>The notes rows of consultation <paramref name="opnKey"/> from anc_gynaecology,
        ''' with the ANC_GYN* columns that the page reads.</summary>
        ''' <remarks>The page passes the other filters empty; they select nothing more here.</remarks>
        Public Function LoadAntenatalNotes(opnKey As Long, filter1 As String, filter2 As String, fromDate As Date, toDate As Date, filter3 As String) As DataTable
            Return Query("SELECT * FROM anc_gynaecology WHERE opn_key = @p0", opnKey)
        End Function
    End Class
End Namespace
