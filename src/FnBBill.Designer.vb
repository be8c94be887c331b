<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FnBBill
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
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFrom = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateTo = New DevExpress.XtraEditors.DateEdit
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton
        Me.btnCloseBill = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMasterCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTTDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCustomerName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colNetAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colReceivedAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colClosed = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCustomerID = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "From"
        '
        'cboDateFrom
        '
        Me.cboDateFrom.EditValue = Nothing
        Me.cboDateFrom.Location = New System.Drawing.Point(45, 17)
        Me.cboDateFrom.Name = "cboDateFrom"
        Me.cboDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFrom.Size = New System.Drawing.Size(110, 20)
        Me.cboDateFrom.TabIndex = 1
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(165, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl2.TabIndex = 2
        Me.LabelControl2.Text = "To"
        '
        'cboDateTo
        '
        Me.cboDateTo.EditValue = Nothing
        Me.cboDateTo.Location = New System.Drawing.Point(190, 17)
        Me.cboDateTo.Name = "cboDateTo"
        Me.cboDateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateTo.Size = New System.Drawing.Size(110, 20)
        Me.cboDateTo.TabIndex = 3
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(310, 10)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(79, 33)
        Me.btnRefresh.TabIndex = 4
        Me.btnRefresh.Text = "Refresh"
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(395, 10)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(79, 33)
        Me.btnOpen.TabIndex = 5
        Me.btnOpen.Text = "Open"
        '
        'btnCloseBill
        '
        Me.btnCloseBill.Location = New System.Drawing.Point(480, 10)
        Me.btnCloseBill.Name = "btnCloseBill"
        Me.btnCloseBill.Size = New System.Drawing.Size(79, 33)
        Me.btnCloseBill.TabIndex = 6
        Me.btnCloseBill.Text = "Close Bill"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(709, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "Close"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(776, 397)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colMasterCode, Me.colTTDate, Me.colTableNo, Me.colCustomerName, Me.colNetAmount, Me.colReceivedAmount, Me.colClosed, Me.colCustomerID})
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
        'colMasterCode
        '
        Me.colMasterCode.Caption = "Bill No"
        Me.colMasterCode.FieldName = "MasterCode"
        Me.colMasterCode.Name = "colMasterCode"
        Me.colMasterCode.Visible = True
        Me.colMasterCode.VisibleIndex = 0
        Me.colMasterCode.Width = 100
        '
        'colTTDate
        '
        Me.colTTDate.Caption = "Date"
        Me.colTTDate.FieldName = "TTDate"
        Me.colTTDate.Name = "colTTDate"
        Me.colTTDate.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTTDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colTTDate.Visible = True
        Me.colTTDate.VisibleIndex = 1
        Me.colTTDate.Width = 90
        '
        'colTableNo
        '
        Me.colTableNo.Caption = "Table No"
        Me.colTableNo.FieldName = "TableNo"
        Me.colTableNo.Name = "colTableNo"
        Me.colTableNo.Visible = True
        Me.colTableNo.VisibleIndex = 2
        Me.colTableNo.Width = 80
        '
        'colCustomerName
        '
        Me.colCustomerName.Caption = "Customer"
        Me.colCustomerName.FieldName = "CustomerName"
        Me.colCustomerName.Name = "colCustomerName"
        Me.colCustomerName.Visible = True
        Me.colCustomerName.VisibleIndex = 3
        Me.colCustomerName.Width = 160
        '
        'colNetAmount
        '
        Me.colNetAmount.Caption = "Amount"
        Me.colNetAmount.FieldName = "NetAmount"
        Me.colNetAmount.Name = "colNetAmount"
        Me.colNetAmount.DisplayFormat.FormatString = "n2"
        Me.colNetAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colNetAmount.Visible = True
        Me.colNetAmount.VisibleIndex = 4
        Me.colNetAmount.Width = 90
        '
        'colReceivedAmount
        '
        Me.colReceivedAmount.Caption = "Received"
        Me.colReceivedAmount.FieldName = "ReceivedAmount"
        Me.colReceivedAmount.Name = "colReceivedAmount"
        Me.colReceivedAmount.DisplayFormat.FormatString = "n2"
        Me.colReceivedAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colReceivedAmount.Visible = True
        Me.colReceivedAmount.VisibleIndex = 5
        Me.colReceivedAmount.Width = 90
        '
        'colClosed
        '
        Me.colClosed.Caption = "Closed"
        Me.colClosed.FieldName = "TransferToCBIV"
        Me.colClosed.Name = "colClosed"
        Me.colClosed.Visible = True
        Me.colClosed.VisibleIndex = 6
        Me.colClosed.Width = 60
        '
        'colCustomerID
        '
        Me.colCustomerID.Caption = "CustomerID"
        Me.colCustomerID.FieldName = "CustomerID"
        Me.colCustomerID.Name = "colCustomerID"
        '
        'FnBBill
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 460)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.cboDateFrom)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cboDateTo)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnCloseBill)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "FnBBill"
        Me.Text = "All Bill"
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCloseBill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMasterCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTTDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomerName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colNetAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colReceivedAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClosed As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCustomerID As DevExpress.XtraGrid.Columns.GridColumn
End Class
