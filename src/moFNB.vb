''' <summary>
''' Module-wide values for notes, item notes, discount, member card number and quantity.
''' </summary>
Module moFNB
    Public FNB_strNotes As String
    Public FNB_strItemNotes As String
    Public FNB_strDiscount As String
    Public FNB_strMemberCardNo As String
    Public FNB_Qty As Double = 0


End Module
