' Holds the state of a DevExpress XtraForm partial class: two TextEdit controls, four public
' fields that any code holding the form can set, and many private String, Integer, Decimal and
' Date fields. No methods appear here, so these fields only carry values between members that read
' and write them.
Imports DevExpress
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses, and
    ''' assigning a different control instance moves those handlers to it.
    ''' </summary>
    Friend WithEvents txtBalance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtUnitCost As DevExpress.XtraEditors.TextEdit

    Public Action As String
    ''' <summary>
    ''' LoadMode starts as False, SONo as Nothing and CustomerID as 0 until something assigns them.
    ''' </summary>
    Public LoadMode As Boolean

    Public SONo As String
    Public CustomerID As Integer

    ''' <summary>
    ''' Dim at class level makes each of these fields Private to the class.
    ''' </summary>
    Dim Transferred As Integer
    Dim _SONo As String
    Dim _Name As String
    Dim _ICNo As String
    Dim _Age As String
    Dim _Address1 As String
    Dim _Address2 As String
    Dim _Address3 As String
    Dim _Address4 As String
    Dim _PostCode As String
    ''' <summary>
    ''' A Date field starts as Date.MinValue until assigned, as do _TTDate and _CollectedOn.
    ''' </summary>
    Dim _DOB As Date
    Dim _Occupation As String
    Dim _TelNoHome As String
    Dim _HPNo As String
    Dim _Email As String
    Dim _Race As String


    ''' <summary>
    ''' Each _NEW and _OLD block holds six String fields for L and six for R, so numeric-looking
    ''' values stay as text.
    ''' </summary>
    Dim _SPH_L_NEW As String
    Dim _CYL_L_NEW As String
    Dim _AX_L_NEW As String
    Dim _PRISM_L_NEW As String
    Dim _VA_L_NEW As String
    Dim _ADD_L_NEW As String

    Dim _SPH_R_NEW As String
    Dim _CYL_R_NEW As String
    Dim _AX_R_NEW As String
    Dim _PRISM_R_NEW As String
    Dim _VA_R_NEW As String
    Dim _ADD_R_NEW As String

    Dim _SPH_L_OLD As String
    Dim _CYL_L_OLD As String
    Dim _AX_L_OLD As String
    Dim _PRISM_L_OLD As String
    Dim _VA_L_OLD As String
    Dim _ADD_L_OLD As String

    Dim _SPH_R_OLD As String
    Dim _CYL_R_OLD As String
    Dim _AX_R_OLD As String
    Dim _PRISM_R_OLD As String
    Dim _VA_R_OLD As String
    Dim _ADD_R_OLD As String

    Dim _OrderPower As String
    Dim _Remarks As String

    ''' <summary>
    ''' These flags are Integer, not Boolean, so each defaults to 0.
    ''' </summary>
    Dim _DistantOnly As Integer
    Dim _ReadingOnly As Integer
    Dim _ReservedOnly As Integer
    Dim _Both As Integer

    Dim _Supplier As String
    Dim _OrderDate As String
    Dim _OrderBy As String


    Dim _FRAMECode As String
    Dim _LENSECode As String
    Dim _ContactLensesCode As String
    Dim _FRAME As String
    Dim _LENSE As String
    Dim _Remarks2 As String
    Dim _ContactLenses As String
    Dim _Remarks3 As String
    Dim _Remarks4 As String
    Dim _PD As String
    Dim _NPD As String
    Dim _PupillHeight_R As String
    Dim _PupillHeight_L As String
    Dim _SegmentHeight_R As String
    Dim _SegmentHeight_L As String
    Dim _Decentration_In As String
    Dim _Decentration_Out As String
    Dim _Other As String
    Dim _OwnFrame As Integer
    Dim _OwnLens As Integer
    Dim _CustomerOwnRisk As Integer

    ''' <summary>
    ''' Decimal keeps base-10 values exact: 0.1 plus 0.2 gives exactly 0.3, unlike Double.
    ''' </summary>
    Dim _PriceFrame As Decimal
    Dim _PriceLenses As Decimal
    Dim _PriceContactLenses As Decimal
    Dim _PriceTotal As Decimal
    Dim _PriceDeposit As Decimal
    Dim _PriceBalance As Decimal


    Dim _PrescribedBy As String
    Dim _AttendBy As String
    Dim _FollowOldPower As Integer
    Dim _DocPrescribed As Integer
    Dim _CalledBy As String


    Dim _DOC As String
    Dim _TTDate As Date
    Dim _CollectedOn As Date

    Dim _OtherCode As String
    Dim _PriceOther As Decimal
    Dim _OtherItem As String

End Class
