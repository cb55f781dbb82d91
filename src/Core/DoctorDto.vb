Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' Declares no properties, so an instance carries no doctor data.
    ''' </summary>
    Public Class DoctorDto
    End Class
End Namespace
