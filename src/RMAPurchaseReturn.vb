' Declares part of a DevExpress form class: its constructor, its cleanup of the designer component
' container, and the WithEvents fields for its buttons, editors, grid columns, menu items and
' validation provider. It also holds the state the form keeps for its lifetime, namely one
' instance of each data-access helper, the master, detail and temporary tables, and public fields
' that other code can set or read directly.
Imports System.Data
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraReports
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RMAPurchaseReturn
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' InitializeComponent must run first so every WithEvents control field below exists, with its
    ''' handlers attached, before other code touches it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When called from a finalizer, disposing is False and managed components must not be
        ' touched; the Nothing check also covers a form that created no designer components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form always runs its own cleanup, whichever branch above was taken.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents rewires any Handles clauses each time one of these fields is assigned a new
    ''' control.
    ''' </summary>
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DxValidationProvider1 As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMasterCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSwapMember As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCredit As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkUseCredit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemberUseCredit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkOfficeUse As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents lblNetTotal2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadDefault As System.Windows.Forms.MenuItem
    Friend WithEvents btnF3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnF4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSearchItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBarcodeWithSerialNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkNoNeedStockControl As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtCourierNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrderNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblOrderNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCourierCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboSoldDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRepairRemark As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtContactNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtContactName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtBillNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' Each helper is created once with the form, so every method on this form works with the same
    ''' instances.
    ''' </summary>
    Dim daItem As New clsItem
    Dim daRMA As New clsPurchaseReturn
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer

    ''' <summary>
    ''' Plain public fields with no checks: an unset ID reads as 0, and the strings start as
    ''' Nothing.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    Public Cancelled As String


    ''' <summary>
    ''' Created empty at construction, so these are never Nothing, but they have no columns until
    ''' something fills them.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable

    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable

    ''' <summary>
    ''' Absolute path fixed at compile time rather than built from any runtime location.
    ''' </summary>
    Private Filename As String = "C:\Program Files\Common Files\SYVARO\RMAPurchaseReturn.xml"

    ''' <summary>
    ''' In Visual Basic, As New applies to each name in the list, so dtPax and dtOrder are two
    ''' separate empty tables.
    ''' </summary>
    Public dtPax, dtOrder As New DataTable

    ''' <summary>
    ''' Starts at 10 for every new instance of the form.
    ''' </summary>
    Dim Gap As Integer = 10

End Class
