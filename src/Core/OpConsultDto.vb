Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>A doctor's consultation of a patient's visit; OpnKey is 0 until it is saved.</summary>
    Public Class OpConsultDto
        Public Property OpnKey As Long
        Public Property DoctorCode As String
        Public Property VisitSlNo As String
        Public Property PatientNo As String
        Public Property VisitDate As Date
        Public Property UserCode As String
    End Class
End Namespace
