' Partial designer half of a DevExpress form class. The constructor builds the designer layout,
' and Dispose releases the designer's component container before handing off to the base form. The
' file also declares the form's controls and its working state: public fields for callers,
' data-access helper objects, in-memory DataTables and a fixed layout file path.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RMARepair
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Until InitializeComponent runs, every WithEvents control field below is still Nothing, so
    ''' nothing should touch the controls before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True, meaning a Dispose call rather
        ' than finalization. The Nothing check covers a form whose designer never created a
        ' container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both the True and False paths, so the form's own resources are
        ' released either way.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any Handles clause bound to them follows the field:
    ''' assigning a new control moves the handlers to it.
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
    ''' <summary>
    ''' These are classic Windows Forms menu types, not DevExpress controls, so they use the older
    ''' ContextMenu API.
    ''' </summary>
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
    ''' These public fields start as Nothing or 0 until assigned. In VB, comparing Action to "" with
    ''' = is True while it is still Nothing.
    ''' </summary>
    Public Action As String
    Public ID As Int32
    Public MasterCode As String
    Public Cancelled As Integer

    ''' <summary>
    ''' Field initializers run before the constructor body, so each form instance gets its own
    ''' helper objects before InitializeComponent is called.
    ''' </summary>
    Dim daItem As New clsItem
    Dim daRMA As New clsRMA
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer
    ''' <summary>
    ''' These tables start with no columns and no rows; anything that reads them assumes a schema
    ''' has been loaded first.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable
    ''' <summary>
    ''' The path is absolute rather than built from the install location, so every machine uses the
    ''' same file location.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\RMARepair.xml"

    ''' <summary>
    ''' Unlike the private tables above, these two are public, so code outside the form can read
    ''' them or replace them outright.
    ''' </summary>
    Public dtPax As New DataTable
    Public dtOrder As New DataTable
    Dim Gap As Integer = 10

End Class
