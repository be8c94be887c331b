''' <summary>
''' Holds application-wide state as public module fields, so any form or routine can read or
''' overwrite it without passing values along. Apart from the initial values given here, nothing in
''' this module sets or checks these fields, so each one holds whatever the last writer stored.
''' </summary>
Module moPublicValue

    Public OperatorMode As Boolean
    Public LatestCustomerID As Integer
    ''' <summary>
    ''' The module creates these DataSets when it first starts, so they are not Nothing unless code
    ''' reassigns them. Because all callers share each instance, tables one caller adds are visible
    ''' to every other caller.
    ''' </summary>
    Public dsOptionSetting As New DataSet

    Public CurrUserName As String
    Public CurrUserLevel As String
    ''' <summary>
    ''' Starts at 1 rather than 0, so any read before assignment yields 1.
    ''' </summary>
    Public CurrUserID As Integer = 1
    Public CurrBrandID As Integer
    Public dsTempPostPress As New DataSet
    Public dsTempPaper As New DataSet
    Public OP_TuitionFeeCategoryID As Integer = 0


    ''' <summary>
    ''' Chr(34) is the double-quote character, so the default value is a one-character string
    ''' containing a quote.
    ''' </summary>
    Public SysUOM As String = Chr(34)

    ''' <summary>
    ''' These four are separate strings that share a six-zero default, so changing one leaves the
    ''' others unchanged.
    ''' </summary>
    Public CodeDecimalPlace As String = "000000"
    Public CodeDecimalPlaceREC As String = "000000"
    Public CodeDecimalPlaceISS As String = "000000"
    Public CodeDecimalPlaceADJ As String = "000000"
    Public ManualSelectItemCode As String
    Public FGT_CashBillSaveYesNo As Boolean
    Public FGT_ItemQty As Double
    Public FGT_ItemName As String
    Public FGT_ItemDiscount As Double
    Public FGT_ItemUnitPrice As Double
    Public FGT_MemberID As Integer
    Public FGT_PaperDesc As String
    Public FGT_GroupNo As Integer
    Public FGT_NewProfileNo As String

    Public CurrOEMStr As String

    Public InitialProjectNo As String
    Public InitialQuotationNo As String
    Public InitialSONo As String
    Public InitialDONo As String
    Public InitialPONo As String
    Public InitialRECNo As String
    Public InitialISSNo As String
    Public InitialADJNo As String
    Public InitialREQNo As String

    Public InitialINVNo As String
    Public InitialRETNo As String

    Public ComPro_Name As String
    Public ComPro_Address1 As String
    Public ComPro_Address2 As String
    Public ComPro_Address3 As String
    Public ComPro_Address4 As String
    Public ComPro_Telephone As String
    Public ComPro_Fax As String
    Public ComPro_Email As String
    Public ComPro_WebSite As String
    Public ComPro_Remark As String
    Public ComPro_ReceiptFooter As String

    Public PostToAcc_LoginID As String
    Public PostToAcc_CustomerControlCode As String
    Public PostToAcc_LoginPassword As String

    Public BV_CardCategory As String
    Public BV_Value As Double
    Public BV_NoFrom As String
    Public BV_NoTo As String
    Public BV_ItemID As Integer
    Public BV_ItemName As String
    Public BV_Qty As String
    Public BV_UnitPrice As Double
    Public BV_SubTotal As Double
    Public BV_Discount As Double

End Module
