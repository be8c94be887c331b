<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StudentRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StudentRegister))
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.cboStudentName = New DevExpress.XtraEditors.LookUpEdit
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.cboDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.cboCategory = New DevExpress.XtraEditors.ComboBoxEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.cboPaymentDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.txtMonthCount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateToDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateToMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateToYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.txtFeePerMonth = New DevExpress.XtraEditors.TextEdit
        Me.btnAddToList = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFromDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFromMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFromYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.cboSubjectName = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboTeacher = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.cboGrade = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.cboDateFrom = New DevExpress.XtraEditors.DateEdit
        Me.cboDateTo = New DevExpress.XtraEditors.DateEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.btnNewStudent = New DevExpress.XtraEditors.SimpleButton
        Me.btnMemberCard = New DevExpress.XtraEditors.SimpleButton
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.txtRegNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtRegFee = New DevExpress.XtraEditors.TextEdit
        Me.txtDeposit = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.txtOtherFee = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtRemarks = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        CType(Me.cboStudentName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.cboPaymentDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMonthCount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateToDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateToMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateToYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFeePerMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFromDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFromMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFromYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSubjectName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTeacher.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboGrade.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegFee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherFee.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(15, 52)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(68, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Student Name"
        '
        'cboStudentName
        '
        Me.cboStudentName.Location = New System.Drawing.Point(89, 49)
        Me.cboStudentName.Name = "cboStudentName"
        Me.cboStudentName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStudentName.Properties.NullText = ""
        Me.cboStudentName.Properties.PopupFormMinSize = New System.Drawing.Size(0, 400)
        Me.cboStudentName.Size = New System.Drawing.Size(295, 20)
        Me.cboStudentName.TabIndex = 1
        '
        'btnSearch
        '
        Me.btnSearch.Image = CType(resources.GetObject("btnSearch.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(12, 9)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(87, 33)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        '
        'LabelControl2
        '
        Me.LabelControl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl2.Location = New System.Drawing.Point(1025, 16)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(23, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Date"
        '
        'cboDate
        '
        Me.cboDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboDate.EditValue = Nothing
        Me.cboDate.Location = New System.Drawing.Point(1054, 13)
        Me.cboDate.Name = "cboDate"
        Me.cboDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboDate.Size = New System.Drawing.Size(126, 20)
        Me.cboDate.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(9, 39)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Category"
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(65, 35)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboCategory.Size = New System.Drawing.Size(249, 20)
        Me.cboCategory.TabIndex = 6
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.cboPaymentDay)
        Me.GroupControl1.Controls.Add(Me.LabelControl22)
        Me.GroupControl1.Controls.Add(Me.txtFeePerMonth)
        Me.GroupControl1.Controls.Add(Me.btnAddToList)
        Me.GroupControl1.Controls.Add(Me.LabelControl18)
        Me.GroupControl1.Controls.Add(Me.cboDateFromDay)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.LabelControl17)
        Me.GroupControl1.Controls.Add(Me.cboDateFromMonth)
        Me.GroupControl1.Controls.Add(Me.LabelControl16)
        Me.GroupControl1.Controls.Add(Me.cboDateFromYear)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.cboSubjectName)
        Me.GroupControl1.Controls.Add(Me.cboTeacher)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.cboGrade)
        Me.GroupControl1.Controls.Add(Me.LabelControl4)
        Me.GroupControl1.Controls.Add(Me.cboCategory)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Location = New System.Drawing.Point(227, 78)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(953, 121)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "Subject Select"
        '
        'cboPaymentDay
        '
        Me.cboPaymentDay.Location = New System.Drawing.Point(776, 36)
        Me.cboPaymentDay.Name = "cboPaymentDay"
        Me.cboPaymentDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPaymentDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboPaymentDay.Size = New System.Drawing.Size(65, 20)
        Me.cboPaymentDay.TabIndex = 34
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(701, 39)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl22.TabIndex = 33
        Me.LabelControl22.Text = "Payment Day"
        '
        'txtMonthCount
        '
        Me.txtMonthCount.Location = New System.Drawing.Point(685, 49)
        Me.txtMonthCount.Name = "txtMonthCount"
        Me.txtMonthCount.Size = New System.Drawing.Size(65, 20)
        Me.txtMonthCount.TabIndex = 22
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(826, 24)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl19.TabIndex = 32
        Me.LabelControl19.Text = "Day"
        '
        'cboDateToDay
        '
        Me.cboDateToDay.Location = New System.Drawing.Point(778, 21)
        Me.cboDateToDay.Name = "cboDateToDay"
        Me.cboDateToDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateToDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDateToDay.Size = New System.Drawing.Size(45, 20)
        Me.cboDateToDay.TabIndex = 31
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(732, 24)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl20.TabIndex = 30
        Me.LabelControl20.Text = "Month"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(622, 51)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl15.TabIndex = 21
        Me.LabelControl15.Text = "Total Month"
        '
        'cboDateToMonth
        '
        Me.cboDateToMonth.Location = New System.Drawing.Point(685, 21)
        Me.cboDateToMonth.Name = "cboDateToMonth"
        Me.cboDateToMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateToMonth.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboDateToMonth.Size = New System.Drawing.Size(43, 20)
        Me.cboDateToMonth.TabIndex = 29
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(649, 25)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl21.TabIndex = 28
        Me.LabelControl21.Text = "Year"
        '
        'cboDateToYear
        '
        Me.cboDateToYear.Location = New System.Drawing.Point(583, 22)
        Me.cboDateToYear.Name = "cboDateToYear"
        Me.cboDateToYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateToYear.Size = New System.Drawing.Size(63, 20)
        Me.cboDateToYear.TabIndex = 27
        '
        'txtFeePerMonth
        '
        Me.txtFeePerMonth.Location = New System.Drawing.Point(776, 62)
        Me.txtFeePerMonth.Name = "txtFeePerMonth"
        Me.txtFeePerMonth.Size = New System.Drawing.Size(65, 20)
        Me.txtFeePerMonth.TabIndex = 14
        '
        'btnAddToList
        '
        Me.btnAddToList.Image = CType(resources.GetObject("btnAddToList.Image"), System.Drawing.Image)
        Me.btnAddToList.Location = New System.Drawing.Point(846, 68)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(96, 33)
        Me.btnAddToList.TabIndex = 15
        Me.btnAddToList.Text = "Add To List"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(658, 64)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl18.TabIndex = 26
        Me.LabelControl18.Text = "Day"
        '
        'cboDateFromDay
        '
        Me.cboDateFromDay.Location = New System.Drawing.Point(610, 61)
        Me.cboDateFromDay.Name = "cboDateFromDay"
        Me.cboDateFromDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFromDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDateFromDay.Size = New System.Drawing.Size(45, 20)
        Me.cboDateFromDay.TabIndex = 25
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(725, 65)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "Fee/Mth"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(566, 64)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl17.TabIndex = 24
        Me.LabelControl17.Text = "Month"
        '
        'cboDateFromMonth
        '
        Me.cboDateFromMonth.Location = New System.Drawing.Point(517, 61)
        Me.cboDateFromMonth.Name = "cboDateFromMonth"
        Me.cboDateFromMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFromMonth.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboDateFromMonth.Size = New System.Drawing.Size(43, 20)
        Me.cboDateFromMonth.TabIndex = 23
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(481, 65)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl16.TabIndex = 22
        Me.LabelControl16.Text = "Year"
        '
        'cboDateFromYear
        '
        Me.cboDateFromYear.Location = New System.Drawing.Point(415, 62)
        Me.cboDateFromYear.Name = "cboDateFromYear"
        Me.cboDateFromYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFromYear.Size = New System.Drawing.Size(63, 20)
        Me.cboDateFromYear.TabIndex = 21
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(524, 25)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl13.TabIndex = 19
        Me.LabelControl13.Text = "Date To"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(356, 65)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(51, 13)
        Me.LabelControl12.TabIndex = 17
        Me.LabelControl12.Text = "Start From"
        '
        'cboSubjectName
        '
        Me.cboSubjectName.Location = New System.Drawing.Point(65, 62)
        Me.cboSubjectName.Name = "cboSubjectName"
        Me.cboSubjectName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSubjectName.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboSubjectName.Size = New System.Drawing.Size(249, 20)
        Me.cboSubjectName.TabIndex = 16
        '
        'cboTeacher
        '
        Me.cboTeacher.Location = New System.Drawing.Point(415, 35)
        Me.cboTeacher.Name = "cboTeacher"
        Me.cboTeacher.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTeacher.Properties.NullText = ""
        Me.cboTeacher.Size = New System.Drawing.Size(262, 20)
        Me.cboTeacher.TabIndex = 12
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(356, 38)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl6.TabIndex = 11
        Me.LabelControl6.Text = "Teacher"
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(9, 65)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "Subject"
        '
        'cboGrade
        '
        Me.cboGrade.Location = New System.Drawing.Point(65, 88)
        Me.cboGrade.Name = "cboGrade"
        Me.cboGrade.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGrade.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cboGrade.Size = New System.Drawing.Size(249, 20)
        Me.cboGrade.TabIndex = 8
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(9, 91)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl4.TabIndex = 7
        Me.LabelControl4.Text = "Grade"
        '
        'cboDateFrom
        '
        Me.cboDateFrom.EditValue = Nothing
        Me.cboDateFrom.Location = New System.Drawing.Point(608, 100)
        Me.cboDateFrom.Name = "cboDateFrom"
        Me.cboDateFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateFrom.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboDateFrom.Size = New System.Drawing.Size(94, 20)
        Me.cboDateFrom.TabIndex = 20
        '
        'cboDateTo
        '
        Me.cboDateTo.EditValue = Nothing
        Me.cboDateTo.Location = New System.Drawing.Point(708, 100)
        Me.cboDateTo.Name = "cboDateTo"
        Me.cboDateTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateTo.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboDateTo.Size = New System.Drawing.Size(94, 20)
        Me.cboDateTo.TabIndex = 18
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(227, 205)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(910, 99)
        Me.GridControl1.TabIndex = 8
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11, Me.GridColumn12})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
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
        Me.GridColumn2.Caption = "SubjectID"
        Me.GridColumn2.FieldName = "SubjectID"
        Me.GridColumn2.Name = "GridColumn2"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "StudentID"
        Me.GridColumn3.FieldName = "StudentID"
        Me.GridColumn3.Name = "GridColumn3"
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Category"
        Me.GridColumn4.FieldName = "Category"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.FixedWidth = True
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 0
        Me.GridColumn4.Width = 150
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "Subject Name"
        Me.GridColumn5.FieldName = "SubjectName"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 1
        Me.GridColumn5.Width = 140
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Grade"
        Me.GridColumn6.FieldName = "Grade"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.FixedWidth = True
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 2
        Me.GridColumn6.Width = 140
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "TeacherID"
        Me.GridColumn7.FieldName = "TeacherID"
        Me.GridColumn7.Name = "GridColumn7"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Teacher"
        Me.GridColumn8.FieldName = "TeacherName"
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.Visible = True
        Me.GridColumn8.VisibleIndex = 3
        Me.GridColumn8.Width = 142
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Fee/Month"
        Me.GridColumn9.FieldName = "FeePerMonth"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.FixedWidth = True
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 4
        Me.GridColumn9.Width = 110
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Date From"
        Me.GridColumn10.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn10.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn10.FieldName = "DateFrom"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.FixedWidth = True
        Me.GridColumn10.Width = 70
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "Date To"
        Me.GridColumn11.DisplayFormat.FormatString = "dd/MM/yyyy"
        Me.GridColumn11.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.GridColumn11.FieldName = "DateTo"
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.FixedWidth = True
        Me.GridColumn11.Width = 70
        '
        'GridColumn12
        '
        Me.GridColumn12.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn12.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn12.Caption = "Month"
        Me.GridColumn12.FieldName = "MonthCount"
        Me.GridColumn12.Name = "GridColumn12"
        Me.GridColumn12.OptionsColumn.FixedWidth = True
        Me.GridColumn12.Width = 70
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(1054, 412)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 33)
        Me.btnSave.TabIndex = 16
        Me.btnSave.Text = "Save"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(965, 412)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(83, 33)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Close"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(12, 412)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(83, 33)
        Me.btnPrint.TabIndex = 18
        Me.btnPrint.Text = "Print"
        '
        'btnNewStudent
        '
        Me.btnNewStudent.Image = CType(resources.GetObject("btnNewStudent.Image"), System.Drawing.Image)
        Me.btnNewStudent.Location = New System.Drawing.Point(207, 9)
        Me.btnNewStudent.Name = "btnNewStudent"
        Me.btnNewStudent.Size = New System.Drawing.Size(100, 33)
        Me.btnNewStudent.TabIndex = 21
        Me.btnNewStudent.Text = "New Student"
        '
        'btnMemberCard
        '
        Me.btnMemberCard.Image = CType(resources.GetObject("btnMemberCard.Image"), System.Drawing.Image)
        Me.btnMemberCard.Location = New System.Drawing.Point(105, 9)
        Me.btnMemberCard.Name = "btnMemberCard"
        Me.btnMemberCard.Size = New System.Drawing.Size(96, 33)
        Me.btnMemberCard.TabIndex = 22
        Me.btnMemberCard.Text = "Card No."
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnEdit.Location = New System.Drawing.Point(1143, 205)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(37, 33)
        Me.btnEdit.TabIndex = 24
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDelete.Location = New System.Drawing.Point(1143, 244)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(37, 33)
        Me.btnDelete.TabIndex = 25
        Me.btnDelete.Text = "1234"
        '
        'txtRegNo
        '
        Me.txtRegNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRegNo.Location = New System.Drawing.Point(1054, 39)
        Me.txtRegNo.Name = "txtRegNo"
        Me.txtRegNo.Properties.ReadOnly = True
        Me.txtRegNo.Size = New System.Drawing.Size(126, 20)
        Me.txtRegNo.TabIndex = 26
        '
        'LabelControl9
        '
        Me.LabelControl9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl9.Location = New System.Drawing.Point(1009, 42)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl9.TabIndex = 27
        Me.LabelControl9.Text = "Reg No."
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(10, 39)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl10.TabIndex = 28
        Me.LabelControl10.Text = "Register Fee"
        '
        'txtRegFee
        '
        Me.txtRegFee.EditValue = "0"
        Me.txtRegFee.Location = New System.Drawing.Point(86, 36)
        Me.txtRegFee.Name = "txtRegFee"
        Me.txtRegFee.Size = New System.Drawing.Size(100, 20)
        Me.txtRegFee.TabIndex = 29
        '
        'txtDeposit
        '
        Me.txtDeposit.EditValue = "0"
        Me.txtDeposit.Location = New System.Drawing.Point(86, 62)
        Me.txtDeposit.Name = "txtDeposit"
        Me.txtDeposit.Size = New System.Drawing.Size(100, 20)
        Me.txtDeposit.TabIndex = 30
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(10, 65)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl8.TabIndex = 31
        Me.LabelControl8.Text = "Deposit"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(10, 91)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(49, 13)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "Other Fee"
        '
        'txtOtherFee
        '
        Me.txtOtherFee.EditValue = "0"
        Me.txtOtherFee.Location = New System.Drawing.Point(86, 88)
        Me.txtOtherFee.Name = "txtOtherFee"
        Me.txtOtherFee.Size = New System.Drawing.Size(100, 20)
        Me.txtOtherFee.TabIndex = 33
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.txtRegFee)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.txtOtherFee)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.txtDeposit)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 78)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(209, 326)
        Me.GroupControl2.TabIndex = 34
        Me.GroupControl2.Text = "Reg Fee"
        '
        'txtRemarks
        '
        Me.txtRemarks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemarks.Location = New System.Drawing.Point(227, 327)
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.Size = New System.Drawing.Size(910, 77)
        Me.txtRemarks.TabIndex = 35
        '
        'LabelControl14
        '
        Me.LabelControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl14.Location = New System.Drawing.Point(229, 310)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl14.TabIndex = 36
        Me.LabelControl14.Text = "Remark"
        '
        'StudentRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1192, 455)
        Me.Controls.Add(Me.LabelControl14)
        Me.Controls.Add(Me.txtRemarks)
        Me.Controls.Add(Me.txtMonthCount)
        Me.Controls.Add(Me.LabelControl15)
        Me.Controls.Add(Me.GroupControl2)
        Me.Controls.Add(Me.LabelControl19)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.cboDateToDay)
        Me.Controls.Add(Me.txtRegNo)
        Me.Controls.Add(Me.LabelControl20)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.cboDateToMonth)
        Me.Controls.Add(Me.btnMemberCard)
        Me.Controls.Add(Me.LabelControl21)
        Me.Controls.Add(Me.btnNewStudent)
        Me.Controls.Add(Me.cboDateToYear)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.cboDate)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.btnSearch)
        Me.Controls.Add(Me.cboStudentName)
        Me.Controls.Add(Me.LabelControl13)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.cboDateTo)
        Me.Controls.Add(Me.cboDateFrom)
        Me.Name = "StudentRegister"
        Me.Text = "Student Register"
        CType(Me.cboStudentName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.cboPaymentDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMonthCount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateToDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateToMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateToYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFeePerMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFromDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFromMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFromYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSubjectName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTeacher.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGrade.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFrom.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegFee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherFee.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtRemarks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboStudentName As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDate As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents cboTeacher As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboGrade As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtFeePerMonth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnAddToList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNewStudent As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnMemberCard As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboSubjectName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtRegNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtRegFee As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtDeposit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtOtherFee As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents txtRemarks As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents cboDateFrom As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateTo As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMonthCount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateToDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateToMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateToYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateFromDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateFromMonth As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboDateFromYear As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn12 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents cboPaymentDay As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl22 As DevExpress.XtraEditors.LabelControl
End Class
