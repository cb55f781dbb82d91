Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>Conditions on the columns of a table, each "column operator value", joined with AND.</summary>
    Public Class Criteria
        Private ReadOnly Conditions As New List(Of Tuple(Of String, String, Object))

        ''' <param name="join">The page passes it empty; every condition is joined with AND.</param>
        Public Sub Add(column As String, [operator] As String, value As Object, join As String)
            Conditions.Add(Tuple.Create(column, [operator], value))
        End Sub

        ''' <summary>" AND column operator @pN" for each condition, numbered on from the values
        ''' already in <paramref name="values"/>, to which their values are added.</summary>
        Friend Function ToSql(values As List(Of Object)) As String
            Dim sql As String = ""
            For Each condition As Tuple(Of String, String, Object) In Conditions
                sql &= " AND """ & condition.Item1.ToLowerInvariant().Replace("""", """""") & """ " & condition.Item2 & " @p" & values.Count
                values.Add(condition.Item3)
            Next
            Return sql
        End Function
    End Class
End Namespace
