' Declares the fields of a DevExpress XtraForm, split across partial class parts. These are helper
' objects for items, sales, codes, members, company profile, customers and GST, plus empty
' DataTables for master, detail and temporary copies, an XML file path, and the form's controls.
' All field initializers run when an instance is built, before the constructor body calls
' InitializeComponent. Controls stay Nothing until that call assigns them.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class QUOTATION
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One declaration for two fields, so both are String and start as Nothing; being Public, code
    ''' outside the form can set them.
    ''' </summary>
    Public Action, MasterCode As String
    ''' <summary>
    ''' Both are Integer and start at 0 unless a caller or other code assigns them.
    ''' </summary>
    Public Cancelled, ID As Integer
    ''' <summary>
    ''' Each form instance gets its own helper object, created during construction, so two open
    ''' forms share none of these instances.
    ''' </summary>
    Dim daItem As New clsItem
    Dim daSales As New clsSales
    Dim daCode As New clsCode
    Dim daMember As New clsMemberFunc
    Dim daCompanyProfile As New clsCompanyProfile
    Dim daCustomer As New clsCustomer
    ''' <summary>
    ''' These four tables start with no columns and no rows, so code must fill or shape them before
    ''' reading any column by name.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable
    ''' <summary>
    ''' An absolute path fixed at compile time, identical for every instance and machine.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\QUOTATION.xml"
    ''' <summary>
    ''' Public, unlike the other tables, so code outside the form can fill or read it directly.
    ''' </summary>
    Public dtPax As New DataTable
    Public dtOrder As New DataTable

#Region "GST"
    ''' <summary>
    ''' The region only groups the text in the editor and has no effect on how the field is compiled
    ''' or initialized.
    ''' </summary>
    Dim daGST As New clsGST
#End Region

    ''' <summary>
    ''' Field initializers have already run by this point; handlers or code that touch controls must
    ''' wait until InitializeComponent returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' When disposing is False, managed components are not touched; components may be Nothing
        ' if nothing was added to the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base form always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach through Handles clauses, and reassigning the field moves
    ''' those handlers to the new control.
    ''' </summary>
    Friend WithEvents btnNewItem As DevExpress.XtraEditors.SimpleButton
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
    Friend WithEvents lblOrderNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOrderNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtCourierNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    ''' <summary>
    ''' Despite its name, this is a TextEdit editor rather than a LabelControl.
    ''' </summary>
    Friend WithEvents lblNetTotal2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadDefault As System.Windows.Forms.MenuItem
    Friend WithEvents btnRefreshCustomerAndItems As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemark1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemark2 As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents cboTerm As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnShowMore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRevision As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemark3 As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRecalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn13 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_SubTotalIncGST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtGSTType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRoundingAdj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
End Class
