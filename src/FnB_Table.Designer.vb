<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FnB_Table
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FnB_Table))
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton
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
        Me.lblAvailableTable = New DevExpress.XtraEditors.LabelControl
        Me.lblBusyTable = New DevExpress.XtraEditors.LabelControl
        Me.txtAvaibleTable = New DevExpress.XtraEditors.TextEdit
        Me.txtBusyTable = New DevExpress.XtraEditors.TextEdit
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.picBusy = New DevExpress.XtraEditors.PictureEdit
        Me.picReady = New DevExpress.XtraEditors.PictureEdit
        Me.picBooking = New DevExpress.XtraEditors.PictureEdit
        Me.picElse = New DevExpress.XtraEditors.PictureEdit
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.lblCategory = New DevExpress.XtraEditors.LabelControl
        Me.btnRefreshTable = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtSelectedTableNo = New DevExpress.XtraEditors.TextEdit
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAvaibleTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusyTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBusy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReady.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBooking.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picElse.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSelectedTableNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.SimpleButton2)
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
        Me.GroupControl1.Location = New System.Drawing.Point(284, 39)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(716, 608)
        Me.GroupControl1.TabIndex = 2
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SimpleButton2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SimpleButton2.Appearance.Options.UseFont = True
        Me.SimpleButton2.Appearance.Options.UseForeColor = True
        Me.SimpleButton2.Location = New System.Drawing.Point(18, 504)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(131, 72)
        Me.SimpleButton2.TabIndex = 38
        Me.SimpleButton2.Text = "-"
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
        Me.btnPageNext.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnPageNext.Location = New System.Drawing.Point(429, 504)
        Me.btnPageNext.Name = "btnPageNext"
        Me.btnPageNext.Size = New System.Drawing.Size(131, 72)
        Me.btnPageNext.TabIndex = 34
        '
        'btnFirstPage
        '
        Me.btnFirstPage.Image = CType(resources.GetObject("btnFirstPage.Image"), System.Drawing.Image)
        Me.btnFirstPage.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnFirstPage.Location = New System.Drawing.Point(292, 504)
        Me.btnFirstPage.Name = "btnFirstPage"
        Me.btnFirstPage.Size = New System.Drawing.Size(131, 72)
        Me.btnFirstPage.TabIndex = 33
        '
        'btnPagePrevius
        '
        Me.btnPagePrevius.Image = CType(resources.GetObject("btnPagePrevius.Image"), System.Drawing.Image)
        Me.btnPagePrevius.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleCenter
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
        Me.btnItem30.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem29.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem28.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem27.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem26.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem25.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem24.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem23.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem22.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem21.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem20.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem19.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem18.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem17.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem16.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem15.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem14.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem13.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem12.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem11.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem10.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem09.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem08.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem07.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem06.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem05.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem04.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem03.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem02.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        Me.btnItem01.ImageLocation = DevExpress.XtraEditors.ImageLocation.MiddleLeft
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
        'lblAvailableTable
        '
        Me.lblAvailableTable.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAvailableTable.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblAvailableTable.Location = New System.Drawing.Point(12, 113)
        Me.lblAvailableTable.Name = "lblAvailableTable"
        Me.lblAvailableTable.Size = New System.Drawing.Size(134, 23)
        Me.lblAvailableTable.TabIndex = 3
        Me.lblAvailableTable.Text = "Availble Table"
        '
        'lblBusyTable
        '
        Me.lblBusyTable.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBusyTable.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblBusyTable.Location = New System.Drawing.Point(12, 198)
        Me.lblBusyTable.Name = "lblBusyTable"
        Me.lblBusyTable.Size = New System.Drawing.Size(104, 23)
        Me.lblBusyTable.TabIndex = 4
        Me.lblBusyTable.Text = "Busy Table"
        '
        'txtAvaibleTable
        '
        Me.txtAvaibleTable.Location = New System.Drawing.Point(12, 142)
        Me.txtAvaibleTable.Name = "txtAvaibleTable"
        Me.txtAvaibleTable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAvaibleTable.Properties.Appearance.Options.UseFont = True
        Me.txtAvaibleTable.Properties.Appearance.Options.UseTextOptions = True
        Me.txtAvaibleTable.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtAvaibleTable.Properties.ReadOnly = True
        Me.txtAvaibleTable.Size = New System.Drawing.Size(134, 26)
        Me.txtAvaibleTable.TabIndex = 5
        '
        'txtBusyTable
        '
        Me.txtBusyTable.Location = New System.Drawing.Point(12, 227)
        Me.txtBusyTable.Name = "txtBusyTable"
        Me.txtBusyTable.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBusyTable.Properties.Appearance.Options.UseFont = True
        Me.txtBusyTable.Properties.Appearance.Options.UseTextOptions = True
        Me.txtBusyTable.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtBusyTable.Properties.ReadOnly = True
        Me.txtBusyTable.Size = New System.Drawing.Size(134, 26)
        Me.txtBusyTable.TabIndex = 6
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Light On32.ico")
        '
        'picBusy
        '
        Me.picBusy.EditValue = resources.GetObject("picBusy.EditValue")
        Me.picBusy.Location = New System.Drawing.Point(1033, 44)
        Me.picBusy.Name = "picBusy"
        Me.picBusy.Size = New System.Drawing.Size(67, 50)
        Me.picBusy.TabIndex = 7
        '
        'picReady
        '
        Me.picReady.EditValue = resources.GetObject("picReady.EditValue")
        Me.picReady.Location = New System.Drawing.Point(1033, 100)
        Me.picReady.Name = "picReady"
        Me.picReady.Size = New System.Drawing.Size(67, 50)
        Me.picReady.TabIndex = 8
        '
        'picBooking
        '
        Me.picBooking.EditValue = resources.GetObject("picBooking.EditValue")
        Me.picBooking.Location = New System.Drawing.Point(1033, 156)
        Me.picBooking.Name = "picBooking"
        Me.picBooking.Size = New System.Drawing.Size(67, 50)
        Me.picBooking.TabIndex = 9
        '
        'picElse
        '
        Me.picElse.EditValue = resources.GetObject("picElse.EditValue")
        Me.picElse.Location = New System.Drawing.Point(1033, 212)
        Me.picElse.Name = "picElse"
        Me.picElse.Size = New System.Drawing.Size(67, 50)
        Me.picElse.TabIndex = 10
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl1.Location = New System.Drawing.Point(1106, 57)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(52, 23)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "BUSY"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl2.Location = New System.Drawing.Point(1106, 113)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(108, 23)
        Me.LabelControl2.TabIndex = 12
        Me.LabelControl2.Text = "AVAILABLE"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl3.Location = New System.Drawing.Point(1106, 169)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(82, 23)
        Me.LabelControl3.TabIndex = 13
        Me.LabelControl3.Text = "BOOKED"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl4.Location = New System.Drawing.Point(1106, 225)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(68, 23)
        Me.LabelControl4.TabIndex = 14
        Me.LabelControl4.Text = "OTHER"
        '
        'lblCategory
        '
        Me.lblCategory.Appearance.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCategory.Appearance.ForeColor = System.Drawing.Color.Orange
        Me.lblCategory.Location = New System.Drawing.Point(23, 21)
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Size = New System.Drawing.Size(144, 39)
        Me.lblCategory.TabIndex = 15
        Me.lblCategory.Text = "Category"
        '
        'btnRefreshTable
        '
        Me.btnRefreshTable.Appearance.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshTable.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.btnRefreshTable.Appearance.Options.UseFont = True
        Me.btnRefreshTable.Appearance.Options.UseForeColor = True
        Me.btnRefreshTable.Location = New System.Drawing.Point(1033, 289)
        Me.btnRefreshTable.Name = "btnRefreshTable"
        Me.btnRefreshTable.Size = New System.Drawing.Size(228, 57)
        Me.btnRefreshTable.TabIndex = 16
        Me.btnRefreshTable.Text = "Refresh Table"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.LabelControl5.Location = New System.Drawing.Point(12, 289)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(139, 23)
        Me.LabelControl5.TabIndex = 17
        Me.LabelControl5.Text = "Selected Table"
        '
        'txtSelectedTableNo
        '
        Me.txtSelectedTableNo.Location = New System.Drawing.Point(12, 318)
        Me.txtSelectedTableNo.Name = "txtSelectedTableNo"
        Me.txtSelectedTableNo.Properties.Appearance.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSelectedTableNo.Properties.Appearance.Options.UseFont = True
        Me.txtSelectedTableNo.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSelectedTableNo.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.txtSelectedTableNo.Properties.ReadOnly = True
        Me.txtSelectedTableNo.Size = New System.Drawing.Size(134, 26)
        Me.txtSelectedTableNo.TabIndex = 18
        '
        'FnB_Table
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 687)
        Me.Controls.Add(Me.txtSelectedTableNo)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.btnRefreshTable)
        Me.Controls.Add(Me.lblCategory)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.picElse)
        Me.Controls.Add(Me.picBooking)
        Me.Controls.Add(Me.picReady)
        Me.Controls.Add(Me.picBusy)
        Me.Controls.Add(Me.txtBusyTable)
        Me.Controls.Add(Me.txtAvaibleTable)
        Me.Controls.Add(Me.lblBusyTable)
        Me.Controls.Add(Me.lblAvailableTable)
        Me.MaximumSize = New System.Drawing.Size(1300, 726)
        Me.MinimumSize = New System.Drawing.Size(1300, 726)
        Me.Name = "FnB_Table"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Table"
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPageNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAvaibleTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusyTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBusy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReady.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBooking.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picElse.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSelectedTableNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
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
    Friend WithEvents lblAvailableTable As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblBusyTable As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAvaibleTable As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBusyTable As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents picBusy As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picReady As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picBooking As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picElse As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblCategory As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnRefreshTable As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSelectedTableNo As DevExpress.XtraEditors.TextEdit
End Class
