Namespace Cylaza.Mediware.CAS.Domain
    Public Class OpConsultBLL
        ''' <summary>The consultation of a visit and patient, from table op_consultation, by the doctor
        ''' <paramref name="doctorCode"/> names; OpnKey is 0 when there is none.</summary>
        ''' <param name="doctorCode">One doctor code, or with <paramref name="multiple"/> "Y" several
        ''' joined with "','"; the first consultation by any of them is returned.</param>
        Public Function GetOpConsultation(visitNo As String, patientNo As String, doctorCode As String, multiple As String) As OpConsultDto
            Dim codes As String() = {doctorCode}
            If multiple = "Y" Then codes = doctorCode.Split(New String() {"','"}, StringSplitOptions.None)
            Dim consultation As New OpConsultDto
            Dim table As DataTable = Query("SELECT opn_key, do_code, visit_no, pt_no, visit_date, user_code FROM op_consultation" &
                " WHERE visit_no = @p0 AND pt_no = @p1 AND do_code = ANY(@p2) ORDER BY opn_key LIMIT 1", visitNo, patientNo, codes)
            If table.Rows.Count > 0 Then
                Dim row As DataRow = table.Rows(0)
                consultation.OpnKey = row("opn_key")
                consultation.DoctorCode = row("do_code")
                consultation.VisitSlNo = row("visit_no")
                consultation.PatientNo = row("pt_no")
                consultation.VisitDate = row("visit_date")
                consultation.UserCode = row("user_code").ToString()
            End If
            Return consultation
        End Function
    End Class
End Namespace
