''' <summary>Rows in the app's database for the tests: doctors T1 and T2 of department TGYN in
''' hospital THO, T3 of TGYN in another hospital, T4 of another department; each test's own visit.</summary>
Module TestData
    Public Const Hospital As String = "THO"
    Public Const Department As String = "TGYN"

    Sub New()
        Execute("INSERT INTO doctors (do_code, dp_code, ho_code) VALUES ('T1', 'TGYN', 'THO'), ('T2', 'TGYN', 'THO')," &
                " ('T3', 'TGYN', 'THO2'), ('T4', 'TENT', 'THO') ON CONFLICT (do_code) DO NOTHING")
    End Sub

    ''' <summary>Runs <paramref name="sql"/> through the app's own Database module; the first column of the first row.</summary>
    Function Execute(sql As String, ParamArray values() As Object) As Object
        Using connection As NpgsqlConnection = Database.Open(), cmd As NpgsqlCommand = Database.Command(connection, sql, values)
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Function NewVisit() As String
        Return "V" & Guid.NewGuid().ToString("N").Substring(0, 12)
    End Function

    Function AddConsultation(visit As String, doctor As String) As Long
        Return Execute("INSERT INTO op_consultation (visit_no, pt_no, do_code, visit_date, user_code)" &
                       " VALUES (@p0, 'P1', @p1, CURRENT_DATE, 'U1') RETURNING opn_key", visit, doctor)
    End Function

    ''' <summary>Notes with SUI present, obese ticked and the breast text given.</summary>
    Sub AddNotes(opnKey As Long, breast As String)
        Execute("INSERT INTO anc_gynaecology (opn_key, anc_gynbreast, anc_gynsui, anc_gynobese, anc_gynwellbuilt)" &
                " VALUES (@p0, @p1, 'P', 'Y', 'N')", opnKey, breast)
    End Sub
End Module
