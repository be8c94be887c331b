<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AllTeacherCommision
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
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colTeacherID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCommision = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTTDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTName2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSubjectName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAmount2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCommision2 = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(709, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 51)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(776, 180)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colTeacherID, Me.colTName, Me.colCount, Me.colAmount, Me.colCommision})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colTeacherID
        '
        Me.colTeacherID.Caption = "ID"
        Me.colTeacherID.FieldName = "TeacherID"
        Me.colTeacherID.Name = "colTeacherID"
        '
        'colTName
        '
        Me.colTName.Caption = "Teacher"
        Me.colTName.FieldName = "TName"
        Me.colTName.Name = "colTName"
        Me.colTName.Visible = True
        Me.colTName.VisibleIndex = 0
        Me.colTName.Width = 200
        '
        'colCount
        '
        Me.colCount.Caption = "Payments"
        Me.colCount.FieldName = "PaymentCount"
        Me.colCount.Name = "colCount"
        Me.colCount.Visible = True
        Me.colCount.VisibleIndex = 1
        Me.colCount.Width = 80
        '
        'colAmount
        '
        Me.colAmount.Caption = "Amount"
        Me.colAmount.FieldName = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.DisplayFormat.FormatString = "n2"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 2
        Me.colAmount.Width = 100
        '
        'colCommision
        '
        Me.colCommision.Caption = "Commision"
        Me.colCommision.FieldName = "Commision"
        Me.colCommision.Name = "colCommision"
        Me.colCommision.DisplayFormat.FormatString = "n2"
        Me.colCommision.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommision.Visible = True
        Me.colCommision.VisibleIndex = 3
        Me.colCommision.Width = 100
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(12, 240)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(776, 208)
        Me.GridControl2.TabIndex = 7
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTTDate, Me.colTName2, Me.colName, Me.colSubjectName, Me.colAmount2, Me.colCommision2})
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'colID
        '
        Me.colID.Caption = "ID"
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        '
        'colTTDate
        '
        Me.colTTDate.Caption = "Date"
        Me.colTTDate.FieldName = "TTDate"
        Me.colTTDate.Name = "colTTDate"
        Me.colTTDate.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colTTDate.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colTTDate.Visible = True
        Me.colTTDate.VisibleIndex = 0
        Me.colTTDate.Width = 90
        '
        'colTName2
        '
        Me.colTName2.Caption = "Teacher"
        Me.colTName2.FieldName = "TName"
        Me.colTName2.Name = "colTName2"
        Me.colTName2.Visible = True
        Me.colTName2.VisibleIndex = 1
        Me.colTName2.Width = 150
        '
        'colName
        '
        Me.colName.Caption = "Student"
        Me.colName.FieldName = "Name"
        Me.colName.Name = "colName"
        Me.colName.Visible = True
        Me.colName.VisibleIndex = 2
        Me.colName.Width = 150
        '
        'colSubjectName
        '
        Me.colSubjectName.Caption = "Subject"
        Me.colSubjectName.FieldName = "SubjectName"
        Me.colSubjectName.Name = "colSubjectName"
        Me.colSubjectName.Visible = True
        Me.colSubjectName.VisibleIndex = 3
        Me.colSubjectName.Width = 150
        '
        'colAmount2
        '
        Me.colAmount2.Caption = "Amount"
        Me.colAmount2.FieldName = "Amount"
        Me.colAmount2.Name = "colAmount2"
        Me.colAmount2.DisplayFormat.FormatString = "n2"
        Me.colAmount2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount2.Visible = True
        Me.colAmount2.VisibleIndex = 4
        Me.colAmount2.Width = 80
        '
        'colCommision2
        '
        Me.colCommision2.Caption = "Commision"
        Me.colCommision2.FieldName = "Commision"
        Me.colCommision2.Name = "colCommision2"
        Me.colCommision2.DisplayFormat.FormatString = "n2"
        Me.colCommision2.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommision2.Visible = True
        Me.colCommision2.VisibleIndex = 5
        Me.colCommision2.Width = 80
        '
        'AllTeacherCommision
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 460)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.cboDateFrom)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cboDateTo)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GridControl2)
        Me.Name = "AllTeacherCommision"
        Me.Text = "Teacher Commision"
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents btnRefresh As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colTeacherID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommision As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTTDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTName2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubjectName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommision2 As DevExpress.XtraGrid.Columns.GridColumn
End Class
