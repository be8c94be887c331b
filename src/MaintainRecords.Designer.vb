<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MaintainRecords
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCustomerName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceCategory = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceDesc = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceBy = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCaseStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colServiceCharge = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(79, 33)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Add"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(97, 12)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(79, 33)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(182, 12)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(79, 33)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(267, 12)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(79, 33)
        Me.btnRefresh.TabIndex = 3
        Me.btnRefresh.Text = "Refresh"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(709, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(776, 357)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colServiceCode, Me.colServiceDate, Me.colCustomerName, Me.colServiceCategory, Me.colServiceDesc, Me.colServiceBy, Me.colCaseStatus, Me.colServiceCharge})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colServiceCode
        '
        Me.colServiceCode.Caption = "Code"
        Me.colServiceCode.FieldName = "ServiceCode"
        Me.colServiceCode.Name = "colServiceCode"
        Me.colServiceCode.Visible = True
        Me.colServiceCode.VisibleIndex = 0
        Me.colServiceCode.Width = 90
        '
        'colServiceDate
        '
        Me.colServiceDate.Caption = "Date"
        Me.colServiceDate.FieldName = "ServiceDate"
        Me.colServiceDate.Name = "colServiceDate"
        Me.colServiceDate.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colServiceDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colServiceDate.Visible = True
        Me.colServiceDate.VisibleIndex = 1
        Me.colServiceDate.Width = 90
        '
        'colCustomerName
        '
        Me.colCustomerName.Caption = "Customer"
        Me.colCustomerName.FieldName = "CustomerName"
        Me.colCustomerName.Name = "colCustomerName"
        Me.colCustomerName.Visible = True
        Me.colCustomerName.VisibleIndex = 2
        Me.colCustomerName.Width = 160
        '
        'colServiceCategory
        '
        Me.colServiceCategory.Caption = "Category"
        Me.colServiceCategory.FieldName = "ServiceCategory"
        Me.colServiceCategory.Name = "colServiceCategory"
        Me.colServiceCategory.Visible = True
        Me.colServiceCategory.VisibleIndex = 3
        Me.colServiceCategory.Width = 100
        '
        'colServiceDesc
        '
        Me.colServiceDesc.Caption = "Description"
        Me.colServiceDesc.FieldName = "ServiceDesc"
        Me.colServiceDesc.Name = "colServiceDesc"
        Me.colServiceDesc.Visible = True
        Me.colServiceDesc.VisibleIndex = 4
        Me.colServiceDesc.Width = 200
        '
        'colServiceBy
        '
        Me.colServiceBy.Caption = "Service By"
        Me.colServiceBy.FieldName = "ServiceBy"
        Me.colServiceBy.Name = "colServiceBy"
        Me.colServiceBy.Visible = True
        Me.colServiceBy.VisibleIndex = 5
        Me.colServiceBy.Width = 90
        '
        'colCaseStatus
        '
        Me.colCaseStatus.Caption = "Status"
        Me.colCaseStatus.FieldName = "CaseStatus"
        Me.colCaseStatus.Name = "colCaseStatus"
        Me.colCaseStatus.Visible = True
        Me.colCaseStatus.VisibleIndex = 6
        Me.colCaseStatus.Width = 80
        '
        'colServiceCharge
        '
        Me.colServiceCharge.Caption = "Charge"
        Me.colServiceCharge.FieldName = "ServiceCharge"
        Me.colServiceCharge.Name = "colServiceCharge"
        Me.colServiceCharge.DisplayFormat.FormatString = "n2"
        Me.colServiceCharge.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colServiceCharge.Visible = True
        Me.colServiceCharge.VisibleIndex = 7
        Me.colServiceCharge.Width = 80
        '
        'MaintainRecords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 420)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "MaintainRecords"
        Me.Text = "Maintenance Records"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomerName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceCategory As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceDesc As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceBy As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCaseStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colServiceCharge As DevExpress.XtraGrid.Columns.GridColumn
End Class
