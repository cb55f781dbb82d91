Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Declares no members, so it adds no queries of its own.
    ''' </summary>
    Public Class DiagnosisBLL
    End Class
End Namespace
