<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PaySchoolFee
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
        Me.cboStudent = New DevExpress.XtraEditors.LookUpEdit
        Me.btnSearchStudent = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colRegID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colRegCode = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSubjectName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colGrade = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTeacherName = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colFeePerMonth = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDateFrom = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colDateTo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnAddFee = New DevExpress.XtraEditors.SimpleButton
        Me.btnPay = New DevExpress.XtraEditors.SimpleButton
        Me.lblStatus = New DevExpress.XtraEditors.LabelControl
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTTDate = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colYear = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMonth = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSubjectName2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colCommision = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colPaymentStatus = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.cboStudent.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LabelControl1.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Student"
        '
        'cboStudent
        '
        Me.cboStudent.Location = New System.Drawing.Point(60, 17)
        Me.cboStudent.Name = "cboStudent"
        Me.cboStudent.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStudent.Properties.NullText = ""
        Me.cboStudent.Size = New System.Drawing.Size(220, 20)
        Me.cboStudent.TabIndex = 1
        '
        'btnSearchStudent
        '
        Me.btnSearchStudent.Location = New System.Drawing.Point(290, 10)
        Me.btnSearchStudent.Name = "btnSearchStudent"
        Me.btnSearchStudent.Size = New System.Drawing.Size(79, 33)
        Me.btnSearchStudent.TabIndex = 2
        Me.btnSearchStudent.Text = "Card No"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(390, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(420, 17)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(70, 20)
        Me.cboYear.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(500, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Month"
        '
        'cboMonth
        '
        Me.cboMonth.Location = New System.Drawing.Point(540, 17)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMonth.Size = New System.Drawing.Size(50, 20)
        Me.cboMonth.TabIndex = 6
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
        Me.GridControl1.Size = New System.Drawing.Size(776, 180)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colRegID, Me.colRegCode, Me.colSubjectName, Me.colGrade, Me.colTeacherName, Me.colFeePerMonth, Me.colDateFrom, Me.colDateTo})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'colRegID
        '
        Me.colRegID.Caption = "ID"
        Me.colRegID.FieldName = "ID"
        Me.colRegID.Name = "colRegID"
        '
        'colRegCode
        '
        Me.colRegCode.Caption = "Reg No"
        Me.colRegCode.FieldName = "RegCode"
        Me.colRegCode.Name = "colRegCode"
        Me.colRegCode.Visible = True
        Me.colRegCode.VisibleIndex = 0
        Me.colRegCode.Width = 90
        '
        'colSubjectName
        '
        Me.colSubjectName.Caption = "Subject"
        Me.colSubjectName.FieldName = "SubjectName"
        Me.colSubjectName.Name = "colSubjectName"
        Me.colSubjectName.Visible = True
        Me.colSubjectName.VisibleIndex = 1
        Me.colSubjectName.Width = 160
        '
        'colGrade
        '
        Me.colGrade.Caption = "Grade"
        Me.colGrade.FieldName = "Grade"
        Me.colGrade.Name = "colGrade"
        Me.colGrade.Visible = True
        Me.colGrade.VisibleIndex = 2
        Me.colGrade.Width = 70
        '
        'colTeacherName
        '
        Me.colTeacherName.Caption = "Teacher"
        Me.colTeacherName.FieldName = "TeacherName"
        Me.colTeacherName.Name = "colTeacherName"
        Me.colTeacherName.Visible = True
        Me.colTeacherName.VisibleIndex = 3
        Me.colTeacherName.Width = 120
        '
        'colFeePerMonth
        '
        Me.colFeePerMonth.Caption = "Fee/Month"
        Me.colFeePerMonth.FieldName = "FeePerMonth"
        Me.colFeePerMonth.Name = "colFeePerMonth"
        Me.colFeePerMonth.DisplayFormat.FormatString = "n2"
        Me.colFeePerMonth.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFeePerMonth.Visible = True
        Me.colFeePerMonth.VisibleIndex = 4
        Me.colFeePerMonth.Width = 80
        '
        'colDateFrom
        '
        Me.colDateFrom.Caption = "From"
        Me.colDateFrom.FieldName = "DateFrom"
        Me.colDateFrom.Name = "colDateFrom"
        Me.colDateFrom.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDateFrom.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colDateFrom.Visible = True
        Me.colDateFrom.VisibleIndex = 5
        Me.colDateFrom.Width = 80
        '
        'colDateTo
        '
        Me.colDateTo.Caption = "To"
        Me.colDateTo.FieldName = "DateTo"
        Me.colDateTo.Name = "colDateTo"
        Me.colDateTo.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.colDateTo.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colDateTo.Visible = True
        Me.colDateTo.VisibleIndex = 6
        Me.colDateTo.Width = 80
        '
        'btnAddFee
        '
        Me.btnAddFee.Location = New System.Drawing.Point(12, 240)
        Me.btnAddFee.Name = "btnAddFee"
        Me.btnAddFee.Size = New System.Drawing.Size(100, 33)
        Me.btnAddFee.TabIndex = 9
        Me.btnAddFee.Text = "Add Month"
        '
        'btnPay
        '
        Me.btnPay.Location = New System.Drawing.Point(120, 240)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(100, 33)
        Me.btnPay.TabIndex = 10
        Me.btnPay.Text = "Pay"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(230, 250)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(400, 13)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = ""
        '
        'GridControl2
        '
        Me.GridControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl2.Location = New System.Drawing.Point(12, 280)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(776, 268)
        Me.GridControl2.TabIndex = 12
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTTDate, Me.colYear, Me.colMonth, Me.colSubjectName2, Me.colAmount, Me.colCommision, Me.colPaymentStatus})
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
        'colYear
        '
        Me.colYear.Caption = "Year"
        Me.colYear.FieldName = "Year"
        Me.colYear.Name = "colYear"
        Me.colYear.Visible = True
        Me.colYear.VisibleIndex = 1
        Me.colYear.Width = 50
        '
        'colMonth
        '
        Me.colMonth.Caption = "Month"
        Me.colMonth.FieldName = "Month"
        Me.colMonth.Name = "colMonth"
        Me.colMonth.Visible = True
        Me.colMonth.VisibleIndex = 2
        Me.colMonth.Width = 50
        '
        'colSubjectName2
        '
        Me.colSubjectName2.Caption = "Subject"
        Me.colSubjectName2.FieldName = "SubjectName"
        Me.colSubjectName2.Name = "colSubjectName2"
        Me.colSubjectName2.Visible = True
        Me.colSubjectName2.VisibleIndex = 3
        Me.colSubjectName2.Width = 160
        '
        'colAmount
        '
        Me.colAmount.Caption = "Amount"
        Me.colAmount.FieldName = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.DisplayFormat.FormatString = "n2"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 4
        Me.colAmount.Width = 80
        '
        'colCommision
        '
        Me.colCommision.Caption = "Commision"
        Me.colCommision.FieldName = "Commision"
        Me.colCommision.Name = "colCommision"
        Me.colCommision.DisplayFormat.FormatString = "n2"
        Me.colCommision.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colCommision.Visible = True
        Me.colCommision.VisibleIndex = 5
        Me.colCommision.Width = 80
        '
        'colPaymentStatus
        '
        Me.colPaymentStatus.Caption = "Paid"
        Me.colPaymentStatus.FieldName = "PaymentStatus"
        Me.colPaymentStatus.Name = "colPaymentStatus"
        Me.colPaymentStatus.Visible = True
        Me.colPaymentStatus.VisibleIndex = 6
        Me.colPaymentStatus.Width = 50
        '
        'PaySchoolFee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.cboStudent)
        Me.Controls.Add(Me.btnSearchStudent)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btnAddFee)
        Me.Controls.Add(Me.btnPay)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.GridControl2)
        Me.Name = "PaySchoolFee"
        Me.Text = "School Fee"
        CType(Me.cboStudent.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboStudent As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnSearchStudent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colRegID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colRegCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubjectName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colGrade As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTeacherName As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFeePerMonth As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateFrom As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateTo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnAddFee As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPay As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblStatus As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTTDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colYear As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMonth As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSubjectName2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCommision As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPaymentStatus As DevExpress.XtraGrid.Columns.GridColumn
End Class
