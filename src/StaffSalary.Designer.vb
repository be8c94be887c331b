<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StaffSalary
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StaffSalary))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cboYear = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.txtAmtPHOT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAmtWeekendOT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAmtWeekdayOT = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBonus = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtWorkingHour = New DevExpress.XtraEditors.TextEdit()
        Me.txtOtherAllowance = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCommission = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.txtClaim = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.txtAllowance = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.txtBasicSalary = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOTAmount = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOTPaidRate = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.txtOTHour = New DevExpress.XtraEditors.SpinEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.cboWorkingDay = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtEmployee = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.txtKWSP = New DevExpress.XtraEditors.TextEdit()
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl()
        Me.txtOther = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.txtIncomeTax = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCashAdvance = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.txtSOCSO = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.txtGrossIncome = New DevExpress.XtraEditors.TextEdit()
        Me.btnCopyFromLastMonth = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl()
        Me.txtNetIncome = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.txtTotalDeduction = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl()
        Me.lstMonth = New DevExpress.XtraEditors.ListBoxControl()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddNewRecords = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtAmtPHOT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmtWeekendOT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmtWeekdayOT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBonus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWorkingHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherAllowance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommission.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClaim.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAllowance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBasicSalary.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOTAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOTPaidRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOTHour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWorkingDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtKWSP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncomeTax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCashAdvance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSOCSO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossIncome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtNetIncome.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDeduction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.lstMonth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.GridControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(12, 38)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(238, 298)
        Me.GroupControl1.TabIndex = 0
        Me.GroupControl1.Text = "Staff"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(2, 22)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(234, 274)
        Me.GridControl1.TabIndex = 1
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1, Me.GridView2})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "ID"
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Employee Name"
        Me.GridColumn2.FieldName = "UserName"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl1
        Me.GridView2.Name = "GridView2"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Year"
        '
        'cboYear
        '
        Me.cboYear.Location = New System.Drawing.Point(40, 12)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(210, 20)
        Me.cboYear.TabIndex = 2
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.txtAmtPHOT)
        Me.GroupControl2.Controls.Add(Me.LabelControl24)
        Me.GroupControl2.Controls.Add(Me.txtAmtWeekendOT)
        Me.GroupControl2.Controls.Add(Me.LabelControl23)
        Me.GroupControl2.Controls.Add(Me.txtAmtWeekdayOT)
        Me.GroupControl2.Controls.Add(Me.LabelControl22)
        Me.GroupControl2.Controls.Add(Me.txtBonus)
        Me.GroupControl2.Controls.Add(Me.LabelControl2)
        Me.GroupControl2.Controls.Add(Me.txtWorkingHour)
        Me.GroupControl2.Controls.Add(Me.txtOtherAllowance)
        Me.GroupControl2.Controls.Add(Me.LabelControl18)
        Me.GroupControl2.Controls.Add(Me.txtCommission)
        Me.GroupControl2.Controls.Add(Me.LabelControl17)
        Me.GroupControl2.Controls.Add(Me.txtClaim)
        Me.GroupControl2.Controls.Add(Me.LabelControl16)
        Me.GroupControl2.Controls.Add(Me.txtAllowance)
        Me.GroupControl2.Controls.Add(Me.LabelControl15)
        Me.GroupControl2.Controls.Add(Me.txtBasicSalary)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.txtOTAmount)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.txtOTPaidRate)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.txtOTHour)
        Me.GroupControl2.Controls.Add(Me.LabelControl6)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.cboWorkingDay)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.txtEmployee)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Location = New System.Drawing.Point(260, 38)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(554, 222)
        Me.GroupControl2.TabIndex = 5
        Me.GroupControl2.Text = "Income"
        '
        'txtAmtPHOT
        '
        Me.txtAmtPHOT.Location = New System.Drawing.Point(434, 190)
        Me.txtAmtPHOT.Name = "txtAmtPHOT"
        Me.txtAmtPHOT.Size = New System.Drawing.Size(61, 20)
        Me.txtAmtPHOT.TabIndex = 15
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(359, 193)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl24.TabIndex = 28
        Me.LabelControl24.Text = "Pbl Holiday OT"
        '
        'txtAmtWeekendOT
        '
        Me.txtAmtWeekendOT.Location = New System.Drawing.Point(276, 190)
        Me.txtAmtWeekendOT.Name = "txtAmtWeekendOT"
        Me.txtAmtWeekendOT.Size = New System.Drawing.Size(71, 20)
        Me.txtAmtWeekendOT.TabIndex = 14
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(189, 193)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl23.TabIndex = 26
        Me.LabelControl23.Text = "Weekend OT"
        '
        'txtAmtWeekdayOT
        '
        Me.txtAmtWeekdayOT.Location = New System.Drawing.Point(102, 190)
        Me.txtAmtWeekdayOT.Name = "txtAmtWeekdayOT"
        Me.txtAmtWeekdayOT.Size = New System.Drawing.Size(68, 20)
        Me.txtAmtWeekdayOT.TabIndex = 13
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(17, 193)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(62, 13)
        Me.LabelControl22.TabIndex = 24
        Me.LabelControl22.Text = "Weekday OT"
        '
        'txtBonus
        '
        Me.txtBonus.Location = New System.Drawing.Point(276, 164)
        Me.txtBonus.Name = "txtBonus"
        Me.txtBonus.Size = New System.Drawing.Size(71, 20)
        Me.txtBonus.TabIndex = 12
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(188, 167)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl2.TabIndex = 23
        Me.LabelControl2.Text = "Bonus"
        '
        'txtWorkingHour
        '
        Me.txtWorkingHour.Location = New System.Drawing.Point(276, 60)
        Me.txtWorkingHour.Name = "txtWorkingHour"
        Me.txtWorkingHour.Size = New System.Drawing.Size(71, 20)
        Me.txtWorkingHour.TabIndex = 3
        '
        'txtOtherAllowance
        '
        Me.txtOtherAllowance.Location = New System.Drawing.Point(276, 138)
        Me.txtOtherAllowance.Name = "txtOtherAllowance"
        Me.txtOtherAllowance.Size = New System.Drawing.Size(71, 20)
        Me.txtOtherAllowance.TabIndex = 9
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(188, 141)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(79, 13)
        Me.LabelControl18.TabIndex = 22
        Me.LabelControl18.Text = "Other Allowance"
        '
        'txtCommission
        '
        Me.txtCommission.Location = New System.Drawing.Point(434, 138)
        Me.txtCommission.Name = "txtCommission"
        Me.txtCommission.Size = New System.Drawing.Size(61, 20)
        Me.txtCommission.TabIndex = 10
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(17, 167)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl17.TabIndex = 20
        Me.LabelControl17.Text = "Claim"
        '
        'txtClaim
        '
        Me.txtClaim.Location = New System.Drawing.Point(102, 164)
        Me.txtClaim.Name = "txtClaim"
        Me.txtClaim.Size = New System.Drawing.Size(68, 20)
        Me.txtClaim.TabIndex = 11
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(359, 141)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(50, 13)
        Me.LabelControl16.TabIndex = 18
        Me.LabelControl16.Text = "Commision"
        '
        'txtAllowance
        '
        Me.txtAllowance.Location = New System.Drawing.Point(102, 138)
        Me.txtAllowance.Name = "txtAllowance"
        Me.txtAllowance.Size = New System.Drawing.Size(68, 20)
        Me.txtAllowance.TabIndex = 8
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(17, 141)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(48, 13)
        Me.LabelControl15.TabIndex = 16
        Me.LabelControl15.Text = "Allowance"
        '
        'txtBasicSalary
        '
        Me.txtBasicSalary.Location = New System.Drawing.Point(102, 86)
        Me.txtBasicSalary.Name = "txtBasicSalary"
        Me.txtBasicSalary.Size = New System.Drawing.Size(245, 20)
        Me.txtBasicSalary.TabIndex = 4
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(17, 89)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl9.TabIndex = 14
        Me.LabelControl9.Text = "Basic Salary"
        '
        'txtOTAmount
        '
        Me.txtOTAmount.Location = New System.Drawing.Point(434, 112)
        Me.txtOTAmount.Name = "txtOTAmount"
        Me.txtOTAmount.Size = New System.Drawing.Size(61, 20)
        Me.txtOTAmount.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(359, 115)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl8.TabIndex = 12
        Me.LabelControl8.Text = "OT Amount"
        '
        'txtOTPaidRate
        '
        Me.txtOTPaidRate.Location = New System.Drawing.Point(276, 112)
        Me.txtOTPaidRate.Name = "txtOTPaidRate"
        Me.txtOTPaidRate.Size = New System.Drawing.Size(71, 20)
        Me.txtOTPaidRate.TabIndex = 6
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(188, 115)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl7.TabIndex = 10
        Me.LabelControl7.Text = "OT Paid Rate"
        '
        'txtOTHour
        '
        Me.txtOTHour.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOTHour.Location = New System.Drawing.Point(102, 112)
        Me.txtOTHour.Name = "txtOTHour"
        Me.txtOTHour.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.txtOTHour.Size = New System.Drawing.Size(68, 20)
        Me.txtOTHour.TabIndex = 5
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(17, 115)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl6.TabIndex = 8
        Me.LabelControl6.Text = "OT Hour"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(188, 63)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(70, 13)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Working Hours"
        '
        'cboWorkingDay
        '
        Me.cboWorkingDay.Location = New System.Drawing.Point(102, 60)
        Me.cboWorkingDay.Name = "cboWorkingDay"
        Me.cboWorkingDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWorkingDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboWorkingDay.Size = New System.Drawing.Size(68, 20)
        Me.cboWorkingDay.TabIndex = 2
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(17, 63)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Working Day"
        '
        'txtEmployee
        '
        Me.txtEmployee.Location = New System.Drawing.Point(102, 34)
        Me.txtEmployee.Name = "txtEmployee"
        Me.txtEmployee.Properties.ReadOnly = True
        Me.txtEmployee.Size = New System.Drawing.Size(245, 20)
        Me.txtEmployee.TabIndex = 1
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(17, 37)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(76, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "Employee Name"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(17, 39)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl10.TabIndex = 16
        Me.LabelControl10.Text = "KWSP"
        '
        'txtKWSP
        '
        Me.txtKWSP.Location = New System.Drawing.Point(102, 36)
        Me.txtKWSP.Name = "txtKWSP"
        Me.txtKWSP.Size = New System.Drawing.Size(68, 20)
        Me.txtKWSP.TabIndex = 12
        '
        'GroupControl3
        '
        Me.GroupControl3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl3.Controls.Add(Me.txtOther)
        Me.GroupControl3.Controls.Add(Me.LabelControl14)
        Me.GroupControl3.Controls.Add(Me.txtIncomeTax)
        Me.GroupControl3.Controls.Add(Me.LabelControl13)
        Me.GroupControl3.Controls.Add(Me.txtCashAdvance)
        Me.GroupControl3.Controls.Add(Me.LabelControl12)
        Me.GroupControl3.Controls.Add(Me.txtSOCSO)
        Me.GroupControl3.Controls.Add(Me.LabelControl11)
        Me.GroupControl3.Controls.Add(Me.txtKWSP)
        Me.GroupControl3.Controls.Add(Me.LabelControl10)
        Me.GroupControl3.Location = New System.Drawing.Point(260, 266)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(554, 117)
        Me.GroupControl3.TabIndex = 6
        Me.GroupControl3.Text = "Deduction"
        '
        'txtOther
        '
        Me.txtOther.Location = New System.Drawing.Point(102, 88)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(68, 20)
        Me.txtOther.TabIndex = 16
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(17, 91)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl14.TabIndex = 24
        Me.LabelControl14.Text = "Other"
        '
        'txtIncomeTax
        '
        Me.txtIncomeTax.Location = New System.Drawing.Point(278, 62)
        Me.txtIncomeTax.Name = "txtIncomeTax"
        Me.txtIncomeTax.Size = New System.Drawing.Size(69, 20)
        Me.txtIncomeTax.TabIndex = 15
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(216, 65)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(56, 13)
        Me.LabelControl13.TabIndex = 22
        Me.LabelControl13.Text = "Income Tax"
        '
        'txtCashAdvance
        '
        Me.txtCashAdvance.Location = New System.Drawing.Point(102, 62)
        Me.txtCashAdvance.Name = "txtCashAdvance"
        Me.txtCashAdvance.Size = New System.Drawing.Size(68, 20)
        Me.txtCashAdvance.TabIndex = 14
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(17, 65)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl12.TabIndex = 20
        Me.LabelControl12.Text = "Cash Advance"
        '
        'txtSOCSO
        '
        Me.txtSOCSO.Location = New System.Drawing.Point(278, 36)
        Me.txtSOCSO.Name = "txtSOCSO"
        Me.txtSOCSO.Size = New System.Drawing.Size(69, 20)
        Me.txtSOCSO.TabIndex = 13
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(216, 39)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(35, 13)
        Me.LabelControl11.TabIndex = 18
        Me.LabelControl11.Text = "SOCSO"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(14, 38)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(65, 13)
        Me.LabelControl19.TabIndex = 24
        Me.LabelControl19.Text = "Gross Income"
        '
        'txtGrossIncome
        '
        Me.txtGrossIncome.Location = New System.Drawing.Point(102, 35)
        Me.txtGrossIncome.Name = "txtGrossIncome"
        Me.txtGrossIncome.Size = New System.Drawing.Size(71, 20)
        Me.txtGrossIncome.TabIndex = 17
        '
        'btnCopyFromLastMonth
        '
        Me.btnCopyFromLastMonth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCopyFromLastMonth.Image = CType(resources.GetObject("btnCopyFromLastMonth.Image"), System.Drawing.Image)
        Me.btnCopyFromLastMonth.Location = New System.Drawing.Point(666, 9)
        Me.btnCopyFromLastMonth.Name = "btnCopyFromLastMonth"
        Me.btnCopyFromLastMonth.Size = New System.Drawing.Size(148, 23)
        Me.btnCopyFromLastMonth.TabIndex = 7
        Me.btnCopyFromLastMonth.Text = "Copy From Last Month"
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(739, 504)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(658, 504)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 9
        Me.btnClose.Text = "Close"
        '
        'GroupControl4
        '
        Me.GroupControl4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl4.Controls.Add(Me.txtNetIncome)
        Me.GroupControl4.Controls.Add(Me.LabelControl21)
        Me.GroupControl4.Controls.Add(Me.txtTotalDeduction)
        Me.GroupControl4.Controls.Add(Me.LabelControl20)
        Me.GroupControl4.Controls.Add(Me.txtGrossIncome)
        Me.GroupControl4.Controls.Add(Me.LabelControl19)
        Me.GroupControl4.Location = New System.Drawing.Point(260, 389)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(554, 95)
        Me.GroupControl4.TabIndex = 10
        Me.GroupControl4.Text = "Summary"
        '
        'txtNetIncome
        '
        Me.txtNetIncome.Location = New System.Drawing.Point(278, 61)
        Me.txtNetIncome.Name = "txtNetIncome"
        Me.txtNetIncome.Size = New System.Drawing.Size(69, 20)
        Me.txtNetIncome.TabIndex = 19
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(216, 64)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(55, 13)
        Me.LabelControl21.TabIndex = 28
        Me.LabelControl21.Text = "Net Income"
        '
        'txtTotalDeduction
        '
        Me.txtTotalDeduction.Location = New System.Drawing.Point(278, 35)
        Me.txtTotalDeduction.Name = "txtTotalDeduction"
        Me.txtTotalDeduction.Size = New System.Drawing.Size(69, 20)
        Me.txtTotalDeduction.TabIndex = 18
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(196, 38)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl20.TabIndex = 26
        Me.LabelControl20.Text = "Total Deduction"
        '
        'GroupControl5
        '
        Me.GroupControl5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl5.Controls.Add(Me.lstMonth)
        Me.GroupControl5.Location = New System.Drawing.Point(12, 342)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(236, 185)
        Me.GroupControl5.TabIndex = 11
        Me.GroupControl5.Text = "Month"
        '
        'lstMonth
        '
        Me.lstMonth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstMonth.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.lstMonth.Location = New System.Drawing.Point(2, 22)
        Me.lstMonth.Name = "lstMonth"
        Me.lstMonth.Size = New System.Drawing.Size(232, 161)
        Me.lstMonth.TabIndex = 0
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(577, 504)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(75, 23)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "Print Slip"
        '
        'btnAddNewRecords
        '
        Me.btnAddNewRecords.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddNewRecords.Image = CType(resources.GetObject("btnAddNewRecords.Image"), System.Drawing.Image)
        Me.btnAddNewRecords.Location = New System.Drawing.Point(259, 502)
        Me.btnAddNewRecords.Name = "btnAddNewRecords"
        Me.btnAddNewRecords.Size = New System.Drawing.Size(114, 23)
        Me.btnAddNewRecords.TabIndex = 13
        Me.btnAddNewRecords.Text = "Add New Records"
        Me.btnAddNewRecords.Visible = False
        '
        'StaffSalary
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(826, 541)
        Me.Controls.Add(Me.btnAddNewRecords)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.GroupControl5)
        Me.Controls.Add(Me.GroupControl4)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCopyFromLastMonth)
        Me.Controls.Add(Me.GroupControl3)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.cboYear)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Name = "StaffSalary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Staff Salary"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtAmtPHOT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmtWeekendOT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmtWeekdayOT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBonus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWorkingHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherAllowance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommission.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClaim.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAllowance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBasicSalary.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOTAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOTPaidRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOTHour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWorkingDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtKWSP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncomeTax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCashAdvance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSOCSO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossIncome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtNetIncome.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDeduction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        CType(Me.lstMonth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOTHour As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboWorkingDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtEmployee As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOTAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOTPaidRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBasicSalary As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKWSP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl3 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIncomeTax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCashAdvance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSOCSO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtClaim As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAllowance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOther As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtGrossIncome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOtherAllowance As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCommission As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnCopyFromLastMonth As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtNetIncome As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTotalDeduction As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtWorkingHour As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents lstMonth As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnAddNewRecords As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtBonus As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAmtPHOT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl24 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAmtWeekendOT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl23 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAmtWeekdayOT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
End Class
