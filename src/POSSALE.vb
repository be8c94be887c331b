' Declares the controls of a point-of-sale entry form built on a DevExpress XtraForm, plus three
' public fields, and releases the form's component container on disposal. The SqlClient import
' adds no behaviour in this declaration.
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class POSSALE
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not during finalization. The field
        ' stays Nothing when no component needed the container, so the null check is required.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup runs on both paths, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of the class attach handlers with Handles clauses. Friend access
    ''' lets other code in the same assembly reach these controls.
    ''' </summary>
    Friend WithEvents btnItem09 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem08 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblItemID As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtQuantity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUnitPrice As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSubTotal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddToList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSelectedItem As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboSalesPerson As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemButtonEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    ''' <summary>
    ''' CheckButton controls keep a pressed or released state, unlike the SimpleButton controls
    ''' above.
    ''' </summary>
    Friend WithEvents chkCreditCard As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkCash As DevExpress.XtraEditors.CheckButton
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkOther As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkCredit As DevExpress.XtraEditors.CheckButton
    Friend WithEvents txtDiscountRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn_TotalAmountGST As DevExpress.XtraGrid.Columns.GridColumn
    ''' <summary>
    ''' Standard WinForms buttons sit alongside the DevExpress controls, so their events and styling
    ''' follow the plain WinForms model.
    ''' </summary>
    Friend WithEvents btnF2 As System.Windows.Forms.Button
    Friend WithEvents btnF3 As System.Windows.Forms.Button
    Friend WithEvents btnF4 As System.Windows.Forms.Button
    Friend WithEvents btnF5 As System.Windows.Forms.Button
    Friend WithEvents btnF6 As System.Windows.Forms.Button
    Friend WithEvents btnF12 As System.Windows.Forms.Button
    Friend WithEvents btnDEL As System.Windows.Forms.Button
    ''' <summary>
    ''' A classic ContextMenu holding two MenuItem entries.
    ''' </summary>
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuSaveLayout As System.Windows.Forms.MenuItem
    Friend WithEvents mnuLoadDefault As System.Windows.Forms.MenuItem

    ''' <summary>
    ''' These are plain public fields, so any code holding the form can set them. Until assigned,
    ''' Action and MasterCode are Nothing and ID is 0.
    ''' </summary>
    Public Action As String
    Public ID As Integer
    Public MasterCode As String
End Class
