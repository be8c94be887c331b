' Stand-in for DevExpress.Data: the summary and unbound-column kinds that src/ names.
' Own code, written from the callers in src/.
Namespace DevExpress.Data

    Public Enum SummaryItemType
        None = 0
        Sum = 1
        Count = 2
    End Enum

    Public Enum UnboundColumnType
        Bound = 0
        [Object] = 1
    End Enum

End Namespace
