Namespace Cylaza.Mediware.CAS.Domain
    Public Class DoctorBLL
        ''' <summary>The codes (column DoCode) of the doctors of hospital <paramref name="hoCode"/>
        ''' that the criteria select from table doctors.</summary>
        Public Function RetrieveAsDt(criteria As Criteria, hoCode As String) As DataTable
            Dim values As New List(Of Object) From {hoCode}
            Dim sql As String = "SELECT do_code AS ""DoCode"" FROM doctors WHERE ho_code = @p0" & criteria.ToSql(values)
            Return Query(sql & " ORDER BY do_code", values.ToArray())
        End Function
    End Class
End Namespace
