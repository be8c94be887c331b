' Declares the designer-side half of a DevExpress XtraForm: the editors, grid columns, menus and
' tab pages it holds as fields, plus a Dispose override that releases the form's component
' container. It also exposes four plain public fields that callers can read or set directly. Since
' the class is Partial, its event handlers and logic live in other parts of the same class.
Imports System.Data.SqlClient
Imports System.Threading.Thread
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Views.Grid
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class LOANFORM
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose (disposing is True), never from
        ' the finalizer path, and only if the designer actually created it; a Nothing container is
        ' skipped.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call always runs, even when there is no container, so the form's handle and
        ' child controls are released in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls'
    ''' events, and Friend scope means any code in the same assembly can reach them.
    ''' </summary>
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCode As DevExpress.XtraEditors.TextEdit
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
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtReceiveCost As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblItemBrand As System.Windows.Forms.Label
    ''' <summary>
    ''' A repository item is an editor definition that grid columns can share rather than a
    ''' standalone control, so it is stored alongside the columns that can reference it.
    ''' </summary>
    Friend WithEvents RepositoryItemMemoExEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemMemoExEdit
    Friend WithEvents btnRefreshCustomerAndItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnShowMore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtDiscountRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ContextMenu2 As System.Windows.Forms.ContextMenu
    Friend WithEvents lnkTransferFromQuotation As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' The tab control and its two pages are declared together with the remark editors.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents txtRemark2 As DevExpress.XtraEditors.MemoExEdit

    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemark1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl

    ''' <summary>
    ''' These four public fields are neither WithEvents nor designer-managed, so they keep their
    ''' language defaults until a caller sets them: Action and MasterCode start as Nothing, and ID
    ''' starts as 0.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    ''' <summary>
    ''' Cancelled is an Integer rather than a Boolean, so it starts at 0.
    ''' </summary>
    Public Cancelled As Integer

End Class
