''' <summary>
''' Values that the pickers (item list, serial number search, transfer box) hand back to the sales
''' screens. A screen reads them after the picker closes and clears them after use.
''' </summary>
Module moSALES
    Public PV_SelectedItemID As Integer
    Public PV_SelectedItemQty As Double
    Public PV_SelectedItemSerialNo As String = ""
    ''' <summary>
    ''' The documents (TTMaster rows, column MasterCode) that TransferBox_Quotation hands over, and
    ''' their lines (TTDetail rows).
    ''' </summary>
    Public PV_dsTransfer_Document As New DataTable
    Public PV_dsTransfer_Items As New DataTable
End Module
