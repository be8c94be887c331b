' Designer half of a DevExpress form class: it declares the form's editors, buttons, grid columns
' and menu items, and the fields the rest of the class shares. Dispose tears down the designer's
' component container before the base form cleans up. The constructor calls InitializeComponent,
' so the controls are built as part of construction. Field initializers for the data helper
' objects and tables run before that call, so each form instance starts with its own objects and
' empty tables.
Imports Microsoft.VisualBasic
Imports System
Imports System.Resources
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RMAReplace
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the explicit Dispose path releases the container; on the finalizer path (disposing
        ' False) managed objects are left alone. The Nothing check covers a form whose designer
        ' created no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes last so the form's own handle and controls are released after the
        ' owned components.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class attach handlers to these controls with
    ''' Handles clauses.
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
    ''' These are public fields rather than properties, so any caller can set or read them directly;
    ''' Cancelled is an Integer, not a Boolean.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    Public Cancelled As Integer
    ''' <summary>
    ''' Each form instance creates its own helper objects when the form is constructed.
    ''' </summary>
    Dim daItem As New clsItem
    Dim daRMA As New clsRMA_Replace
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer

    ''' <summary>
    ''' With As New on a multi-name Dim, Visual Basic gives each of the four names its own separate
    ''' empty DataTable, not one shared table.
    ''' </summary>
    Dim dtMaster, dtDetail, dtTempDetail, dtTempMaster As New DataTable
    ''' <summary>
    ''' Absolute path fixed at construction, so it is the same for every instance and every machine.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\RMAReplace.xml"
    ''' <summary>
    ''' Each of these starts as an empty table rather than Nothing, so code can use it before
    ''' anything is assigned.
    ''' </summary>
    Public dtPax As New DataTable
    Public dtOrder As New DataTable
    ''' <summary>
    ''' Starts at 10.
    ''' </summary>
    Dim Gap As Integer = 10

    ''' <summary>
    ''' InitializeComponent must run before any control field is touched, because until then those
    ''' fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
