' Stand-in for SQL Server: ORDER BY names resolved against the select list first, as SQL Server does.
Partial Public Class Session
    ' A bare ORDER BY name that is the last part of exactly one unaliased qualified select item
    ' (SELECT a.TTDate ... ORDER BY TTDate) takes that item's qualifier, so that SQLite doesn't
    ' call it ambiguous when several joined tables have the column.
    Private Shared Function QualifyOrderBy(ByVal t As List(Of Tok)) As List(Of Tok)
        Dim d = 0, from = -1, order = -1
        For i = 0 To t.Count - 1
            If t(i).IsO("(") Then d += 1
            If t(i).IsO(")") Then d -= 1
            If d = 0 AndAlso from < 0 AndAlso t(i).IsW("FROM") Then from = i
            If d = 0 AndAlso t(i).IsW("ORDER") AndAlso i + 1 < t.Count AndAlso t(i + 1).IsW("BY") Then order = i + 2
            If d = 0 AndAlso t(i).IsW("UNION") Then Return t
        Next
        If from < 0 OrElse order < 0 Then Return t
        Dim items As New List(Of List(Of Tok)), cur As New List(Of Tok)
        d = 0
        For i = 1 To from
            If t(i).IsO("(") Then d += 1
            If t(i).IsO(")") Then d -= 1
            If i = from OrElse (d = 0 AndAlso t(i).IsO(",")) Then items.Add(cur) : cur = New List(Of Tok) Else cur.Add(t(i))
        Next
        Dim r = t.GetRange(0, order)
        For i = order To t.Count - 1
            Dim k = t(i)
            Dim bare = k.IsName AndAlso (i = order OrElse t(i - 1).IsO(",")) AndAlso (i + 1 = t.Count OrElse t(i + 1).IsO(",") OrElse t(i + 1).IsW("ASC", "DESC"))
            If bare Then
                Dim name = k.T
                Dim hits = items.Where(Function(it) it.Count >= 3 AndAlso it(it.Count - 2).IsO(".") AndAlso String.Equals(it(it.Count - 1).T, name, StringComparison.OrdinalIgnoreCase) AndAlso it.All(Function(x) x.IsName OrElse x.IsO("."))).ToList()
                Dim aliased = items.Any(Function(it) it.Count >= 2 AndAlso String.Equals(it(it.Count - 1).T, name, StringComparison.OrdinalIgnoreCase) AndAlso Not it(it.Count - 2).IsO("."))
                If hits.Count = 1 AndAlso Not aliased Then r.AddRange(hits(0)) : Continue For
            End If
            r.Add(k)
        Next
        Return r
    End Function
End Class
