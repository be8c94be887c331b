<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableList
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
        Me.btnOpen = New DevExpress.XtraEditors.SimpleButton
        Me.btnRefresh = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCurrentPax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMaxPax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.lblTableNo = New DevExpress.XtraEditors.LabelControl
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit
        Me.btnCheckIn = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colPaxID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMemberCardNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMemberName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCheckInTime = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboItem = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.btnAddItem = New DevExpress.XtraEditors.SimpleButton
        Me.btnDeleteItem = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl3 = New DevExpress.XtraGrid.GridControl
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colOrderID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItemName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItemQty = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colUnitPrice = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSubTotal = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.lblTotal = New DevExpress.XtraEditors.LabelControl
        Me.btnBill = New DevExpress.XtraEditors.SimpleButton
        Me.btnCancelTable = New DevExpress.XtraEditors.SimpleButton
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOpen
        '
        Me.btnOpen.Location = New System.Drawing.Point(12, 12)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(79, 33)
        Me.btnOpen.TabIndex = 0
        Me.btnOpen.Text = "Open"
        '
        'btnRefresh
        '
        Me.btnRefresh.Location = New System.Drawing.Point(97, 12)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(79, 33)
        Me.btnRefresh.TabIndex = 1
        Me.btnRefresh.Text = "Refresh"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(809, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(330, 497)
        Me.GridControl1.TabIndex = 3
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTableNo, Me.colTableStatus, Me.colCurrentPax, Me.colMaxPax})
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
        'colTableNo
        '
        Me.colTableNo.Caption = "Table No"
        Me.colTableNo.FieldName = "TableNo"
        Me.colTableNo.Name = "colTableNo"
        Me.colTableNo.Visible = True
        Me.colTableNo.VisibleIndex = 0
        Me.colTableNo.Width = 80
        '
        'colTableStatus
        '
        Me.colTableStatus.Caption = "Status"
        Me.colTableStatus.FieldName = "TableStatus"
        Me.colTableStatus.Name = "colTableStatus"
        Me.colTableStatus.Visible = True
        Me.colTableStatus.VisibleIndex = 1
        Me.colTableStatus.Width = 70
        '
        'colCurrentPax
        '
        Me.colCurrentPax.Caption = "Pax"
        Me.colCurrentPax.FieldName = "CurrentPax"
        Me.colCurrentPax.Name = "colCurrentPax"
        Me.colCurrentPax.Visible = True
        Me.colCurrentPax.VisibleIndex = 2
        Me.colCurrentPax.Width = 50
        '
        'colMaxPax
        '
        Me.colMaxPax.Caption = "Max Pax"
        Me.colMaxPax.FieldName = "MaxPax"
        Me.colMaxPax.Name = "colMaxPax"
        Me.colMaxPax.Visible = True
        Me.colMaxPax.VisibleIndex = 3
        Me.colMaxPax.Width = 60
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(355, 60)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "Table :"
        '
        'lblTableNo
        '
        Me.lblTableNo.Location = New System.Drawing.Point(400, 60)
        Me.lblTableNo.Name = "lblTableNo"
        Me.lblTableNo.Size = New System.Drawing.Size(120, 13)
        Me.lblTableNo.TabIndex = 5
        Me.lblTableNo.Text = ""
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(530, 60)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(200, 13)
        Me.lblStatus.TabIndex = 6
        Me.lblStatus.Text = ""
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(355, 88)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Member Card No"
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.Location = New System.Drawing.Point(450, 85)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Size = New System.Drawing.Size(150, 20)
        Me.txtMemberCardNo.TabIndex = 8
        '
        'btnCheckIn
        '
        Me.btnCheckIn.Location = New System.Drawing.Point(610, 78)
        Me.btnCheckIn.Name = "btnCheckIn"
        Me.btnCheckIn.Size = New System.Drawing.Size(79, 33)
        Me.btnCheckIn.TabIndex = 9
        Me.btnCheckIn.Text = "Check In"
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(355, 118)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(533, 120)
        Me.GridControl2.TabIndex = 10
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colPaxID, Me.colMemberCardNo, Me.colMemberName, Me.colCheckInTime})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colPaxID
        '
        Me.colPaxID.Caption = "ID"
        Me.colPaxID.FieldName = "ID"
        Me.colPaxID.Name = "colPaxID"
        '
        'colMemberCardNo
        '
        Me.colMemberCardNo.Caption = "Card No"
        Me.colMemberCardNo.FieldName = "MemberCardNo"
        Me.colMemberCardNo.Name = "colMemberCardNo"
        Me.colMemberCardNo.Visible = True
        Me.colMemberCardNo.VisibleIndex = 0
        Me.colMemberCardNo.Width = 120
        '
        'colMemberName
        '
        Me.colMemberName.Caption = "Name"
        Me.colMemberName.FieldName = "MemberName"
        Me.colMemberName.Name = "colMemberName"
        Me.colMemberName.Visible = True
        Me.colMemberName.VisibleIndex = 1
        Me.colMemberName.Width = 200
        '
        'colCheckInTime
        '
        Me.colCheckInTime.Caption = "Check In"
        Me.colCheckInTime.FieldName = "CheckInTime"
        Me.colCheckInTime.Name = "colCheckInTime"
        Me.colCheckInTime.Visible = True
        Me.colCheckInTime.VisibleIndex = 2
        Me.colCheckInTime.Width = 120
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(355, 255)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl3.TabIndex = 11
        Me.LabelControl3.Text = "Item"
        '
        'cboItem
        '
        Me.cboItem.Location = New System.Drawing.Point(400, 252)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboItem.Properties.NullText = ""
        Me.cboItem.Size = New System.Drawing.Size(250, 20)
        Me.cboItem.TabIndex = 12
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(660, 255)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl4.TabIndex = 13
        Me.LabelControl4.Text = "Qty"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(690, 252)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(50, 20)
        Me.txtQty.TabIndex = 14
        '
        'btnAddItem
        '
        Me.btnAddItem.Location = New System.Drawing.Point(750, 245)
        Me.btnAddItem.Name = "btnAddItem"
        Me.btnAddItem.Size = New System.Drawing.Size(79, 33)
        Me.btnAddItem.TabIndex = 15
        Me.btnAddItem.Text = "Add"
        '
        'btnDeleteItem
        '
        Me.btnDeleteItem.Location = New System.Drawing.Point(750, 285)
        Me.btnDeleteItem.Name = "btnDeleteItem"
        Me.btnDeleteItem.Size = New System.Drawing.Size(79, 33)
        Me.btnDeleteItem.TabIndex = 16
        Me.btnDeleteItem.Text = "Delete"
        '
        'GridControl3
        '
        Me.GridControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl3.Location = New System.Drawing.Point(355, 325)
        Me.GridControl3.MainView = Me.GridView3
        Me.GridControl3.Name = "GridControl3"
        Me.GridControl3.Size = New System.Drawing.Size(388, 223)
        Me.GridControl3.TabIndex = 17
        Me.GridControl3.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colOrderID, Me.colItemName, Me.colItemQty, Me.colUnitPrice, Me.colSubTotal})
        Me.GridView3.GridControl = Me.GridControl3
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colOrderID
        '
        Me.colOrderID.Caption = "ID"
        Me.colOrderID.FieldName = "ID"
        Me.colOrderID.Name = "colOrderID"
        '
        'colItemName
        '
        Me.colItemName.Caption = "Item Name"
        Me.colItemName.FieldName = "ItemName"
        Me.colItemName.Name = "colItemName"
        Me.colItemName.Visible = True
        Me.colItemName.VisibleIndex = 0
        Me.colItemName.Width = 170
        '
        'colItemQty
        '
        Me.colItemQty.Caption = "Qty"
        Me.colItemQty.FieldName = "ItemQty"
        Me.colItemQty.Name = "colItemQty"
        Me.colItemQty.Visible = True
        Me.colItemQty.VisibleIndex = 1
        Me.colItemQty.Width = 50
        '
        'colUnitPrice
        '
        Me.colUnitPrice.Caption = "Price"
        Me.colUnitPrice.FieldName = "UnitPrice"
        Me.colUnitPrice.Name = "colUnitPrice"
        Me.colUnitPrice.DisplayFormat.FormatString = "n2"
        Me.colUnitPrice.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colUnitPrice.Visible = True
        Me.colUnitPrice.VisibleIndex = 2
        Me.colUnitPrice.Width = 70
        '
        'colSubTotal
        '
        Me.colSubTotal.Caption = "Sub Total"
        Me.colSubTotal.FieldName = "SubTotal"
        Me.colSubTotal.Name = "colSubTotal"
        Me.colSubTotal.DisplayFormat.FormatString = "n2"
        Me.colSubTotal.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colSubTotal.Visible = True
        Me.colSubTotal.VisibleIndex = 3
        Me.colSubTotal.Width = 80
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(750, 335)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl5.TabIndex = 18
        Me.LabelControl5.Text = "Total"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(750, 355)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(120, 13)
        Me.lblTotal.TabIndex = 19
        Me.lblTotal.Text = "0.00"
        '
        'btnBill
        '
        Me.btnBill.Location = New System.Drawing.Point(750, 435)
        Me.btnBill.Name = "btnBill"
        Me.btnBill.Size = New System.Drawing.Size(138, 45)
        Me.btnBill.TabIndex = 20
        Me.btnBill.Text = "Bill"
        '
        'btnCancelTable
        '
        Me.btnCancelTable.Location = New System.Drawing.Point(750, 490)
        Me.btnCancelTable.Name = "btnCancelTable"
        Me.btnCancelTable.Size = New System.Drawing.Size(138, 33)
        Me.btnCancelTable.TabIndex = 21
        Me.btnCancelTable.Text = "Cancel Table"
        '
        'TableList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 560)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.lblTableNo)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.btnCheckIn)
        Me.Controls.Add(Me.GridControl2)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.cboItem)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.btnAddItem)
        Me.Controls.Add(Me.btnDeleteItem)
        Me.Controls.Add(Me.GridControl3)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnBill)
        Me.Controls.Add(Me.btnCancelTable)
        Me.Name = "TableList"
        Me.Text = "Table List"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnOpen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCurrentPax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaxPax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTableNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemberCardNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnCheckIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colPaxID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemberCardNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemberName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCheckInTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboItem As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl3 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colOrderID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemQty As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colUnitPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnBill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancelTable As DevExpress.XtraEditors.SimpleButton
End Class
