<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Redemption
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
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit
        Me.btnSearchMember = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtPoint = New DevExpress.XtraEditors.TextEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItemName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPoint = New DevExpress.XtraGrid.Columns.GridColumn
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.btnRedeem = New DevExpress.XtraEditors.SimpleButton
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRedemCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTTDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colItemName2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colQty = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPoint2 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(90, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Member Card No"
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.Location = New System.Drawing.Point(110, 12)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Size = New System.Drawing.Size(180, 20)
        Me.txtMemberCardNo.TabIndex = 1
        '
        'btnSearchMember
        '
        Me.btnSearchMember.Location = New System.Drawing.Point(300, 5)
        Me.btnSearchMember.Name = "btnSearchMember"
        Me.btnSearchMember.Size = New System.Drawing.Size(79, 33)
        Me.btnSearchMember.TabIndex = 2
        Me.btnSearchMember.Text = "Search"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(609, 5)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 45)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 4
        Me.LabelControl2.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 42)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 20)
        Me.txtName.TabIndex = 5
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(380, 45)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl3.TabIndex = 6
        Me.LabelControl3.Text = "Point"
        '
        'txtPoint
        '
        Me.txtPoint.Location = New System.Drawing.Point(420, 42)
        Me.txtPoint.Name = "txtPoint"
        Me.txtPoint.Size = New System.Drawing.Size(100, 20)
        Me.txtPoint.TabIndex = 7
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 72)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(676, 200)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colItemName, Me.colPoint})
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
        'colItemName
        '
        Me.colItemName.Caption = "Item Name"
        Me.colItemName.FieldName = "ItemName"
        Me.colItemName.Name = "colItemName"
        Me.colItemName.Visible = True
        Me.colItemName.VisibleIndex = 0
        Me.colItemName.Width = 300
        '
        'colPoint
        '
        Me.colPoint.Caption = "Point"
        Me.colPoint.FieldName = "Point"
        Me.colPoint.Name = "colPoint"
        Me.colPoint.Visible = True
        Me.colPoint.VisibleIndex = 1
        Me.colPoint.Width = 100
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 285)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 9
        Me.LabelControl4.Text = "Quantity"
        '
        'txtQty
        '
        Me.txtQty.Location = New System.Drawing.Point(110, 282)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(80, 20)
        Me.txtQty.TabIndex = 10
        '
        'btnRedeem
        '
        Me.btnRedeem.Location = New System.Drawing.Point(200, 275)
        Me.btnRedeem.Name = "btnRedeem"
        Me.btnRedeem.Size = New System.Drawing.Size(79, 33)
        Me.btnRedeem.TabIndex = 11
        Me.btnRedeem.Text = "Redeem"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(300, 285)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(300, 13)
        Me.lblStatus.TabIndex = 12
        Me.lblStatus.Text = ""
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(12, 318)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(676, 190)
        Me.GridControl2.TabIndex = 13
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRedemCode, Me.colTTDate, Me.colItemName2, Me.colQty, Me.colPoint2})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colRedemCode
        '
        Me.colRedemCode.Caption = "Code"
        Me.colRedemCode.FieldName = "RedemCode"
        Me.colRedemCode.Name = "colRedemCode"
        Me.colRedemCode.Visible = True
        Me.colRedemCode.VisibleIndex = 0
        Me.colRedemCode.Width = 100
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
        Me.colTTDate.Width = 100
        '
        'colItemName2
        '
        Me.colItemName2.Caption = "Item Name"
        Me.colItemName2.FieldName = "ItemName"
        Me.colItemName2.Name = "colItemName2"
        Me.colItemName2.Visible = True
        Me.colItemName2.VisibleIndex = 2
        Me.colItemName2.Width = 250
        '
        'colQty
        '
        Me.colQty.Caption = "Qty"
        Me.colQty.FieldName = "Qty"
        Me.colQty.Name = "colQty"
        Me.colQty.Visible = True
        Me.colQty.VisibleIndex = 3
        Me.colQty.Width = 60
        '
        'colPoint2
        '
        Me.colPoint2.Caption = "Point"
        Me.colPoint2.FieldName = "Point"
        Me.colPoint2.Name = "colPoint2"
        Me.colPoint2.Visible = True
        Me.colPoint2.VisibleIndex = 4
        Me.colPoint2.Width = 80
        '
        'Redemption
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 520)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.btnSearchMember)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtPoint)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtQty)
        Me.Controls.Add(Me.btnRedeem)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GridControl2)
        Me.Name = "Redemption"
        Me.Text = "Redemption"
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPoint.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMemberCardNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnSearchMember As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPoint As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPoint As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtQty As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRedeem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRedemCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTTDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItemName2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQty As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPoint2 As DevExpress.XtraGrid.Columns.GridColumn
End Class
