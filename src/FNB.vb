' Declares a DevExpress XtraForm: grid columns, editors, labels, buttons and panels declared
' WithEvents, plus helper objects created with the form and plain fields for category, table,
' action and paging state. The constructor builds the controls through InitializeComponent, and
' Dispose releases the designer container before the base form. Public fields such as Action,
' TableNo, TableID, OrderCategory and dtTable can be assigned by any caller holding the form
' instance. PageNo and TotalPageNo are private to the class.
Imports DevExpress.XtraGrid
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, when disposing is True. When
        ' the call comes from a finalizer, managed objects must not be touched. A form without
        ' designer components leaves components as Nothing, so the Nothing check prevents a
        ' NullReferenceException.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not the container was disposed, so the form's own handle
        ' and child controls are released in every case.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a new control to one of these fields moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents txtCustomer As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnPay As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDiscount As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPark As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton41 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblCustomerName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnAddNOte As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTOPay As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblSubTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_Item As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_SubTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents txtBarcode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemHyperLinkEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemHyperLinkEdit
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnQty As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPageNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPageNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDesc As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtMaxPageNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtNote As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents PanelBackground As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents lblGST As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblRounded As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnNextCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrevious As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Field initializers run when the form is constructed, before the constructor body. Each form
    ''' instance therefore gets its own helper objects, which live as long as the form.
    ''' </summary>
    Dim daItem As New clsItem
    Dim daCustomer As New clsMemberFunc
    Dim CategoryID As Integer

    ''' <summary>
    ''' Both tables start empty rather than Nothing, so their Rows and Columns can be read before
    ''' any data is loaded.
    ''' </summary>
    Dim dtDetail As New DataTable
    Dim dtCustomer As New DataTable

    Public OrderCategory As String
    Public dtTable As DataTable
    Public Category As String
    Dim daSales As New clsSales
    Dim daCode As New clsCode
    Dim daTable As New clsTable
    Public Action As String
    Public TableNo As String
    Public TableID As Integer
    ''' <summary>
    ''' Both paging fields are zero until assigned. PageNo is an Integer, but TotalPageNo is a
    ''' Double and keeps any fractional value given to it.
    ''' </summary>
    Private PageNo As Integer
    Private TotalPageNo As Double

    ''' <summary>
    ''' InitializeComponent must run here before anything else uses the controls, because it is what
    ''' fills the control fields declared above.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
