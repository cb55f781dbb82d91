Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>The gynaecology examination notes of one consultation, one property a column.</summary>
    Public Class AntenatalDTO
        ''' <summary>
        ''' Each property is written and read as the column of anc_gynaecology that its name in
        ''' lower case gives (ANC_GYNBREAST becomes anc_gynbreast), so adding, renaming or removing
        ''' one changes the SQL that AntenatalBLL builds and needs a matching column.
        ''' </summary>
        Public Property ANC_GYNBREAST As String
        Public Property ANC_GYNPERABDOMEN As String
        ''' <summary>
        ''' The tests expect "P" here when SUI is present and "A" when it is absent.
        ''' </summary>
        Public Property ANC_GYNSUI As String
        Public Property ANC_GYNVULVA As String
        Public Property ANC_GYNVAGINA As String
        Public Property ANC_GYNSPECULAUM As String
        Public Property ANC_GYNVIGINALEXAM As String
        Public Property ANC_GYNFORCINES As String
        Public Property ANC_GYNDIAGNOSIS As String
        Public Property ANC_GYNSPCOMMENTS As String
        Public Property ANC_GYNADVICE As String
        Public Property ANC_GYNFOLLOWUP As String
        ''' <summary>
        ''' The build and diet flags hold "Y" when ticked and "N" when not, as the tests check for
        ''' obese and PCOS diet.
        ''' </summary>
        Public Property ANC_GYNWELLBUILT As String
        Public Property ANC_GYNUnderWeight As String
        Public Property ANC_GYNOverWeight As String
        Public Property ANC_GYNObese As String
        Public Property ANC_GYNMorbidObese As String
        Public Property ANC_GYNDiabeticDiet As String
        Public Property ANC_GYNIronRich As String
        Public Property ANC_GYNHighProtein As String
        Public Property ANC_GYNRenalDiet As String
        Public Property ANC_GYNHighSodium As String
        Public Property ANC_GYNLowFat As String
        Public Property ANC_GYNLowPurine As String
        Public Property ANC_GYNPCODiet As String
    End Class
End Namespace
