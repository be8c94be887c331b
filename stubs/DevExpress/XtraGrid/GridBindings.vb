' Stand-in for DevExpress XtraGrid: the grid shares its data source's currency manager with the
' form, so controls bound to the same table show the focused row. Own code, written from the
' callers in src/ (the list screens that bind their edit boxes to the grid's table).
Namespace DevExpress.XtraGrid.Views.Grid
    Partial Public Class GridView
        ''' <summary>Moves the form's currency manager of the grid's DataSource to the focused row.</summary>
        Private Sub SyncBindings()
            Dim src = mGrid?.DataSource
            If src Is Nothing OrElse TypeOf src Is DataSet OrElse Not IsValidRow(mFocused) OrElse mGrid.BindingContext Is Nothing Then Return
            Dim cm = TryCast(mGrid.BindingContext(src), CurrencyManager)
            If cm Is Nothing Then Return
            Dim row = mData(mFocused).Row
            For i = 0 To cm.Count - 1
                Dim v = TryCast(cm.List(i), DataRowView)
                If v IsNot Nothing AndAlso v.Row Is row Then
                    If cm.Position <> i Then cm.Position = i
                    Return
                End If
            Next
        End Sub
    End Class
End Namespace
