Namespace Cylaza.Mediware.CAS.Domain
    Public Class SettingsBLL
        ''' <summary>The settings of a doctor: the department, from table doctors.</summary>
        Public Function GetDoctorSettings(doctorCode As String) As DoctorSettingsDto
            Dim settings As New DoctorSettingsDto
            Dim table As DataTable = Query("SELECT dp_code FROM doctors WHERE do_code = @p0", doctorCode)
            ' Only the first row is read; when no doctor matches, DepartmentCode stays Nothing,
            ' and a NULL dp_code becomes an empty string through ToString.
            If table.Rows.Count > 0 Then settings.DepartmentCode = table.Rows(0)("dp_code").ToString()
            Return settings
        End Function
    End Class
End Namespace
