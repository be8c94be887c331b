' The INVOICE form class derives from the DevExpress XtraForm. It holds the designer's grid
' columns, editors, labels and panel, and public fields that outside code can set directly. It
' also creates data-helper objects and empty DataTables with each instance. The constructor builds
' the controls, and Dispose releases the designer's component container before the base form
' cleans up.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.DXErrorProvider
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class INVOICE
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GridColumn16 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn17 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cboPaymentReceivedDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lnkFullAmount As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents lblPaymentStatus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn14 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl30 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRemark3 As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents txtGSTType As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl31 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn18 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_TotalIncGST As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents txtRoundingAdj As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl32 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

#Region " Variable"
    ''' <summary>
    ''' These fields are Public, so code outside the form can read or assign them directly.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
    Public Cancelled As Integer
    ''' <summary>
    ''' Each helper is created along with the form instance and lives as long as it does.
    ''' </summary>
    Private daItem As New clsItem
    Private daSales As New clsSales
    Private daCode As New clsCode
    Private daMember As New clsMemberFunc
    Private daCompanyProfile As New clsCompanyProfile
    Private daCustomer As New clsCustomer

    ''' <summary>
    ''' Every table starts empty and belongs to this form instance alone.
    ''' </summary>
    Dim dtMaster As New DataTable
    Dim dtDetail As New DataTable
    Dim dtTempDetail As New DataTable
    Dim dtTempMaster As New DataTable

    ''' <summary>
    ''' This is a fixed absolute path, the same for every instance.
    ''' </summary>
    Dim Filename As String = "C:\Program Files\Common Files\SYVARO\INVOICE.xml"
    Public dtPax As New DataTable
    Public dtOrder As New DataTable
    Private Gap As Integer = 10
    Private daGST As New clsGST

#End Region

    ''' <summary>
    ''' InitializeComponent runs first so the WithEvents control fields exist before any other code
    ''' uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The check on components skips disposal when no container was created, so it never hits a
        ' Nothing reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether disposing is True or False, so the base form always releases its own
        ' resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
