<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FnBMenu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FnBMenu))
        Me.btnDiningIn = New DevExpress.XtraEditors.SimpleButton
        Me.btnCloseBill = New DevExpress.XtraEditors.SimpleButton
        Me.btnTakeAway = New DevExpress.XtraEditors.SimpleButton
        Me.btnTable = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
        Me.btnBooking = New DevExpress.XtraEditors.SimpleButton
        Me.btnEntertaiment = New DevExpress.XtraEditors.SimpleButton
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.lblPageNo = New DevExpress.XtraEditors.LabelControl
        Me.btnPageNext = New DevExpress.XtraEditors.SimpleButton
        Me.btnFirstPage = New DevExpress.XtraEditors.SimpleButton
        Me.btnPagePrevius = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem30 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem29 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem28 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem27 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem26 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem25 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem24 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem23 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem22 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem21 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem20 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem19 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem18 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem17 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem16 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem15 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem14 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem13 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem12 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem11 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem10 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem09 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem08 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem07 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem06 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem05 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem04 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem03 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem02 = New DevExpress.XtraEditors.SimpleButton
        Me.btnItem01 = New DevExpress.XtraEditors.SimpleButton
        Me.txtPageNo = New DevExpress.XtraEditors.TextEdit
        Me.txtMaxPageNo = New DevExpress.XtraEditors.TextEdit
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDiningIn
        '
        Me.btnDiningIn.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiningIn.Appearance.Options.UseFont = True
        Me.btnDiningIn.Image = CType(resources.GetObject("btnDiningIn.Image"), System.Drawing.Image)
        Me.btnDiningIn.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDiningIn.Location = New System.Drawing.Point(299, 105)
        Me.btnDiningIn.Name = "btnDiningIn"
        Me.btnDiningIn.Size = New System.Drawing.Size(132, 74)
        Me.btnDiningIn.TabIndex = 0
        Me.btnDiningIn.Text = "Dining In (EXP)"
        '
        'btnCloseBill
        '
        Me.btnCloseBill.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseBill.Appearance.Options.UseFont = True
        Me.btnCloseBill.Image = CType(resources.GetObject("btnCloseBill.Image"), System.Drawing.Image)
        Me.btnCloseBill.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnCloseBill.Location = New System.Drawing.Point(437, 105)
        Me.btnCloseBill.Name = "btnCloseBill"
        Me.btnCloseBill.Size = New System.Drawing.Size(132, 74)
        Me.btnCloseBill.TabIndex = 1
        Me.btnCloseBill.Text = "All Bill"
        '
        'btnTakeAway
        '
        Me.btnTakeAway.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTakeAway.Appearance.Options.UseFont = True
        Me.btnTakeAway.Image = CType(resources.GetObject("btnTakeAway.Image"), System.Drawing.Image)
        Me.btnTakeAway.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTakeAway.Location = New System.Drawing.Point(161, 25)
        Me.btnTakeAway.Name = "btnTakeAway"
        Me.btnTakeAway.Size = New System.Drawing.Size(132, 74)
        Me.btnTakeAway.TabIndex = 2
        Me.btnTakeAway.Text = "Take Away"
        '
        'btnTable
        '
        Me.btnTable.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTable.Appearance.Options.UseFont = True
        Me.btnTable.Image = CType(resources.GetObject("btnTable.Image"), System.Drawing.Image)
        Me.btnTable.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnTable.Location = New System.Drawing.Point(161, 105)
        Me.btnTable.Name = "btnTable"
        Me.btnTable.Size = New System.Drawing.Size(132, 74)
        Me.btnTable.TabIndex = 3
        Me.btnTable.Text = "Table"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton1.Appearance.Options.UseFont = True
        Me.SimpleButton1.Image = CType(resources.GetObject("SimpleButton1.Image"), System.Drawing.Image)
        Me.SimpleButton1.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton1.Location = New System.Drawing.Point(23, 25)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(132, 74)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "Dining In"
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Image = CType(resources.GetObject("SimpleButton2.Image"), System.Drawing.Image)
        Me.SimpleButton2.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SimpleButton2.Location = New System.Drawing.Point(23, 105)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(132, 74)
        Me.SimpleButton2.TabIndex = 5
        Me.SimpleButton2.Text = "Close Bill"
        '
        'btnBooking
        '
        Me.btnBooking.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBooking.Appearance.Options.UseFont = True
        Me.btnBooking.Image = CType(resources.GetObject("btnBooking.Image"), System.Drawing.Image)
        Me.btnBooking.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBooking.Location = New System.Drawing.Point(299, 25)
        Me.btnBooking.Name = "btnBooking"
        Me.btnBooking.Size = New System.Drawing.Size(132, 74)
        Me.btnBooking.TabIndex = 6
        Me.btnBooking.Text = "Booking"
        '
        'btnEntertaiment
        '
        Me.btnEntertaiment.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntertaiment.Appearance.Options.UseFont = True
        Me.btnEntertaiment.Image = CType(resources.GetObject("btnEntertaiment.Image"), System.Drawing.Image)
        Me.btnEntertaiment.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnEntertaiment.Location = New System.Drawing.Point(437, 25)
        Me.btnEntertaiment.Name = "btnEntertaiment"
        Me.btnEntertaiment.Size = New System.Drawing.Size(132, 74)
        Me.btnEntertaiment.TabIndex = 7
        Me.btnEntertaiment.Text = "Entertaiment"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton3)
        Me.GroupControl1.Controls.Add(Me.btnClose)
        Me.GroupControl1.Controls.Add(Me.lblPageNo)
        Me.GroupControl1.Controls.Add(Me.btnPageNext)
        Me.GroupControl1.Controls.Add(Me.btnFirstPage)
        Me.GroupControl1.Controls.Add(Me.btnPagePrevius)
        Me.GroupControl1.Controls.Add(Me.btnItem30)
        Me.GroupControl1.Controls.Add(Me.btnItem29)
        Me.GroupControl1.Controls.Add(Me.btnItem28)
        Me.GroupControl1.Controls.Add(Me.btnItem27)
        Me.GroupControl1.Controls.Add(Me.btnItem26)
        Me.GroupControl1.Controls.Add(Me.btnItem25)
        Me.GroupControl1.Controls.Add(Me.btnItem24)
        Me.GroupControl1.Controls.Add(Me.btnItem23)
        Me.GroupControl1.Controls.Add(Me.btnItem22)
        Me.GroupControl1.Controls.Add(Me.btnItem21)
        Me.GroupControl1.Controls.Add(Me.btnItem20)
        Me.GroupControl1.Controls.Add(Me.btnItem19)
        Me.GroupControl1.Controls.Add(Me.btnItem18)
        Me.GroupControl1.Controls.Add(Me.btnItem17)
        Me.GroupControl1.Controls.Add(Me.btnItem16)
        Me.GroupControl1.Controls.Add(Me.btnItem15)
        Me.GroupControl1.Controls.Add(Me.btnItem14)
        Me.GroupControl1.Controls.Add(Me.btnItem13)
        Me.GroupControl1.Controls.Add(Me.btnItem12)
        Me.GroupControl1.Controls.Add(Me.btnItem11)
        Me.GroupControl1.Controls.Add(Me.btnItem10)
        Me.GroupControl1.Controls.Add(Me.btnItem09)
        Me.GroupControl1.Controls.Add(Me.btnItem08)
        Me.GroupControl1.Controls.Add(Me.btnItem07)
        Me.GroupControl1.Controls.Add(Me.btnItem06)
        Me.GroupControl1.Controls.Add(Me.btnItem05)
        Me.GroupControl1.Controls.Add(Me.btnItem04)
        Me.GroupControl1.Controls.Add(Me.btnItem03)
        Me.GroupControl1.Controls.Add(Me.btnItem02)
        Me.GroupControl1.Controls.Add(Me.btnItem01)
        Me.GroupControl1.Controls.Add(Me.txtPageNo)
        Me.GroupControl1.Controls.Add(Me.txtMaxPageNo)
        Me.GroupControl1.Location = New System.Drawing.Point(178, 138)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(43, 25)
        Me.GroupControl1.TabIndex = 9
        '
        'SimpleButton3
        '
        Me.SimpleButton3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SimpleButton3.Appearance.Options.UseFont = True
        Me.SimpleButton3.Appearance.Options.UseForeColor = True
        Me.SimpleButton3.Location = New System.Drawing.Point(18, 504)
        Me.SimpleButton3.Name = "SimpleButton3"
        Me.SimpleButton3.Size = New System.Drawing.Size(131, 72)
        Me.SimpleButton3.TabIndex = 38
        Me.SimpleButton3.Text = "-"
        '
        'btnClose
        '
        Me.btnClose.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnClose.Appearance.Options.UseFont = True
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(566, 504)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(131, 72)
        Me.btnClose.TabIndex = 37
        Me.btnClose.Text = "Exit"
        '
        'lblPageNo
        '
        Me.lblPageNo.Appearance.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPageNo.Location = New System.Drawing.Point(342, 582)
        Me.lblPageNo.Name = "lblPageNo"
        Me.lblPageNo.Size = New System.Drawing.Size(27, 18)
        Me.lblPageNo.TabIndex = 35
        Me.lblPageNo.Text = "1/1"
        '
        'btnPageNext
        '
        Me.btnPageNext.Image = CType(resources.GetObject("btnPageNext.Image"), System.Drawing.Image)
        Me.btnPageNext.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnPageNext.Location = New System.Drawing.Point(429, 504)
        Me.btnPageNext.Name = "btnPageNext"
        Me.btnPageNext.Size = New System.Drawing.Size(131, 72)
        Me.btnPageNext.TabIndex = 34
        '
        'btnFirstPage
        '
        Me.btnFirstPage.Image = CType(resources.GetObject("btnFirstPage.Image"), System.Drawing.Image)
        Me.btnFirstPage.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnFirstPage.Location = New System.Drawing.Point(292, 504)
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(131, 72)
        Me.btnFirstPage.TabIndex = 33
        '
        'btnPagePrevius
        '
        Me.btnPagePrevius.Image = CType(resources.GetObject("btnPagePrevius.Image"), System.Drawing.Image)
        Me.btnPagePrevius.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.btnPagePrevius.Location = New System.Drawing.Point(155, 504)
        Me.btnPagePrevius.Name = "btnPagePrevius"
        Me.btnPagePrevius.Size = New System.Drawing.Size(131, 72)
        Me.btnPagePrevius.TabIndex = 32
        '
        'btnItem30
        '
        Me.btnItem30.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem30.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem30.Appearance.Options.UseFont = True
        Me.btnItem30.Appearance.Options.UseForeColor = True
        Me.btnItem30.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem30.Location = New System.Drawing.Point(566, 426)
        Me.btnItem30.Name = "btnItem30"
        Me.btnItem30.Size = New System.Drawing.Size(131, 72)
        Me.btnItem30.TabIndex = 29
        '
        'btnItem29
        '
        Me.btnItem29.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem29.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem29.Appearance.Options.UseFont = True
        Me.btnItem29.Appearance.Options.UseForeColor = True
        Me.btnItem29.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem29.Location = New System.Drawing.Point(429, 426)
        Me.btnItem29.Name = "btnItem29"
        Me.btnItem29.Size = New System.Drawing.Size(131, 72)
        Me.btnItem29.TabIndex = 28
        '
        'btnItem28
        '
        Me.btnItem28.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem28.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem28.Appearance.Options.UseFont = True
        Me.btnItem28.Appearance.Options.UseForeColor = True
        Me.btnItem28.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem28.Location = New System.Drawing.Point(292, 426)
        Me.btnItem28.Name = "btnItem28"
        Me.btnItem28.Size = New System.Drawing.Size(131, 72)
        Me.btnItem28.TabIndex = 27
        '
        'btnItem27
        '
        Me.btnItem27.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem27.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem27.Appearance.Options.UseFont = True
        Me.btnItem27.Appearance.Options.UseForeColor = True
        Me.btnItem27.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem27.Location = New System.Drawing.Point(155, 426)
        Me.btnItem27.Name = "btnItem27"
        Me.btnItem27.Size = New System.Drawing.Size(131, 72)
        Me.btnItem27.TabIndex = 26
        '
        'btnItem26
        '
        Me.btnItem26.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem26.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem26.Appearance.Options.UseFont = True
        Me.btnItem26.Appearance.Options.UseForeColor = True
        Me.btnItem26.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem26.Location = New System.Drawing.Point(18, 426)
        Me.btnItem26.Name = "btnItem26"
        Me.btnItem26.Size = New System.Drawing.Size(131, 72)
        Me.btnItem26.TabIndex = 25
        '
        'btnItem25
        '
        Me.btnItem25.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem25.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem25.Appearance.Options.UseFont = True
        Me.btnItem25.Appearance.Options.UseForeColor = True
        Me.btnItem25.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem25.Location = New System.Drawing.Point(566, 348)
        Me.btnItem25.Name = "btnItem25"
        Me.btnItem25.Size = New System.Drawing.Size(131, 72)
        Me.btnItem25.TabIndex = 24
        '
        'btnItem24
        '
        Me.btnItem24.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem24.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem24.Appearance.Options.UseFont = True
        Me.btnItem24.Appearance.Options.UseForeColor = True
        Me.btnItem24.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem24.Location = New System.Drawing.Point(429, 348)
        Me.btnItem24.Name = "btnItem24"
        Me.btnItem24.Size = New System.Drawing.Size(131, 72)
        Me.btnItem24.TabIndex = 23
        '
        'btnItem23
        '
        Me.btnItem23.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem23.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem23.Appearance.Options.UseFont = True
        Me.btnItem23.Appearance.Options.UseForeColor = True
        Me.btnItem23.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem23.Location = New System.Drawing.Point(292, 348)
        Me.btnItem23.Name = "btnItem23"
        Me.btnItem23.Size = New System.Drawing.Size(131, 72)
        Me.btnItem23.TabIndex = 22
        '
        'btnItem22
        '
        Me.btnItem22.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem22.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem22.Appearance.Options.UseFont = True
        Me.btnItem22.Appearance.Options.UseForeColor = True
        Me.btnItem22.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem22.Location = New System.Drawing.Point(155, 348)
        Me.btnItem22.Name = "btnItem22"
        Me.btnItem22.Size = New System.Drawing.Size(131, 72)
        Me.btnItem22.TabIndex = 21
        '
        'btnItem21
        '
        Me.btnItem21.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem21.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        Me.btnItem21.Appearance.Options.UseFont = True
        Me.btnItem21.Appearance.Options.UseForeColor = True
        Me.btnItem21.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem21.Location = New System.Drawing.Point(18, 348)
        Me.btnItem21.Name = "btnItem21"
        Me.btnItem21.Size = New System.Drawing.Size(131, 72)
        Me.btnItem21.TabIndex = 20
        '
        'btnItem20
        '
        Me.btnItem20.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem20.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem20.Appearance.Options.UseFont = True
        Me.btnItem20.Appearance.Options.UseForeColor = True
        Me.btnItem20.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem20.Location = New System.Drawing.Point(566, 270)
        Me.btnItem20.Name = "btnItem20"
        Me.btnItem20.Size = New System.Drawing.Size(131, 72)
        Me.btnItem20.TabIndex = 19
        '
        'btnItem19
        '
        Me.btnItem19.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem19.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem19.Appearance.Options.UseFont = True
        Me.btnItem19.Appearance.Options.UseForeColor = True
        Me.btnItem19.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem19.Location = New System.Drawing.Point(429, 270)
        Me.btnItem19.Name = "btnItem19"
        Me.btnItem19.Size = New System.Drawing.Size(131, 72)
        Me.btnItem19.TabIndex = 18
        '
        'btnItem18
        '
        Me.btnItem18.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem18.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem18.Appearance.Options.UseFont = True
        Me.btnItem18.Appearance.Options.UseForeColor = True
        Me.btnItem18.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem18.Location = New System.Drawing.Point(292, 270)
        Me.btnItem18.Name = "btnItem18"
        Me.btnItem18.Size = New System.Drawing.Size(131, 72)
        Me.btnItem18.TabIndex = 17
        '
        'btnItem17
        '
        Me.btnItem17.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem17.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem17.Appearance.Options.UseFont = True
        Me.btnItem17.Appearance.Options.UseForeColor = True
        Me.btnItem17.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem17.Location = New System.Drawing.Point(155, 270)
        Me.btnItem17.Name = "btnItem17"
        Me.btnItem17.Size = New System.Drawing.Size(131, 72)
        Me.btnItem17.TabIndex = 16
        '
        'btnItem16
        '
        Me.btnItem16.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem16.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem16.Appearance.Options.UseFont = True
        Me.btnItem16.Appearance.Options.UseForeColor = True
        Me.btnItem16.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem16.Location = New System.Drawing.Point(18, 270)
        Me.btnItem16.Name = "btnItem16"
        Me.btnItem16.Size = New System.Drawing.Size(131, 72)
        Me.btnItem16.TabIndex = 15
        '
        'btnItem15
        '
        Me.btnItem15.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem15.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem15.Appearance.Options.UseFont = True
        Me.btnItem15.Appearance.Options.UseForeColor = True
        Me.btnItem15.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem15.Location = New System.Drawing.Point(566, 192)
        Me.btnItem15.Name = "btnItem15"
        Me.btnItem15.Size = New System.Drawing.Size(131, 72)
        Me.btnItem15.TabIndex = 14
        '
        'btnItem14
        '
        Me.btnItem14.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem14.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem14.Appearance.Options.UseFont = True
        Me.btnItem14.Appearance.Options.UseForeColor = True
        Me.btnItem14.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem14.Location = New System.Drawing.Point(429, 192)
        Me.btnItem14.Name = "btnItem14"
        Me.btnItem14.Size = New System.Drawing.Size(131, 72)
        Me.btnItem14.TabIndex = 13
        '
        'btnItem13
        '
        Me.btnItem13.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem13.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem13.Appearance.Options.UseFont = True
        Me.btnItem13.Appearance.Options.UseForeColor = True
        Me.btnItem13.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem13.Location = New System.Drawing.Point(292, 192)
        Me.btnItem13.Name = "btnItem13"
        Me.btnItem13.Size = New System.Drawing.Size(131, 72)
        Me.btnItem13.TabIndex = 12
        '
        'btnItem12
        '
        Me.btnItem12.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem12.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem12.Appearance.Options.UseFont = True
        Me.btnItem12.Appearance.Options.UseForeColor = True
        Me.btnItem12.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem12.Location = New System.Drawing.Point(155, 192)
        Me.btnItem12.Name = "btnItem12"
        Me.btnItem12.Size = New System.Drawing.Size(131, 72)
        Me.btnItem12.TabIndex = 11
        '
        'btnItem11
        '
        Me.btnItem11.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem11.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.btnItem11.Appearance.Options.UseFont = True
        Me.btnItem11.Appearance.Options.UseForeColor = True
        Me.btnItem11.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem11.Location = New System.Drawing.Point(18, 192)
        Me.btnItem11.Name = "btnItem11"
        Me.btnItem11.Size = New System.Drawing.Size(131, 72)
        Me.btnItem11.TabIndex = 10
        '
        'btnItem10
        '
        Me.btnItem10.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem10.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem10.Appearance.Options.UseFont = True
        Me.btnItem10.Appearance.Options.UseForeColor = True
        Me.btnItem10.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem10.Location = New System.Drawing.Point(566, 114)
        Me.btnItem10.Name = "btnItem10"
        Me.btnItem10.Size = New System.Drawing.Size(131, 72)
        Me.btnItem10.TabIndex = 9
        '
        'btnItem09
        '
        Me.btnItem09.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem09.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem09.Appearance.Options.UseFont = True
        Me.btnItem09.Appearance.Options.UseForeColor = True
        Me.btnItem09.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem09.Location = New System.Drawing.Point(429, 114)
        Me.btnItem09.Name = "btnItem09"
        Me.btnItem09.Size = New System.Drawing.Size(131, 72)
        Me.btnItem09.TabIndex = 8
        '
        'btnItem08
        '
        Me.btnItem08.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem08.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem08.Appearance.Options.UseFont = True
        Me.btnItem08.Appearance.Options.UseForeColor = True
        Me.btnItem08.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem08.Location = New System.Drawing.Point(292, 114)
        Me.btnItem08.Name = "btnItem08"
        Me.btnItem08.Size = New System.Drawing.Size(131, 72)
        Me.btnItem08.TabIndex = 7
        '
        'btnItem07
        '
        Me.btnItem07.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem07.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem07.Appearance.Options.UseFont = True
        Me.btnItem07.Appearance.Options.UseForeColor = True
        Me.btnItem07.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem07.Location = New System.Drawing.Point(155, 114)
        Me.btnItem07.Name = "btnItem07"
        Me.btnItem07.Size = New System.Drawing.Size(131, 72)
        Me.btnItem07.TabIndex = 6
        '
        'btnItem06
        '
        Me.btnItem06.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem06.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem06.Appearance.Options.UseFont = True
        Me.btnItem06.Appearance.Options.UseForeColor = True
        Me.btnItem06.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem06.Location = New System.Drawing.Point(18, 114)
        Me.btnItem06.Name = "btnItem06"
        Me.btnItem06.Size = New System.Drawing.Size(131, 72)
        Me.btnItem06.TabIndex = 5
        '
        'btnItem05
        '
        Me.btnItem05.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem05.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem05.Appearance.Options.UseFont = True
        Me.btnItem05.Appearance.Options.UseForeColor = True
        Me.btnItem05.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem05.Location = New System.Drawing.Point(566, 36)
        Me.btnItem05.Name = "btnItem05"
        Me.btnItem05.Size = New System.Drawing.Size(131, 72)
        Me.btnItem05.TabIndex = 4
        '
        'btnItem04
        '
        Me.btnItem04.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem04.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem04.Appearance.Options.UseFont = True
        Me.btnItem04.Appearance.Options.UseForeColor = True
        Me.btnItem04.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem04.Location = New System.Drawing.Point(429, 36)
        Me.btnItem04.Name = "btnItem04"
        Me.btnItem04.Size = New System.Drawing.Size(131, 72)
        Me.btnItem04.TabIndex = 3
        '
        'btnItem03
        '
        Me.btnItem03.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem03.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem03.Appearance.Options.UseFont = True
        Me.btnItem03.Appearance.Options.UseForeColor = True
        Me.btnItem03.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem03.Location = New System.Drawing.Point(292, 36)
        Me.btnItem03.Name = "btnItem03"
        Me.btnItem03.Size = New System.Drawing.Size(131, 72)
        Me.btnItem03.TabIndex = 2
        '
        'btnItem02
        '
        Me.btnItem02.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem02.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem02.Appearance.Options.UseFont = True
        Me.btnItem02.Appearance.Options.UseForeColor = True
        Me.btnItem02.ImageIndex = 0
        Me.btnItem02.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem02.Location = New System.Drawing.Point(155, 36)
        Me.btnItem02.Name = "btnItem02"
        Me.btnItem02.Size = New System.Drawing.Size(131, 72)
        Me.btnItem02.TabIndex = 1
        '
        'btnItem01
        '
        Me.btnItem01.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnItem01.Appearance.ForeColor = System.Drawing.Color.SlateBlue
        Me.btnItem01.Appearance.Options.UseFont = True
        Me.btnItem01.Appearance.Options.UseForeColor = True
        Me.btnItem01.ImageIndex = 0
        Me.btnItem01.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnItem01.Location = New System.Drawing.Point(18, 36)
        Me.btnItem01.Name = "btnItem01"
        Me.btnItem01.Size = New System.Drawing.Size(131, 72)
        Me.btnItem01.TabIndex = 0
        '
        'txtPageNo
        '
        Me.txtPageNo.Location = New System.Drawing.Point(310, 534)
        Me.txtPageNo.Name = "txtPageNo"
        Me.txtPageNo.Size = New System.Drawing.Size(100, 20)
        Me.txtPageNo.TabIndex = 36
        '
        'txtMaxPageNo
        '
        Me.txtMaxPageNo.Location = New System.Drawing.Point(446, 523)
        Me.txtMaxPageNo.Name = "txtMaxPageNo"
        Me.txtMaxPageNo.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxPageNo.TabIndex = 39
        '
        'FnBMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 349)
        Me.Controls.Add(Me.btnEntertaiment)
        Me.Controls.Add(Me.btnBooking)
        Me.Controls.Add(Me.SimpleButton2)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.btnTable)
        Me.Controls.Add(Me.btnTakeAway)
        Me.Controls.Add(Me.btnCloseBill)
        Me.Controls.Add(Me.btnDiningIn)
        Me.Controls.Add(Me.GroupControl1)
        Me.Name = "FnBMenu"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Menu"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDiningIn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCloseBill As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTakeAway As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnTable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBooking As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEntertaiment As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblPageNo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPageNext As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnFirstPage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPagePrevius As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem30 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem27 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem22 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem09 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem08 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem07 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem06 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem05 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem04 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem03 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem02 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnItem01 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtPageNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtMaxPageNo As DevExpress.XtraEditors.TextEdit
End Class
