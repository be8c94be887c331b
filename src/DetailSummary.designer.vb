<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DetailSummary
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DetailSummary))
        Me.PivotGridControl1 = New DevExpress.XtraPivotGrid.PivotGridControl
        Me.PivotGridField1 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField2 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField3 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField11 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField4 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField5 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField6 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField7 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField8 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField9 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField10 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField12 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField13 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.PivotGridField14 = New DevExpress.XtraPivotGrid.PivotGridField
        Me.cboDateTo = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton
        Me.btnSHow = New DevExpress.XtraEditors.SimpleButton
        Me.cboDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PivotGridControl1
        '
        Me.PivotGridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PivotGridControl1.Fields.AddRange(New DevExpress.XtraPivotGrid.PivotGridField() {Me.PivotGridField1, Me.PivotGridField2, Me.PivotGridField3, Me.PivotGridField11, Me.PivotGridField4, Me.PivotGridField5, Me.PivotGridField6, Me.PivotGridField7, Me.PivotGridField8, Me.PivotGridField9, Me.PivotGridField10, Me.PivotGridField12, Me.PivotGridField13, Me.PivotGridField14})
        Me.PivotGridControl1.Location = New System.Drawing.Point(12, 38)
        Me.PivotGridControl1.Name = "PivotGridControl1"
        Me.PivotGridControl1.Size = New System.Drawing.Size(772, 397)
        Me.PivotGridControl1.TabIndex = 0
        '
        'PivotGridField1
        '
        Me.PivotGridField1.AreaIndex = 0
        Me.PivotGridField1.Caption = "Customer"
        Me.PivotGridField1.FieldName = "CustomerName"
        Me.PivotGridField1.Name = "PivotGridField1"
        Me.PivotGridField1.Width = 200
        '
        'PivotGridField2
        '
        Me.PivotGridField2.AreaIndex = 2
        Me.PivotGridField2.Caption = "Item"
        Me.PivotGridField2.FieldName = "ItemName"
        Me.PivotGridField2.Name = "PivotGridField2"
        Me.PivotGridField2.Width = 250
        '
        'PivotGridField3
        '
        Me.PivotGridField3.AreaIndex = 3
        Me.PivotGridField3.Caption = "Date (Montly)"
        Me.PivotGridField3.FieldName = "TTDate"
        Me.PivotGridField3.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateMonth
        Me.PivotGridField3.Name = "PivotGridField3"
        Me.PivotGridField3.UnboundFieldName = "PivotGridField3"
        Me.PivotGridField3.Width = 120
        '
        'PivotGridField11
        '
        Me.PivotGridField11.AreaIndex = 4
        Me.PivotGridField11.Caption = "Date (Weekday)"
        Me.PivotGridField11.FieldName = "TTDate"
        Me.PivotGridField11.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateDayOfWeek
        Me.PivotGridField11.Name = "PivotGridField11"
        Me.PivotGridField11.UnboundFieldName = "PivotGridField11"
        '
        'PivotGridField4
        '
        Me.PivotGridField4.Area = DevExpress.XtraPivotGrid.PivotArea.DataArea
        Me.PivotGridField4.AreaIndex = 0
        Me.PivotGridField4.Caption = "Sub Total"
        Me.PivotGridField4.FieldName = "SubTotal"
        Me.PivotGridField4.Name = "PivotGridField4"
        Me.PivotGridField4.Width = 120
        '
        'PivotGridField5
        '
        Me.PivotGridField5.AreaIndex = 5
        Me.PivotGridField5.Caption = "Quantity"
        Me.PivotGridField5.FieldName = "Quantity"
        Me.PivotGridField5.Name = "PivotGridField5"
        '
        'PivotGridField6
        '
        Me.PivotGridField6.AreaIndex = 7
        Me.PivotGridField6.Caption = "Commision"
        Me.PivotGridField6.FieldName = "Commision"
        Me.PivotGridField6.Name = "PivotGridField6"
        '
        'PivotGridField7
        '
        Me.PivotGridField7.AreaIndex = 9
        Me.PivotGridField7.Caption = "Profit"
        Me.PivotGridField7.FieldName = "Profit"
        Me.PivotGridField7.Name = "PivotGridField7"
        '
        'PivotGridField8
        '
        Me.PivotGridField8.AreaIndex = 1
        Me.PivotGridField8.Caption = "Discount"
        Me.PivotGridField8.FieldName = "Discount"
        Me.PivotGridField8.Name = "PivotGridField8"
        '
        'PivotGridField9
        '
        Me.PivotGridField9.AreaIndex = 10
        Me.PivotGridField9.Caption = "Item Category"
        Me.PivotGridField9.FieldName = "ItemCategory"
        Me.PivotGridField9.Name = "PivotGridField9"
        Me.PivotGridField9.Width = 160
        '
        'PivotGridField10
        '
        Me.PivotGridField10.AreaIndex = 11
        Me.PivotGridField10.Caption = "SalesPerson"
        Me.PivotGridField10.FieldName = "SalesPersonName"
        Me.PivotGridField10.Name = "PivotGridField10"
        Me.PivotGridField10.Width = 150
        '
        'PivotGridField12
        '
        Me.PivotGridField12.AreaIndex = 6
        Me.PivotGridField12.Caption = "Date (Quarter)"
        Me.PivotGridField12.FieldName = "TTDate"
        Me.PivotGridField12.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateQuarter
        Me.PivotGridField12.Name = "PivotGridField12"
        Me.PivotGridField12.UnboundFieldName = "PivotGridField12"
        '
        'PivotGridField13
        '
        Me.PivotGridField13.AreaIndex = 8
        Me.PivotGridField13.Caption = "Date (Yearly)"
        Me.PivotGridField13.FieldName = "TTDate"
        Me.PivotGridField13.GroupInterval = DevExpress.XtraPivotGrid.PivotGroupInterval.DateYear
        Me.PivotGridField13.Name = "PivotGridField13"
        Me.PivotGridField13.UnboundFieldName = "PivotGridField13"
        '
        'PivotGridField14
        '
        Me.PivotGridField14.AreaIndex = 12
        Me.PivotGridField14.Caption = "Item Brand"
        Me.PivotGridField14.FieldName = "ItemBrand"
        Me.PivotGridField14.Name = "PivotGridField14"
        '
        'cboDateTo
        '
        Me.cboDateTo.EditValue = Nothing
        Me.cboDateTo.Location = New System.Drawing.Point(193, 12)
        Me.cboDateTo.Name = "cboDateTo"
        Me.cboDateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboDateTo.Size = New System.Drawing.Size(100, 20)
        Me.cboDateTo.TabIndex = 25
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(175, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl2.TabIndex = 24
        Me.LabelControl2.Text = "To"
        '
        'btnExport
        '
        Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
        Me.btnExport.Location = New System.Drawing.Point(380, 10)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 23
        Me.btnExport.Text = "Export"
        '
        'btnSHow
        '
        Me.btnSHow.Image = CType(resources.GetObject("btnSHow.Image"), System.Drawing.Image)
        Me.btnSHow.Location = New System.Drawing.Point(299, 10)
        Me.btnSHow.Name = "btnSHow"
        Me.btnSHow.Size = New System.Drawing.Size(75, 23)
        Me.btnSHow.TabIndex = 22
        Me.btnSHow.Text = "Show"
        '
        'cboDate
        '
        Me.cboDate.EditValue = Nothing
        Me.cboDate.Location = New System.Drawing.Point(69, 12)
        Me.cboDate.Name = "cboDate"
        Me.cboDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboDate.Size = New System.Drawing.Size(100, 20)
        Me.cboDate.TabIndex = 21
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(13, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl1.TabIndex = 20
        Me.LabelControl1.Text = "Date From"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(709, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 27
        Me.btnClose.Text = "Close"
        '
        'DetailSummary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 447)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.cboDateTo)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnSHow)
        Me.Controls.Add(Me.cboDate)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PivotGridControl1)
        Me.Name = "DetailSummary"
        Me.Text = "Detail Summary"
        CType(Me.PivotGridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PivotGridControl1 As DevExpress.XtraPivotGrid.PivotGridControl
    Friend WithEvents cboDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSHow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PivotGridField1 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField2 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField3 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField4 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField5 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField6 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField7 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField8 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField9 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField10 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField11 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField12 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField13 As DevExpress.XtraPivotGrid.PivotGridField
    Friend WithEvents PivotGridField14 As DevExpress.XtraPivotGrid.PivotGridField
End Class
