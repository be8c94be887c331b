' Declares the designer-side half of a DevExpress cash bill form: the editor, grid-column, tab,
' menu and validation controls, a Dispose override, and the form-level state. This state is the
' data helper objects, master and detail DataTables with temporary counterparts, and public
' Action, ID, MasterCode and Cancelled values. Every field here is declared without an
' initializer, so the state only becomes usable once other members of the partial class assign it.
' Because the class is partial, its fields and WithEvents controls are shared with every other
' part of CASHBILL.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors.Repository

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CASHBILL
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so the components container is
        ' released only then and never from the finalizer path; components stays Nothing when the
        ' designer added nothing that needs a container, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call must run whether or not components existed, because it is what releases
        ' the form's window handle and child controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of the class bind to these controls, and
    ''' assigning a new object to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' A DXValidationProvider keeps validation rules per editor control and shows error icons next
    ''' to editors that fail them.
    ''' </summary>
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
    ''' This is the classic WinForms ContextMenu with MenuItem children, not a DevExpress popup, so
    ''' its items raise the standard MenuItem Click event.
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
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReceiveCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblItemBrand As System.Windows.Forms.Label
    Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents btnRefreshCustomerAndItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnShowMore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtDiscountRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnNewCashBill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtPaymentInfo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtGSTType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_TotalIncGST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtRoundingAdj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' These Public fields are plain fields, readable and writable by any code holding the form,
    ''' and raise no notification when changed.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    ''' <summary>
    ''' Cancelled is an Integer, so it starts at 0 until assigned.
    ''' </summary>
    Public Cancelled As Integer
    ''' <summary>
    ''' Dim at class level makes these fields Private; each helper reference starts as Nothing, so
    ''' members that call them must run after they are assigned.
    ''' </summary>
    Dim daItem As clsItem
    Dim daSales As clsSales
    Dim daCode As clsCode
    Dim daMember As clsMemberFunc
    Dim daCompanyProfile As clsCompanyProfile
    Dim daCustomer As clsCustomer
    ''' <summary>
    ''' The DataTable references also start as Nothing.
    ''' </summary>
    Dim dtMaster As DataTable
    Dim dtDetail As DataTable
    Dim dtTempDetail As DataTable
    Dim dtTempMaster As DataTable
    Dim Filename As String
    ''' <summary>
    ''' Unlike the other tables, dtPax and dtOrder are Public, so outside code may read or replace
    ''' them.
    ''' </summary>
    Public dtPax As DataTable
    Public dtOrder As DataTable
    Dim Gap As Integer
    Dim daGST As clsGST

End Class
