''' <summary>
''' Holds a shared item-code string that any code can set and read.
''' </summary>
Module moPassValue
    Public FGT_SearchItemCode As String
End Module
