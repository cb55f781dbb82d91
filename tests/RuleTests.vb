''' <summary>The rules of the business classes that the page rests on, in-process against PostgreSQL.</summary>
Public Class RuleTests
    <Fact>
    Sub GetOpConsultation_TakesOneCodeOrACodeList_AndGivesKeyZeroWhenNone()
        Dim visit As String = NewVisit()
        Dim key As Long = AddConsultation(visit, "T2")
        Dim consultations As New OpConsultBLL
        ' With "N" the code is taken whole: only T2's consultation of P1 matches, and another
        ' doctor or patient gives 0.
        Assert.Equal(key, consultations.GetOpConsultation(visit, "P1", "T2", "N").OpnKey)
        Assert.Equal(0L, consultations.GetOpConsultation(visit, "P1", "T1", "N").OpnKey)
        Assert.Equal(0L, consultations.GetOpConsultation(visit, "P2", "T2", "N").OpnKey)
        ' With "Y" the text T1','T2 splits into T1 and T2 and finds T2's row; with "N" it stays
        ' one literal code that matches nobody.
        Assert.Equal(key, consultations.GetOpConsultation(visit, "P1", "T1','T2", "Y").OpnKey)
        Assert.Equal(0L, consultations.GetOpConsultation(visit, "P1", "T1','T2", "N").OpnKey)
    End Sub

    <Fact>
    Sub SaveGynaecology_CreatesTheConsultation_ThenUpdatesTheSameNotes()
        Dim visit As String = NewVisit()
        Dim consultation As New OpConsultDto With {.DoctorCode = "T1", .VisitSlNo = visit, .PatientNo = "P1", .UserCode = "U1", .VisitDate = New Date(2026, 12, 15)}
        Dim notes As New AntenatalDTO
        For Each field As Reflection.PropertyInfo In GetType(AntenatalDTO).GetProperties()
            ' Each property gets a value unique to the visit, so reading back proves every column
            ' round-trips by name.
            field.SetValue(notes, field.Name & " of " & visit)
        Next
        Dim antenatal As New AntenatalBLL
        Assert.True(antenatal.SaveGynaecology(consultation, notes))

        Dim saved As OpConsultDto = New OpConsultBLL().GetOpConsultation(visit, "P1", "T1", "N")
        Assert.Equal(New Date(2026, 12, 15), saved.VisitDate)
        Assert.Equal("U1", saved.UserCode)
        Dim row As DataRow = antenatal.LoadAntenatalNotes(saved.OpnKey, "", "", Date.MinValue, Date.MinValue, "").Rows(0)
        For Each field As Reflection.PropertyInfo In GetType(AntenatalDTO).GetProperties()
            ' SELECT * gives lower-case column names, but DataRow lookup falls back to a
            ' case-insensitive match, so the property name finds its column.
            Assert.Equal(field.Name & " of " & visit, row(field.Name))
        Next

        notes.ANC_GYNBREAST = "changed"
        Assert.True(antenatal.SaveGynaecology(consultation, notes))
        ' The second save finds the consultation just made, so no second op_consultation row
        ' appears, and ON CONFLICT replaces the notes row in place.
        Assert.Equal(1L, Execute("SELECT count(*) FROM op_consultation WHERE visit_no = @p0", visit))
        Dim rows As DataTable = antenatal.LoadAntenatalNotes(saved.OpnKey, "", "", Date.MinValue, Date.MinValue, "")
        Assert.Equal("changed", Assert.Single(rows.Rows)("ANC_GYNBREAST"))
    End Sub

    <Fact>
    Sub DepartmentDoctors_ComeFromTheDoctorsSettings_InTheGivenHospital()
        Dim settings As DoctorSettingsDto = New SettingsBLL().GetDoctorSettings("T2")
        Assert.Equal(Department, settings.DepartmentCode)
        Dim criteria As New Criteria
        criteria.Add("DP_CODE", "=", settings.DepartmentCode, "")
        Dim doctors As DataTable = New DoctorBLL().RetrieveAsDt(criteria, Hospital)
        ' TGYN in THO selects T1 and T2 in do_code order, leaving out T3 of hospital THO2 and T4
        ' of department TENT.
        Assert.Equal({"T1", "T2"}, doctors.Rows.Cast(Of DataRow).Select(Function(r) r("DoCode").ToString()))
    End Sub

    <Fact>
    Sub ConvertToDate_ReadsDayMonthYear_AndRefusesADateThatIsNone()
        Dim value As Date
        Assert.True(New GenFunction().ConvertToDate("05/11/2026", value, "dd/MM/yyyy"))
        Assert.Equal(New Date(2026, 11, 5), value)
        ' TryParseExact refuses a day that does not exist in its month.
        Assert.False(New GenFunction().ConvertToDate("31/02/2026", value, "dd/MM/yyyy"))
    End Sub
End Class
