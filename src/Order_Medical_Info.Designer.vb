Partial Class Order
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Order))
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule8 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule9 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule7 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule4 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule6 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule12 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule11 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule5 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Dim ConditionValidationRule10 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        ConditionValidationRule8 = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        ConditionValidationRule9 = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        ConditionValidationRule7 = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtCode = New DevExpress.XtraEditors.TextEdit
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl
        Me.txtMemberCard = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl67 = New DevExpress.XtraEditors.LabelControl
        Me.btnLoadCustomer = New DevExpress.XtraEditors.SimpleButton
        Me.txtEmail = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl
        Me.txtHPNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl
        Me.txtTelNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl
        Me.cboYear = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboMonth = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboDay = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl
        Me.txtAddress3 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress2 = New DevExpress.XtraEditors.TextEdit
        Me.txtAddress1 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl
        Me.txtICNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtName = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.rbRace = New DevExpress.XtraEditors.RadioGroup
        Me.txtOccupation = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl
        Me.txtADD_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl
        Me.txtAX_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl
        Me.txtCYL_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl
        Me.txtSPH_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl
        Me.txtVA_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.txtPrism_R_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl3 = New DevExpress.XtraEditors.GroupControl
        Me.txtADD_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl
        Me.txtAX_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl
        Me.txtCYL_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl
        Me.txtSPH_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl
        Me.txtVA_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.txtPrism_L_NEW = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl4 = New DevExpress.XtraEditors.GroupControl
        Me.txtADD_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl
        Me.txtAX_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl
        Me.txtCYL_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl
        Me.txtSPH_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl
        Me.txtVA_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.txtPrism_R_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl
        Me.GroupControl5 = New DevExpress.XtraEditors.GroupControl
        Me.txtADD_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl
        Me.txtAX_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl
        Me.txtCYL_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl
        Me.txtSPH_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl
        Me.txtVA_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.txtPrism_L_OLD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl38 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl
        Me.txtOrderPower = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl
        Me.txtRemark1 = New DevExpress.XtraEditors.TextEdit
        Me.chkDistantOnly = New DevExpress.XtraEditors.CheckEdit
        Me.chkReadingOnly = New DevExpress.XtraEditors.CheckEdit
        Me.chkReservedOnly = New DevExpress.XtraEditors.CheckEdit
        Me.chkBoth = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl
        Me.cboOrderDate = New DevExpress.XtraEditors.DateEdit
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl
        Me.cboOrderBy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.cboSupplier = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl
        Me.txtFrame = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl45 = New DevExpress.XtraEditors.LabelControl
        Me.txtLense = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl46 = New DevExpress.XtraEditors.LabelControl
        Me.txtRemark2 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl47 = New DevExpress.XtraEditors.LabelControl
        Me.txtContactLenses = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl48 = New DevExpress.XtraEditors.LabelControl
        Me.txtRemark3 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl49 = New DevExpress.XtraEditors.LabelControl
        Me.txtPD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl50 = New DevExpress.XtraEditors.LabelControl
        Me.txtNPD = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl51 = New DevExpress.XtraEditors.LabelControl
        Me.txtPupillHeight_R = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl52 = New DevExpress.XtraEditors.LabelControl
        Me.txtPupillHeight_L = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl53 = New DevExpress.XtraEditors.LabelControl
        Me.txtSegmentHeight_R = New DevExpress.XtraEditors.TextEdit
        Me.txtSegmentHeight_L = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl54 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl55 = New DevExpress.XtraEditors.LabelControl
        Me.txtDecentration_In = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl56 = New DevExpress.XtraEditors.LabelControl
        Me.txtDecentration_Out = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl57 = New DevExpress.XtraEditors.LabelControl
        Me.txtOther = New DevExpress.XtraEditors.TextEdit
        Me.chkOwnFrame = New DevExpress.XtraEditors.CheckEdit
        Me.chkOwnLense = New DevExpress.XtraEditors.CheckEdit
        Me.chkCustomerOwnRisk = New DevExpress.XtraEditors.CheckEdit
        Me.GroupControl6 = New DevExpress.XtraEditors.GroupControl
        Me.LabelControl70 = New DevExpress.XtraEditors.LabelControl
        Me.txtPriceOther = New DevExpress.XtraEditors.TextEdit
        Me.txtPriceContactLense = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl65 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl62 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl61 = New DevExpress.XtraEditors.LabelControl
        Me.txtPriceBalance = New DevExpress.XtraEditors.TextEdit
        Me.txtPriceDeposit = New DevExpress.XtraEditors.TextEdit
        Me.txtPriceTotal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl60 = New DevExpress.XtraEditors.LabelControl
        Me.txtPriceLense = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl59 = New DevExpress.XtraEditors.LabelControl
        Me.txtPriceFrame = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl58 = New DevExpress.XtraEditors.LabelControl
        Me.cboAttendedBy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl64 = New DevExpress.XtraEditors.LabelControl
        Me.chkDocPrescription = New DevExpress.XtraEditors.CheckEdit
        Me.chkFollowOldPower = New DevExpress.XtraEditors.CheckEdit
        Me.cboPrescribeBy = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl63 = New DevExpress.XtraEditors.LabelControl
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave2 = New DevExpress.XtraEditors.SimpleButton
        Me.DxValidationProvider1 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton
        Me.btnTransferToCashSales = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtAge = New DevExpress.XtraEditors.TextEdit
        Me.txtRemark4 = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl66 = New DevExpress.XtraEditors.LabelControl
        Me.lblItemName1 = New DevExpress.XtraEditors.LabelControl
        Me.lblItemName2 = New DevExpress.XtraEditors.LabelControl
        Me.lblItemName3 = New DevExpress.XtraEditors.LabelControl
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit
        Me.PictureEdit2 = New DevExpress.XtraEditors.PictureEdit
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cboLense = New DevExpress.XtraEditors.LookUpEdit
        Me.txtRemark = New DevExpress.XtraEditors.MemoEdit
        Me.LabelControl68 = New DevExpress.XtraEditors.LabelControl
        Me.txtMemberCardNo = New DevExpress.XtraEditors.TextEdit
        Me.DxValidationProvider2 = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.LabelControl69 = New DevExpress.XtraEditors.LabelControl
        Me.txtOtherItem = New DevExpress.XtraEditors.TextEdit
        Me.lblItemName4 = New DevExpress.XtraEditors.LabelControl
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn_TotalAmount = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.GridColumn12 = New DevExpress.XtraGrid.Columns.GridColumn
        Me.txtUnitCost = New DevExpress.XtraEditors.TextEdit
        Me.btnAddToList = New DevExpress.XtraEditors.SimpleButton
        Me.txtQty = New DevExpress.XtraEditors.TextEdit
        Me.txtSubTotal = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl73 = New DevExpress.XtraEditors.LabelControl
        Me.txtDiscount = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl74 = New DevExpress.XtraEditors.LabelControl
        Me.cboUOM = New DevExpress.XtraEditors.ComboBoxEdit
        Me.LabelControl75 = New DevExpress.XtraEditors.LabelControl
        Me.txtUnitPrice = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl76 = New DevExpress.XtraEditors.LabelControl
        Me.cboCategory = New DevExpress.XtraEditors.LookUpEdit
        Me.LabelControl71 = New DevExpress.XtraEditors.LabelControl
        Me.LabelControl72 = New DevExpress.XtraEditors.LabelControl
        Me.cboItem = New DevExpress.XtraEditors.LookUpEdit
        Me.chkNoNeedStockControl = New DevExpress.XtraEditors.CheckEdit
        Me.txtBalance = New DevExpress.XtraEditors.TextEdit
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.txtMemberCard.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHPNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtICNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbRace.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOccupation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.txtADD_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAX_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCYL_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSPH_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVA_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrism_R_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl3.SuspendLayout()
        CType(Me.txtADD_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAX_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCYL_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSPH_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVA_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrism_L_NEW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl4.SuspendLayout()
        CType(Me.txtADD_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAX_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCYL_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSPH_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVA_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrism_R_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl5.SuspendLayout()
        CType(Me.txtADD_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAX_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCYL_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSPH_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVA_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrism_L_OLD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOrderPower.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDistantOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReadingOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkReservedOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBoth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOrderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOrderDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboOrderBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFrame.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactLenses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNPD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPupillHeight_R.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPupillHeight_L.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSegmentHeight_R.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSegmentHeight_L.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDecentration_In.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDecentration_Out.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOwnFrame.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOwnLense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCustomerOwnRisk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl6.SuspendLayout()
        CType(Me.txtPriceOther.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceContactLense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceDeposit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceLense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPriceFrame.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAttendedBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDocPrescription.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkFollowOldPower.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPrescribeBy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAge.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cboLense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DxValidationProvider2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUOM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(26, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "CODE"
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(76, 9)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCode.Properties.Appearance.Options.UseFont = True
        Me.txtCode.Size = New System.Drawing.Size(143, 21)
        Me.txtCode.TabIndex = 199
        Me.txtCode.TabStop = False
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.txtMemberCard)
        Me.GroupControl1.Controls.Add(Me.LabelControl67)
        Me.GroupControl1.Controls.Add(Me.btnLoadCustomer)
        Me.GroupControl1.Controls.Add(Me.txtEmail)
        Me.GroupControl1.Controls.Add(Me.LabelControl12)
        Me.GroupControl1.Controls.Add(Me.txtHPNo)
        Me.GroupControl1.Controls.Add(Me.LabelControl11)
        Me.GroupControl1.Controls.Add(Me.LabelControl10)
        Me.GroupControl1.Controls.Add(Me.txtTelNo)
        Me.GroupControl1.Controls.Add(Me.LabelControl8)
        Me.GroupControl1.Controls.Add(Me.LabelControl7)
        Me.GroupControl1.Controls.Add(Me.cboYear)
        Me.GroupControl1.Controls.Add(Me.cboMonth)
        Me.GroupControl1.Controls.Add(Me.cboDay)
        Me.GroupControl1.Controls.Add(Me.LabelControl6)
        Me.GroupControl1.Controls.Add(Me.txtAddress3)
        Me.GroupControl1.Controls.Add(Me.txtAddress2)
        Me.GroupControl1.Controls.Add(Me.txtAddress1)
        Me.GroupControl1.Controls.Add(Me.LabelControl5)
        Me.GroupControl1.Controls.Add(Me.txtICNo)
        Me.GroupControl1.Controls.Add(Me.LabelControl3)
        Me.GroupControl1.Controls.Add(Me.txtName)
        Me.GroupControl1.Controls.Add(Me.LabelControl2)
        Me.GroupControl1.Location = New System.Drawing.Point(11, 36)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(725, 145)
        Me.GroupControl1.TabIndex = 2
        Me.GroupControl1.Text = "Personal Data"
        '
        'txtMemberCard
        '
        Me.txtMemberCard.EnterMoveNextControl = True
        Me.txtMemberCard.Location = New System.Drawing.Point(64, 110)
        Me.txtMemberCard.Name = "txtMemberCard"
        Me.txtMemberCard.Size = New System.Drawing.Size(199, 20)
        Me.txtMemberCard.TabIndex = 6
        '
        'LabelControl67
        '
        Me.LabelControl67.Location = New System.Drawing.Point(14, 113)
        Me.LabelControl67.Name = "LabelControl67"
        Me.LabelControl67.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl67.TabIndex = 40
        Me.LabelControl67.Text = "Card No"
        '
        'btnLoadCustomer
        '
        Me.btnLoadCustomer.Location = New System.Drawing.Point(579, 113)
        Me.btnLoadCustomer.Name = "btnLoadCustomer"
        Me.btnLoadCustomer.Size = New System.Drawing.Size(103, 23)
        Me.btnLoadCustomer.TabIndex = 39
        Me.btnLoadCustomer.Text = "Load Customer"
        '
        'txtEmail
        '
        Me.txtEmail.EnterMoveNextControl = True
        Me.txtEmail.Location = New System.Drawing.Point(303, 84)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(124, 20)
        Me.txtEmail.TabIndex = 9
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(272, 87)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl12.TabIndex = 34
        Me.LabelControl12.Text = "Email"
        '
        'txtHPNo
        '
        Me.txtHPNo.EnterMoveNextControl = True
        Me.txtHPNo.Location = New System.Drawing.Point(303, 58)
        Me.txtHPNo.Name = "txtHPNo"
        Me.txtHPNo.Size = New System.Drawing.Size(124, 20)
        Me.txtHPNo.TabIndex = 8
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(272, 61)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl11.TabIndex = 32
        Me.LabelControl11.Text = "HP No"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(272, 35)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl10.TabIndex = 31
        Me.LabelControl10.Text = "Tel"
        '
        'txtTelNo
        '
        Me.txtTelNo.EnterMoveNextControl = True
        Me.txtTelNo.Location = New System.Drawing.Point(303, 32)
        Me.txtTelNo.Name = "txtTelNo"
        Me.txtTelNo.Size = New System.Drawing.Size(124, 20)
        Me.txtTelNo.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(171, 87)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl8.TabIndex = 27
        Me.LabelControl8.Text = "/"
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(112, 87)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(4, 13)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "/"
        '
        'cboYear
        '
        Me.cboYear.EnterMoveNextControl = True
        Me.cboYear.Location = New System.Drawing.Point(179, 84)
        Me.cboYear.Name = "cboYear"
        Me.cboYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYear.Size = New System.Drawing.Size(84, 20)
        Me.cboYear.TabIndex = 5
        '
        'cboMonth
        '
        Me.cboMonth.EnterMoveNextControl = True
        Me.cboMonth.Location = New System.Drawing.Point(121, 84)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboMonth.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12"})
        Me.cboMonth.Size = New System.Drawing.Size(45, 20)
        Me.cboMonth.TabIndex = 4
        '
        'cboDay
        '
        Me.cboDay.EnterMoveNextControl = True
        Me.cboDay.Location = New System.Drawing.Point(64, 84)
        Me.cboDay.Name = "cboDay"
        Me.cboDay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDay.Properties.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cboDay.Size = New System.Drawing.Size(45, 20)
        Me.cboDay.TabIndex = 3
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(14, 87)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "DOB"
        '
        'txtAddress3
        '
        Me.txtAddress3.Location = New System.Drawing.Point(494, 84)
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Size = New System.Drawing.Size(188, 20)
        Me.txtAddress3.TabIndex = 12
        '
        'txtAddress2
        '
        Me.txtAddress2.EnterMoveNextControl = True
        Me.txtAddress2.Location = New System.Drawing.Point(494, 58)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(188, 20)
        Me.txtAddress2.TabIndex = 11
        '
        'txtAddress1
        '
        Me.txtAddress1.EnterMoveNextControl = True
        Me.txtAddress1.Location = New System.Drawing.Point(494, 32)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(188, 20)
        Me.txtAddress1.TabIndex = 10
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtAddress1, ConditionValidationRule1)
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(440, 35)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(39, 13)
        Me.LabelControl5.TabIndex = 6
        Me.LabelControl5.Text = "Address"
        '
        'txtICNo
        '
        Me.txtICNo.EnterMoveNextControl = True
        Me.txtICNo.Location = New System.Drawing.Point(64, 58)
        Me.txtICNo.Name = "txtICNo"
        Me.txtICNo.Properties.MaxLength = 12
        Me.txtICNo.Size = New System.Drawing.Size(199, 20)
        Me.txtICNo.TabIndex = 2
        ConditionValidationRule8.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule8.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtICNo, ConditionValidationRule8)
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(14, 61)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl3.TabIndex = 2
        Me.LabelControl3.Text = "NRIC"
        '
        'txtName
        '
        Me.txtName.EnterMoveNextControl = True
        Me.txtName.Location = New System.Drawing.Point(64, 32)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(199, 20)
        Me.txtName.TabIndex = 1
        ConditionValidationRule9.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule9.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.txtName, ConditionValidationRule9)
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(14, 35)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(27, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Name"
        '
        'rbRace
        '
        Me.rbRace.EditValue = "Malay"
        Me.rbRace.Location = New System.Drawing.Point(461, 68)
        Me.rbRace.Name = "rbRace"
        Me.rbRace.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.rbRace.Properties.Appearance.Options.UseBackColor = True
        Me.rbRace.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.rbRace.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("Malay", "Malay"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Chinese", "Chinese"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Indian", "Indian"), New DevExpress.XtraEditors.Controls.RadioGroupItem("Other", "Other")})
        Me.rbRace.Size = New System.Drawing.Size(266, 20)
        Me.rbRace.TabIndex = 37
        Me.rbRace.TabStop = False
        Me.rbRace.Visible = False
        '
        'txtOccupation
        '
        Me.txtOccupation.EnterMoveNextControl = True
        Me.txtOccupation.Location = New System.Drawing.Point(524, 120)
        Me.txtOccupation.Name = "txtOccupation"
        Me.txtOccupation.Size = New System.Drawing.Size(149, 20)
        Me.txtOccupation.TabIndex = 11
        Me.txtOccupation.Visible = False
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(464, 123)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl9.TabIndex = 28
        Me.LabelControl9.Text = "Occupation"
        Me.LabelControl9.Visible = False
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.txtADD_R_NEW)
        Me.GroupControl2.Controls.Add(Me.LabelControl24)
        Me.GroupControl2.Controls.Add(Me.txtAX_R_NEW)
        Me.GroupControl2.Controls.Add(Me.LabelControl16)
        Me.GroupControl2.Controls.Add(Me.txtCYL_R_NEW)
        Me.GroupControl2.Controls.Add(Me.LabelControl15)
        Me.GroupControl2.Controls.Add(Me.txtSPH_R_NEW)
        Me.GroupControl2.Controls.Add(Me.LabelControl14)
        Me.GroupControl2.Location = New System.Drawing.Point(8, 34)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(351, 80)
        Me.GroupControl2.TabIndex = 100
        Me.GroupControl2.Text = "RIGHT - NEW"
        '
        'txtADD_R_NEW
        '
        Me.txtADD_R_NEW.Location = New System.Drawing.Point(151, 52)
        Me.txtADD_R_NEW.Name = "txtADD_R_NEW"
        Me.txtADD_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtADD_R_NEW.TabIndex = 6
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtADD_R_NEW, ConditionValidationRule2)
        '
        'LabelControl24
        '
        Me.LabelControl24.Location = New System.Drawing.Point(116, 56)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl24.TabIndex = 10
        Me.LabelControl24.Text = "ADD+"
        '
        'txtAX_R_NEW
        '
        Me.txtAX_R_NEW.EnterMoveNextControl = True
        Me.txtAX_R_NEW.Location = New System.Drawing.Point(269, 27)
        Me.txtAX_R_NEW.Name = "txtAX_R_NEW"
        Me.txtAX_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtAX_R_NEW.TabIndex = 3
        ConditionValidationRule11.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule11.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtAX_R_NEW, ConditionValidationRule11)
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(234, 30)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl16.TabIndex = 4
        Me.LabelControl16.Text = "AX"
        '
        'txtCYL_R_NEW
        '
        Me.txtCYL_R_NEW.EnterMoveNextControl = True
        Me.txtCYL_R_NEW.Location = New System.Drawing.Point(151, 27)
        Me.txtCYL_R_NEW.Name = "txtCYL_R_NEW"
        Me.txtCYL_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtCYL_R_NEW.TabIndex = 2
        ConditionValidationRule5.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule5.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtCYL_R_NEW, ConditionValidationRule5)
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(126, 30)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl15.TabIndex = 2
        Me.LabelControl15.Text = "CYL"
        '
        'txtSPH_R_NEW
        '
        Me.txtSPH_R_NEW.EnterMoveNextControl = True
        Me.txtSPH_R_NEW.Location = New System.Drawing.Point(45, 27)
        Me.txtSPH_R_NEW.Name = "txtSPH_R_NEW"
        Me.txtSPH_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtSPH_R_NEW.TabIndex = 1
        ConditionValidationRule7.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule7.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtSPH_R_NEW, ConditionValidationRule7)
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(14, 30)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl14.TabIndex = 0
        Me.LabelControl14.Text = "SPH"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(390, 59)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl18.TabIndex = 9
        Me.LabelControl18.Text = "V/A"
        '
        'txtVA_R_NEW
        '
        Me.txtVA_R_NEW.Location = New System.Drawing.Point(414, 55)
        Me.txtVA_R_NEW.Name = "txtVA_R_NEW"
        Me.txtVA_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtVA_R_NEW.TabIndex = 5
        '
        'txtPrism_R_NEW
        '
        Me.txtPrism_R_NEW.Location = New System.Drawing.Point(309, 55)
        Me.txtPrism_R_NEW.Name = "txtPrism_R_NEW"
        Me.txtPrism_R_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtPrism_R_NEW.TabIndex = 4
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(278, 59)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl17.TabIndex = 6
        Me.LabelControl17.Text = "Prism"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl13.Location = New System.Drawing.Point(8, 11)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(205, 13)
        Me.LabelControl13.TabIndex = 0
        Me.LabelControl13.Text = "Spectacle/Contact Lens Prescription"
        '
        'GroupControl3
        '
        Me.GroupControl3.Controls.Add(Me.txtADD_L_NEW)
        Me.GroupControl3.Controls.Add(Me.LabelControl25)
        Me.GroupControl3.Controls.Add(Me.txtAX_L_NEW)
        Me.GroupControl3.Controls.Add(Me.LabelControl21)
        Me.GroupControl3.Controls.Add(Me.txtCYL_L_NEW)
        Me.GroupControl3.Controls.Add(Me.LabelControl22)
        Me.GroupControl3.Controls.Add(Me.txtSPH_L_NEW)
        Me.GroupControl3.Controls.Add(Me.LabelControl23)
        Me.GroupControl3.Location = New System.Drawing.Point(366, 35)
        Me.GroupControl3.Name = "GroupControl3"
        Me.GroupControl3.Size = New System.Drawing.Size(349, 80)
        Me.GroupControl3.TabIndex = 101
        Me.GroupControl3.Text = "LEFT - NEW"
        '
        'txtADD_L_NEW
        '
        Me.txtADD_L_NEW.Location = New System.Drawing.Point(155, 53)
        Me.txtADD_L_NEW.Name = "txtADD_L_NEW"
        Me.txtADD_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtADD_L_NEW.TabIndex = 12
        ConditionValidationRule6.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule6.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtADD_L_NEW, ConditionValidationRule6)
        '
        'LabelControl25
        '
        Me.LabelControl25.Location = New System.Drawing.Point(120, 57)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl25.TabIndex = 20
        Me.LabelControl25.Text = "ADD+"
        '
        'txtAX_L_NEW
        '
        Me.txtAX_L_NEW.EnterMoveNextControl = True
        Me.txtAX_L_NEW.Location = New System.Drawing.Point(273, 27)
        Me.txtAX_L_NEW.Name = "txtAX_L_NEW"
        Me.txtAX_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtAX_L_NEW.TabIndex = 9
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtAX_L_NEW, ConditionValidationRule3)
        '
        'LabelControl21
        '
        Me.LabelControl21.Location = New System.Drawing.Point(238, 30)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl21.TabIndex = 14
        Me.LabelControl21.Text = "AX"
        '
        'txtCYL_L_NEW
        '
        Me.txtCYL_L_NEW.EnterMoveNextControl = True
        Me.txtCYL_L_NEW.Location = New System.Drawing.Point(155, 27)
        Me.txtCYL_L_NEW.Name = "txtCYL_L_NEW"
        Me.txtCYL_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtCYL_L_NEW.TabIndex = 8
        ConditionValidationRule10.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule10.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtCYL_L_NEW, ConditionValidationRule10)
        '
        'LabelControl22
        '
        Me.LabelControl22.Location = New System.Drawing.Point(130, 30)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl22.TabIndex = 12
        Me.LabelControl22.Text = "CYL"
        '
        'txtSPH_L_NEW
        '
        Me.txtSPH_L_NEW.EnterMoveNextControl = True
        Me.txtSPH_L_NEW.Location = New System.Drawing.Point(49, 27)
        Me.txtSPH_L_NEW.Name = "txtSPH_L_NEW"
        Me.txtSPH_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtSPH_L_NEW.TabIndex = 7
        ConditionValidationRule12.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule12.ErrorText = "This value is not valid"
        Me.DxValidationProvider2.SetValidationRule(Me.txtSPH_L_NEW, ConditionValidationRule12)
        '
        'LabelControl23
        '
        Me.LabelControl23.Location = New System.Drawing.Point(18, 30)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl23.TabIndex = 10
        Me.LabelControl23.Text = "SPH"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(389, 85)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl19.TabIndex = 19
        Me.LabelControl19.Text = "V/A"
        '
        'txtVA_L_NEW
        '
        Me.txtVA_L_NEW.Location = New System.Drawing.Point(414, 81)
        Me.txtVA_L_NEW.Name = "txtVA_L_NEW"
        Me.txtVA_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtVA_L_NEW.TabIndex = 11
        '
        'txtPrism_L_NEW
        '
        Me.txtPrism_L_NEW.Location = New System.Drawing.Point(308, 81)
        Me.txtPrism_L_NEW.Name = "txtPrism_L_NEW"
        Me.txtPrism_L_NEW.Size = New System.Drawing.Size(62, 20)
        Me.txtPrism_L_NEW.TabIndex = 10
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(277, 85)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl20.TabIndex = 16
        Me.LabelControl20.Text = "Prism"
        '
        'GroupControl4
        '
        Me.GroupControl4.Controls.Add(Me.txtADD_R_OLD)
        Me.GroupControl4.Controls.Add(Me.LabelControl26)
        Me.GroupControl4.Controls.Add(Me.txtAX_R_OLD)
        Me.GroupControl4.Controls.Add(Me.LabelControl29)
        Me.GroupControl4.Controls.Add(Me.txtCYL_R_OLD)
        Me.GroupControl4.Controls.Add(Me.LabelControl30)
        Me.GroupControl4.Controls.Add(Me.txtSPH_R_OLD)
        Me.GroupControl4.Controls.Add(Me.LabelControl31)
        Me.GroupControl4.Location = New System.Drawing.Point(8, 121)
        Me.GroupControl4.Name = "GroupControl4"
        Me.GroupControl4.Size = New System.Drawing.Size(351, 80)
        Me.GroupControl4.TabIndex = 5
        Me.GroupControl4.Text = "RIGHT - OLD"
        '
        'txtADD_R_OLD
        '
        Me.txtADD_R_OLD.EnterMoveNextControl = True
        Me.txtADD_R_OLD.Location = New System.Drawing.Point(151, 52)
        Me.txtADD_R_OLD.Name = "txtADD_R_OLD"
        Me.txtADD_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtADD_R_OLD.TabIndex = 18
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(116, 55)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl26.TabIndex = 10
        Me.LabelControl26.Text = "ADD+"
        '
        'txtAX_R_OLD
        '
        Me.txtAX_R_OLD.EnterMoveNextControl = True
        Me.txtAX_R_OLD.Location = New System.Drawing.Point(269, 26)
        Me.txtAX_R_OLD.Name = "txtAX_R_OLD"
        Me.txtAX_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtAX_R_OLD.TabIndex = 15
        '
        'LabelControl29
        '
        Me.LabelControl29.Location = New System.Drawing.Point(234, 29)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl29.TabIndex = 4
        Me.LabelControl29.Text = "AX"
        '
        'txtCYL_R_OLD
        '
        Me.txtCYL_R_OLD.EnterMoveNextControl = True
        Me.txtCYL_R_OLD.Location = New System.Drawing.Point(151, 26)
        Me.txtCYL_R_OLD.Name = "txtCYL_R_OLD"
        Me.txtCYL_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtCYL_R_OLD.TabIndex = 14
        '
        'LabelControl30
        '
        Me.LabelControl30.Location = New System.Drawing.Point(126, 29)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl30.TabIndex = 2
        Me.LabelControl30.Text = "CYL"
        '
        'txtSPH_R_OLD
        '
        Me.txtSPH_R_OLD.EnterMoveNextControl = True
        Me.txtSPH_R_OLD.Location = New System.Drawing.Point(45, 26)
        Me.txtSPH_R_OLD.Name = "txtSPH_R_OLD"
        Me.txtSPH_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtSPH_R_OLD.TabIndex = 13
        '
        'LabelControl31
        '
        Me.LabelControl31.Location = New System.Drawing.Point(14, 29)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl31.TabIndex = 0
        Me.LabelControl31.Text = "SPH"
        '
        'LabelControl27
        '
        Me.LabelControl27.Location = New System.Drawing.Point(389, 110)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl27.TabIndex = 9
        Me.LabelControl27.Text = "V/A"
        '
        'txtVA_R_OLD
        '
        Me.txtVA_R_OLD.Location = New System.Drawing.Point(414, 107)
        Me.txtVA_R_OLD.Name = "txtVA_R_OLD"
        Me.txtVA_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtVA_R_OLD.TabIndex = 17
        '
        'txtPrism_R_OLD
        '
        Me.txtPrism_R_OLD.Location = New System.Drawing.Point(308, 107)
        Me.txtPrism_R_OLD.Name = "txtPrism_R_OLD"
        Me.txtPrism_R_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtPrism_R_OLD.TabIndex = 16
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(277, 110)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl28.TabIndex = 6
        Me.LabelControl28.Text = "Prism"
        '
        'GroupControl5
        '
        Me.GroupControl5.Controls.Add(Me.txtADD_L_OLD)
        Me.GroupControl5.Controls.Add(Me.LabelControl32)
        Me.GroupControl5.Controls.Add(Me.txtAX_L_OLD)
        Me.GroupControl5.Controls.Add(Me.LabelControl35)
        Me.GroupControl5.Controls.Add(Me.txtCYL_L_OLD)
        Me.GroupControl5.Controls.Add(Me.LabelControl36)
        Me.GroupControl5.Controls.Add(Me.txtSPH_L_OLD)
        Me.GroupControl5.Controls.Add(Me.LabelControl37)
        Me.GroupControl5.Location = New System.Drawing.Point(366, 121)
        Me.GroupControl5.Name = "GroupControl5"
        Me.GroupControl5.Size = New System.Drawing.Size(349, 80)
        Me.GroupControl5.TabIndex = 6
        Me.GroupControl5.Text = "LEFT - OLD"
        '
        'txtADD_L_OLD
        '
        Me.txtADD_L_OLD.EnterMoveNextControl = True
        Me.txtADD_L_OLD.Location = New System.Drawing.Point(155, 52)
        Me.txtADD_L_OLD.Name = "txtADD_L_OLD"
        Me.txtADD_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtADD_L_OLD.TabIndex = 24
        '
        'LabelControl32
        '
        Me.LabelControl32.Location = New System.Drawing.Point(120, 55)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(29, 13)
        Me.LabelControl32.TabIndex = 20
        Me.LabelControl32.Text = "ADD+"
        '
        'txtAX_L_OLD
        '
        Me.txtAX_L_OLD.EnterMoveNextControl = True
        Me.txtAX_L_OLD.Location = New System.Drawing.Point(273, 26)
        Me.txtAX_L_OLD.Name = "txtAX_L_OLD"
        Me.txtAX_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtAX_L_OLD.TabIndex = 21
        '
        'LabelControl35
        '
        Me.LabelControl35.Location = New System.Drawing.Point(238, 29)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl35.TabIndex = 14
        Me.LabelControl35.Text = "AX"
        '
        'txtCYL_L_OLD
        '
        Me.txtCYL_L_OLD.EnterMoveNextControl = True
        Me.txtCYL_L_OLD.Location = New System.Drawing.Point(155, 26)
        Me.txtCYL_L_OLD.Name = "txtCYL_L_OLD"
        Me.txtCYL_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtCYL_L_OLD.TabIndex = 20
        '
        'LabelControl36
        '
        Me.LabelControl36.Location = New System.Drawing.Point(130, 29)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl36.TabIndex = 12
        Me.LabelControl36.Text = "CYL"
        '
        'txtSPH_L_OLD
        '
        Me.txtSPH_L_OLD.EnterMoveNextControl = True
        Me.txtSPH_L_OLD.Location = New System.Drawing.Point(49, 26)
        Me.txtSPH_L_OLD.Name = "txtSPH_L_OLD"
        Me.txtSPH_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtSPH_L_OLD.TabIndex = 19
        '
        'LabelControl37
        '
        Me.LabelControl37.Location = New System.Drawing.Point(18, 29)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl37.TabIndex = 10
        Me.LabelControl37.Text = "SPH"
        '
        'LabelControl33
        '
        Me.LabelControl33.Location = New System.Drawing.Point(389, 136)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl33.TabIndex = 19
        Me.LabelControl33.Text = "V/A"
        '
        'txtVA_L_OLD
        '
        Me.txtVA_L_OLD.Location = New System.Drawing.Point(414, 133)
        Me.txtVA_L_OLD.Name = "txtVA_L_OLD"
        Me.txtVA_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtVA_L_OLD.TabIndex = 23
        '
        'txtPrism_L_OLD
        '
        Me.txtPrism_L_OLD.Location = New System.Drawing.Point(308, 133)
        Me.txtPrism_L_OLD.Name = "txtPrism_L_OLD"
        Me.txtPrism_L_OLD.Size = New System.Drawing.Size(62, 20)
        Me.txtPrism_L_OLD.TabIndex = 22
        '
        'LabelControl34
        '
        Me.LabelControl34.Location = New System.Drawing.Point(277, 136)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(25, 13)
        Me.LabelControl34.TabIndex = 16
        Me.LabelControl34.Text = "Prism"
        '
        'LabelControl38
        '
        Me.LabelControl38.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl38.Location = New System.Drawing.Point(9, 207)
        Me.LabelControl38.Name = "LabelControl38"
        Me.LabelControl38.Size = New System.Drawing.Size(73, 13)
        Me.LabelControl38.TabIndex = 7
        Me.LabelControl38.Text = "Contact Lens"
        '
        'LabelControl39
        '
        Me.LabelControl39.Location = New System.Drawing.Point(16, 32)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl39.TabIndex = 8
        Me.LabelControl39.Text = "Order Power"
        '
        'txtOrderPower
        '
        Me.txtOrderPower.Location = New System.Drawing.Point(95, 29)
        Me.txtOrderPower.Name = "txtOrderPower"
        Me.txtOrderPower.Size = New System.Drawing.Size(96, 20)
        Me.txtOrderPower.TabIndex = 26
        '
        'LabelControl40
        '
        Me.LabelControl40.Location = New System.Drawing.Point(16, 58)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl40.TabIndex = 10
        Me.LabelControl40.Text = "Remarks"
        '
        'txtRemark1
        '
        Me.txtRemark1.Location = New System.Drawing.Point(95, 55)
        Me.txtRemark1.Name = "txtRemark1"
        Me.txtRemark1.Size = New System.Drawing.Size(144, 20)
        Me.txtRemark1.TabIndex = 27
        '
        'chkDistantOnly
        '
        Me.chkDistantOnly.EditValue = 0
        Me.chkDistantOnly.Location = New System.Drawing.Point(7, 225)
        Me.chkDistantOnly.Name = "chkDistantOnly"
        Me.chkDistantOnly.Properties.Caption = "Distant Only"
        Me.chkDistantOnly.Properties.ValueChecked = 1
        Me.chkDistantOnly.Properties.ValueUnchecked = 0
        Me.chkDistantOnly.Size = New System.Drawing.Size(87, 19)
        Me.chkDistantOnly.TabIndex = 12
        Me.chkDistantOnly.TabStop = False
        '
        'chkReadingOnly
        '
        Me.chkReadingOnly.EditValue = 0
        Me.chkReadingOnly.Location = New System.Drawing.Point(98, 225)
        Me.chkReadingOnly.Name = "chkReadingOnly"
        Me.chkReadingOnly.Properties.Caption = "Reading Only"
        Me.chkReadingOnly.Properties.ValueChecked = 1
        Me.chkReadingOnly.Properties.ValueUnchecked = 0
        Me.chkReadingOnly.Size = New System.Drawing.Size(87, 19)
        Me.chkReadingOnly.TabIndex = 13
        Me.chkReadingOnly.TabStop = False
        '
        'chkReservedOnly
        '
        Me.chkReservedOnly.EditValue = 0
        Me.chkReservedOnly.Location = New System.Drawing.Point(196, 225)
        Me.chkReservedOnly.Name = "chkReservedOnly"
        Me.chkReservedOnly.Properties.Caption = "Reserved Only"
        Me.chkReservedOnly.Properties.ValueChecked = 1
        Me.chkReservedOnly.Properties.ValueUnchecked = 0
        Me.chkReservedOnly.Size = New System.Drawing.Size(102, 19)
        Me.chkReservedOnly.TabIndex = 14
        Me.chkReservedOnly.TabStop = False
        '
        'chkBoth
        '
        Me.chkBoth.EditValue = 0
        Me.chkBoth.Location = New System.Drawing.Point(295, 225)
        Me.chkBoth.Name = "chkBoth"
        Me.chkBoth.Properties.Caption = "Both"
        Me.chkBoth.Properties.ValueChecked = 1
        Me.chkBoth.Properties.ValueUnchecked = 0
        Me.chkBoth.Size = New System.Drawing.Size(48, 19)
        Me.chkBoth.TabIndex = 15
        Me.chkBoth.TabStop = False
        '
        'LabelControl41
        '
        Me.LabelControl41.Location = New System.Drawing.Point(16, 170)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(38, 13)
        Me.LabelControl41.TabIndex = 16
        Me.LabelControl41.Text = "Supplier"
        '
        'LabelControl42
        '
        Me.LabelControl42.Location = New System.Drawing.Point(19, 84)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl42.TabIndex = 18
        Me.LabelControl42.Text = "Date Of Order"
        '
        'cboOrderDate
        '
        Me.cboOrderDate.EditValue = Nothing
        Me.cboOrderDate.Location = New System.Drawing.Point(95, 81)
        Me.cboOrderDate.Name = "cboOrderDate"
        Me.cboOrderDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboOrderDate.Properties.VistaTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.cboOrderDate.Size = New System.Drawing.Size(100, 20)
        Me.cboOrderDate.TabIndex = 29
        ConditionValidationRule4.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule4.ErrorText = "This value is not valid"
        Me.DxValidationProvider1.SetValidationRule(Me.cboOrderDate, ConditionValidationRule4)
        '
        'LabelControl43
        '
        Me.LabelControl43.Location = New System.Drawing.Point(47, 110)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl43.TabIndex = 20
        Me.LabelControl43.Text = "Order By"
        '
        'cboOrderBy
        '
        Me.cboOrderBy.Location = New System.Drawing.Point(96, 107)
        Me.cboOrderBy.Name = "cboOrderBy"
        Me.cboOrderBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboOrderBy.Size = New System.Drawing.Size(145, 20)
        Me.cboOrderBy.TabIndex = 30
        '
        'cboSupplier
        '
        Me.cboSupplier.EnterMoveNextControl = True
        Me.cboSupplier.Location = New System.Drawing.Point(95, 167)
        Me.cboSupplier.Name = "cboSupplier"
        Me.cboSupplier.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSupplier.Size = New System.Drawing.Size(236, 20)
        Me.cboSupplier.TabIndex = 28
        '
        'LabelControl44
        '
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl44.Location = New System.Drawing.Point(12, 268)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl44.TabIndex = 23
        Me.LabelControl44.Text = "FRAME (F2)"
        '
        'txtFrame
        '
        Me.txtFrame.Location = New System.Drawing.Point(87, 265)
        Me.txtFrame.Name = "txtFrame"
        Me.txtFrame.Properties.Appearance.BackColor = System.Drawing.Color.LightPink
        Me.txtFrame.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtFrame.Properties.Appearance.Options.UseBackColor = True
        Me.txtFrame.Properties.Appearance.Options.UseForeColor = True
        Me.txtFrame.Size = New System.Drawing.Size(96, 20)
        Me.txtFrame.TabIndex = 31
        '
        'LabelControl45
        '
        Me.LabelControl45.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl45.Location = New System.Drawing.Point(12, 294)
        Me.LabelControl45.Name = "LabelControl45"
        Me.LabelControl45.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl45.TabIndex = 25
        Me.LabelControl45.Text = "LENSE (F3)"
        '
        'txtLense
        '
        Me.txtLense.Location = New System.Drawing.Point(87, 291)
        Me.txtLense.Name = "txtLense"
        Me.txtLense.Properties.Appearance.BackColor = System.Drawing.Color.LemonChiffon
        Me.txtLense.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtLense.Properties.Appearance.Options.UseBackColor = True
        Me.txtLense.Properties.Appearance.Options.UseForeColor = True
        Me.txtLense.Size = New System.Drawing.Size(96, 20)
        Me.txtLense.TabIndex = 32
        '
        'LabelControl46
        '
        Me.LabelControl46.Location = New System.Drawing.Point(482, 25)
        Me.LabelControl46.Name = "LabelControl46"
        Me.LabelControl46.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl46.TabIndex = 27
        Me.LabelControl46.Text = "Remarks"
        '
        'txtRemark2
        '
        Me.txtRemark2.Location = New System.Drawing.Point(531, 22)
        Me.txtRemark2.Name = "txtRemark2"
        Me.txtRemark2.Size = New System.Drawing.Size(201, 20)
        Me.txtRemark2.TabIndex = 33
        '
        'LabelControl47
        '
        Me.LabelControl47.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl47.Location = New System.Drawing.Point(12, 345)
        Me.LabelControl47.Name = "LabelControl47"
        Me.LabelControl47.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl47.TabIndex = 29
        Me.LabelControl47.Text = "C. LEN (F4)"
        '
        'txtContactLenses
        '
        Me.txtContactLenses.Location = New System.Drawing.Point(87, 342)
        Me.txtContactLenses.Name = "txtContactLenses"
        Me.txtContactLenses.Properties.Appearance.BackColor = System.Drawing.Color.PowderBlue
        Me.txtContactLenses.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtContactLenses.Properties.Appearance.Options.UseBackColor = True
        Me.txtContactLenses.Properties.Appearance.Options.UseForeColor = True
        Me.txtContactLenses.Size = New System.Drawing.Size(96, 20)
        Me.txtContactLenses.TabIndex = 34
        '
        'LabelControl48
        '
        Me.LabelControl48.Location = New System.Drawing.Point(483, 51)
        Me.LabelControl48.Name = "LabelControl48"
        Me.LabelControl48.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl48.TabIndex = 31
        Me.LabelControl48.Text = "Remarks"
        '
        'txtRemark3
        '
        Me.txtRemark3.Location = New System.Drawing.Point(531, 48)
        Me.txtRemark3.Name = "txtRemark3"
        Me.txtRemark3.Size = New System.Drawing.Size(201, 20)
        Me.txtRemark3.TabIndex = 35
        '
        'LabelControl49
        '
        Me.LabelControl49.Location = New System.Drawing.Point(833, 509)
        Me.LabelControl49.Name = "LabelControl49"
        Me.LabelControl49.Size = New System.Drawing.Size(13, 13)
        Me.LabelControl49.TabIndex = 33
        Me.LabelControl49.Text = "PD"
        '
        'txtPD
        '
        Me.txtPD.EnterMoveNextControl = True
        Me.txtPD.Location = New System.Drawing.Point(850, 506)
        Me.txtPD.Name = "txtPD"
        Me.txtPD.Size = New System.Drawing.Size(62, 20)
        Me.txtPD.TabIndex = 36
        '
        'LabelControl50
        '
        Me.LabelControl50.Location = New System.Drawing.Point(921, 509)
        Me.LabelControl50.Name = "LabelControl50"
        Me.LabelControl50.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl50.TabIndex = 35
        Me.LabelControl50.Text = "NPD"
        '
        'txtNPD
        '
        Me.txtNPD.EnterMoveNextControl = True
        Me.txtNPD.Location = New System.Drawing.Point(946, 506)
        Me.txtNPD.Name = "txtNPD"
        Me.txtNPD.Size = New System.Drawing.Size(62, 20)
        Me.txtNPD.TabIndex = 37
        '
        'LabelControl51
        '
        Me.LabelControl51.Location = New System.Drawing.Point(770, 536)
        Me.LabelControl51.Name = "LabelControl51"
        Me.LabelControl51.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl51.TabIndex = 37
        Me.LabelControl51.Text = "Pupill Height   R"
        '
        'txtPupillHeight_R
        '
        Me.txtPupillHeight_R.EnterMoveNextControl = True
        Me.txtPupillHeight_R.Location = New System.Drawing.Point(850, 532)
        Me.txtPupillHeight_R.Name = "txtPupillHeight_R"
        Me.txtPupillHeight_R.Size = New System.Drawing.Size(62, 20)
        Me.txtPupillHeight_R.TabIndex = 39
        '
        'LabelControl52
        '
        Me.LabelControl52.Location = New System.Drawing.Point(929, 536)
        Me.LabelControl52.Name = "LabelControl52"
        Me.LabelControl52.Size = New System.Drawing.Size(5, 13)
        Me.LabelControl52.TabIndex = 39
        Me.LabelControl52.Text = "L"
        '
        'txtPupillHeight_L
        '
        Me.txtPupillHeight_L.EnterMoveNextControl = True
        Me.txtPupillHeight_L.Location = New System.Drawing.Point(946, 532)
        Me.txtPupillHeight_L.Name = "txtPupillHeight_L"
        Me.txtPupillHeight_L.Size = New System.Drawing.Size(62, 20)
        Me.txtPupillHeight_L.TabIndex = 40
        '
        'LabelControl53
        '
        Me.LabelControl53.Location = New System.Drawing.Point(752, 561)
        Me.LabelControl53.Name = "LabelControl53"
        Me.LabelControl53.Size = New System.Drawing.Size(92, 13)
        Me.LabelControl53.TabIndex = 41
        Me.LabelControl53.Text = "Segment Height   R"
        '
        'txtSegmentHeight_R
        '
        Me.txtSegmentHeight_R.EnterMoveNextControl = True
        Me.txtSegmentHeight_R.Location = New System.Drawing.Point(850, 559)
        Me.txtSegmentHeight_R.Name = "txtSegmentHeight_R"
        Me.txtSegmentHeight_R.Size = New System.Drawing.Size(62, 20)
        Me.txtSegmentHeight_R.TabIndex = 41
        '
        'txtSegmentHeight_L
        '
        Me.txtSegmentHeight_L.EnterMoveNextControl = True
        Me.txtSegmentHeight_L.Location = New System.Drawing.Point(946, 558)
        Me.txtSegmentHeight_L.Name = "txtSegmentHeight_L"
        Me.txtSegmentHeight_L.Size = New System.Drawing.Size(62, 20)
        Me.txtSegmentHeight_L.TabIndex = 42
        '
        'LabelControl54
        '
        Me.LabelControl54.Location = New System.Drawing.Point(929, 563)
        Me.LabelControl54.Name = "LabelControl54"
        Me.LabelControl54.Size = New System.Drawing.Size(5, 13)
        Me.LabelControl54.TabIndex = 43
        Me.LabelControl54.Text = "L"
        '
        'LabelControl55
        '
        Me.LabelControl55.Location = New System.Drawing.Point(15, 145)
        Me.LabelControl55.Name = "LabelControl55"
        Me.LabelControl55.Size = New System.Drawing.Size(75, 13)
        Me.LabelControl55.TabIndex = 45
        Me.LabelControl55.Text = "Decentration In"
        '
        'txtDecentration_In
        '
        Me.txtDecentration_In.Location = New System.Drawing.Point(96, 141)
        Me.txtDecentration_In.Name = "txtDecentration_In"
        Me.txtDecentration_In.Size = New System.Drawing.Size(62, 20)
        Me.txtDecentration_In.TabIndex = 43
        '
        'LabelControl56
        '
        Me.LabelControl56.Location = New System.Drawing.Point(168, 145)
        Me.LabelControl56.Name = "LabelControl56"
        Me.LabelControl56.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl56.TabIndex = 47
        Me.LabelControl56.Text = "Out"
        '
        'txtDecentration_Out
        '
        Me.txtDecentration_Out.Location = New System.Drawing.Point(192, 141)
        Me.txtDecentration_Out.Name = "txtDecentration_Out"
        Me.txtDecentration_Out.Size = New System.Drawing.Size(62, 20)
        Me.txtDecentration_Out.TabIndex = 44
        '
        'LabelControl57
        '
        Me.LabelControl57.Location = New System.Drawing.Point(27, 200)
        Me.LabelControl57.Name = "LabelControl57"
        Me.LabelControl57.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl57.TabIndex = 49
        Me.LabelControl57.Text = "Other"
        '
        'txtOther
        '
        Me.txtOther.EnterMoveNextControl = True
        Me.txtOther.Location = New System.Drawing.Point(61, 197)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(426, 20)
        Me.txtOther.TabIndex = 38
        '
        'chkOwnFrame
        '
        Me.chkOwnFrame.EditValue = 0
        Me.chkOwnFrame.Location = New System.Drawing.Point(768, 473)
        Me.chkOwnFrame.Name = "chkOwnFrame"
        Me.chkOwnFrame.Properties.Caption = "Own Frame"
        Me.chkOwnFrame.Properties.ValueChecked = 1
        Me.chkOwnFrame.Properties.ValueUnchecked = 0
        Me.chkOwnFrame.Size = New System.Drawing.Size(87, 19)
        Me.chkOwnFrame.TabIndex = 51
        Me.chkOwnFrame.TabStop = False
        '
        'chkOwnLense
        '
        Me.chkOwnLense.EditValue = 0
        Me.chkOwnLense.Location = New System.Drawing.Point(881, 422)
        Me.chkOwnLense.Name = "chkOwnLense"
        Me.chkOwnLense.Properties.Caption = "Own Lense"
        Me.chkOwnLense.Properties.ValueChecked = 1
        Me.chkOwnLense.Properties.ValueUnchecked = 0
        Me.chkOwnLense.Size = New System.Drawing.Size(87, 19)
        Me.chkOwnLense.TabIndex = 52
        Me.chkOwnLense.TabStop = False
        '
        'chkCustomerOwnRisk
        '
        Me.chkCustomerOwnRisk.EditValue = 0
        Me.chkCustomerOwnRisk.Location = New System.Drawing.Point(881, 447)
        Me.chkCustomerOwnRisk.Name = "chkCustomerOwnRisk"
        Me.chkCustomerOwnRisk.Properties.Caption = "Customer Own Risk"
        Me.chkCustomerOwnRisk.Properties.ValueChecked = 1
        Me.chkCustomerOwnRisk.Properties.ValueUnchecked = 0
        Me.chkCustomerOwnRisk.Size = New System.Drawing.Size(123, 19)
        Me.chkCustomerOwnRisk.TabIndex = 53
        Me.chkCustomerOwnRisk.TabStop = False
        '
        'GroupControl6
        '
        Me.GroupControl6.Controls.Add(Me.LabelControl70)
        Me.GroupControl6.Controls.Add(Me.txtPriceOther)
        Me.GroupControl6.Controls.Add(Me.txtPriceContactLense)
        Me.GroupControl6.Controls.Add(Me.LabelControl65)
        Me.GroupControl6.Controls.Add(Me.LabelControl62)
        Me.GroupControl6.Controls.Add(Me.LabelControl61)
        Me.GroupControl6.Controls.Add(Me.txtPriceBalance)
        Me.GroupControl6.Controls.Add(Me.txtPriceDeposit)
        Me.GroupControl6.Controls.Add(Me.txtPriceTotal)
        Me.GroupControl6.Controls.Add(Me.LabelControl60)
        Me.GroupControl6.Controls.Add(Me.txtPriceLense)
        Me.GroupControl6.Controls.Add(Me.LabelControl59)
        Me.GroupControl6.Controls.Add(Me.txtPriceFrame)
        Me.GroupControl6.Controls.Add(Me.LabelControl58)
        Me.GroupControl6.Location = New System.Drawing.Point(748, 163)
        Me.GroupControl6.Name = "GroupControl6"
        Me.GroupControl6.Size = New System.Drawing.Size(260, 214)
        Me.GroupControl6.TabIndex = 55
        Me.GroupControl6.Text = "Price"
        '
        'LabelControl70
        '
        Me.LabelControl70.Location = New System.Drawing.Point(15, 110)
        Me.LabelControl70.Name = "LabelControl70"
        Me.LabelControl70.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl70.TabIndex = 56
        Me.LabelControl70.Text = "Other"
        '
        'txtPriceOther
        '
        Me.txtPriceOther.EditValue = "0"
        Me.txtPriceOther.EnterMoveNextControl = True
        Me.txtPriceOther.Location = New System.Drawing.Point(102, 107)
        Me.txtPriceOther.Name = "txtPriceOther"
        Me.txtPriceOther.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceOther.TabIndex = 55
        '
        'txtPriceContactLense
        '
        Me.txtPriceContactLense.EditValue = "0"
        Me.txtPriceContactLense.EnterMoveNextControl = True
        Me.txtPriceContactLense.Location = New System.Drawing.Point(102, 81)
        Me.txtPriceContactLense.Name = "txtPriceContactLense"
        Me.txtPriceContactLense.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceContactLense.TabIndex = 42
        '
        'LabelControl65
        '
        Me.LabelControl65.Location = New System.Drawing.Point(14, 84)
        Me.LabelControl65.Name = "LabelControl65"
        Me.LabelControl65.Size = New System.Drawing.Size(69, 13)
        Me.LabelControl65.TabIndex = 54
        Me.LabelControl65.Text = "Contact Lense"
        '
        'LabelControl62
        '
        Me.LabelControl62.Location = New System.Drawing.Point(14, 186)
        Me.LabelControl62.Name = "LabelControl62"
        Me.LabelControl62.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl62.TabIndex = 47
        Me.LabelControl62.Text = "Balance"
        '
        'LabelControl61
        '
        Me.LabelControl61.Location = New System.Drawing.Point(14, 160)
        Me.LabelControl61.Name = "LabelControl61"
        Me.LabelControl61.Size = New System.Drawing.Size(36, 13)
        Me.LabelControl61.TabIndex = 46
        Me.LabelControl61.Text = "Deposit"
        '
        'txtPriceBalance
        '
        Me.txtPriceBalance.EditValue = "0"
        Me.txtPriceBalance.EnterMoveNextControl = True
        Me.txtPriceBalance.Location = New System.Drawing.Point(102, 185)
        Me.txtPriceBalance.Name = "txtPriceBalance"
        Me.txtPriceBalance.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceBalance.TabIndex = 45
        '
        'txtPriceDeposit
        '
        Me.txtPriceDeposit.EditValue = "0"
        Me.txtPriceDeposit.EnterMoveNextControl = True
        Me.txtPriceDeposit.Location = New System.Drawing.Point(102, 159)
        Me.txtPriceDeposit.Name = "txtPriceDeposit"
        Me.txtPriceDeposit.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceDeposit.TabIndex = 44
        '
        'txtPriceTotal
        '
        Me.txtPriceTotal.EditValue = "0"
        Me.txtPriceTotal.EnterMoveNextControl = True
        Me.txtPriceTotal.Location = New System.Drawing.Point(102, 133)
        Me.txtPriceTotal.Name = "txtPriceTotal"
        Me.txtPriceTotal.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceTotal.TabIndex = 43
        '
        'LabelControl60
        '
        Me.LabelControl60.Location = New System.Drawing.Point(14, 134)
        Me.LabelControl60.Name = "LabelControl60"
        Me.LabelControl60.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl60.TabIndex = 42
        Me.LabelControl60.Text = "Total"
        '
        'txtPriceLense
        '
        Me.txtPriceLense.EditValue = "0"
        Me.txtPriceLense.EnterMoveNextControl = True
        Me.txtPriceLense.Location = New System.Drawing.Point(102, 55)
        Me.txtPriceLense.Name = "txtPriceLense"
        Me.txtPriceLense.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceLense.TabIndex = 41
        '
        'LabelControl59
        '
        Me.LabelControl59.Location = New System.Drawing.Point(14, 56)
        Me.LabelControl59.Name = "LabelControl59"
        Me.LabelControl59.Size = New System.Drawing.Size(28, 13)
        Me.LabelControl59.TabIndex = 40
        Me.LabelControl59.Text = "Lense"
        '
        'txtPriceFrame
        '
        Me.txtPriceFrame.EditValue = "0"
        Me.txtPriceFrame.EnterMoveNextControl = True
        Me.txtPriceFrame.Location = New System.Drawing.Point(102, 29)
        Me.txtPriceFrame.Name = "txtPriceFrame"
        Me.txtPriceFrame.Size = New System.Drawing.Size(93, 20)
        Me.txtPriceFrame.TabIndex = 39
        '
        'LabelControl58
        '
        Me.LabelControl58.Location = New System.Drawing.Point(14, 30)
        Me.LabelControl58.Name = "LabelControl58"
        Me.LabelControl58.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl58.TabIndex = 38
        Me.LabelControl58.Text = "Frame"
        '
        'cboAttendedBy
        '
        Me.cboAttendedBy.EnterMoveNextControl = True
        Me.cboAttendedBy.Location = New System.Drawing.Point(835, 389)
        Me.cboAttendedBy.Name = "cboAttendedBy"
        Me.cboAttendedBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAttendedBy.Size = New System.Drawing.Size(146, 20)
        Me.cboAttendedBy.TabIndex = 53
        '
        'LabelControl64
        '
        Me.LabelControl64.Location = New System.Drawing.Point(771, 392)
        Me.LabelControl64.Name = "LabelControl64"
        Me.LabelControl64.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl64.TabIndex = 52
        Me.LabelControl64.Text = "Attented By"
        '
        'chkDocPrescription
        '
        Me.chkDocPrescription.EditValue = 0
        Me.chkDocPrescription.Location = New System.Drawing.Point(768, 422)
        Me.chkDocPrescription.Name = "chkDocPrescription"
        Me.chkDocPrescription.Properties.Caption = "Doc's Prescription"
        Me.chkDocPrescription.Properties.ValueChecked = 1
        Me.chkDocPrescription.Properties.ValueUnchecked = 0
        Me.chkDocPrescription.Size = New System.Drawing.Size(118, 19)
        Me.chkDocPrescription.TabIndex = 51
        Me.chkDocPrescription.TabStop = False
        '
        'chkFollowOldPower
        '
        Me.chkFollowOldPower.EditValue = 0
        Me.chkFollowOldPower.Location = New System.Drawing.Point(768, 447)
        Me.chkFollowOldPower.Name = "chkFollowOldPower"
        Me.chkFollowOldPower.Properties.Caption = "Follow Old Power"
        Me.chkFollowOldPower.Properties.ValueChecked = 1
        Me.chkFollowOldPower.Properties.ValueUnchecked = 0
        Me.chkFollowOldPower.Size = New System.Drawing.Size(102, 19)
        Me.chkFollowOldPower.TabIndex = 50
        Me.chkFollowOldPower.TabStop = False
        '
        'cboPrescribeBy
        '
        Me.cboPrescribeBy.Location = New System.Drawing.Point(307, 29)
        Me.cboPrescribeBy.Name = "cboPrescribeBy"
        Me.cboPrescribeBy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrescribeBy.Size = New System.Drawing.Size(146, 20)
        Me.cboPrescribeBy.TabIndex = 49
        '
        'LabelControl63
        '
        Me.LabelControl63.Location = New System.Drawing.Point(242, 33)
        Me.LabelControl63.Name = "LabelControl63"
        Me.LabelControl63.Size = New System.Drawing.Size(59, 13)
        Me.LabelControl63.TabIndex = 48
        Me.LabelControl63.Text = "Prescribe By"
        '
        'btnClose
        '
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(914, 10)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(90, 33)
        Me.btnClose.TabIndex = 56
        Me.btnClose.Text = "Close"
        '
        'btnSave2
        '
        Me.btnSave2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave2.Appearance.Options.UseFont = True
        Me.btnSave2.Image = CType(resources.GetObject("btnSave2.Image"), System.Drawing.Image)
        Me.btnSave2.Location = New System.Drawing.Point(752, 10)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(156, 33)
        Me.btnSave2.TabIndex = 57
        Me.btnSave2.Text = "Save Order"
        '
        'btnPrint
        '
        Me.btnPrint.Enabled = False
        Me.btnPrint.Image = CType(resources.GetObject("btnPrint.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(914, 51)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(90, 33)
        Me.btnPrint.TabIndex = 200
        Me.btnPrint.Text = "Print"
        '
        'btnTransferToCashSales
        '
        Me.btnTransferToCashSales.Enabled = False
        Me.btnTransferToCashSales.Image = CType(resources.GetObject("btnTransferToCashSales.Image"), System.Drawing.Image)
        Me.btnTransferToCashSales.Location = New System.Drawing.Point(752, 50)
        Me.btnTransferToCashSales.Name = "btnTransferToCashSales"
        Me.btnTransferToCashSales.Size = New System.Drawing.Size(156, 34)
        Me.btnTransferToCashSales.TabIndex = 201
        Me.btnTransferToCashSales.Text = "Transfer to Cash Sales"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(464, 97)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(19, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "Age"
        Me.LabelControl4.Visible = False
        '
        'txtAge
        '
        Me.txtAge.EnterMoveNextControl = True
        Me.txtAge.Location = New System.Drawing.Point(524, 94)
        Me.txtAge.Name = "txtAge"
        Me.txtAge.Size = New System.Drawing.Size(42, 20)
        Me.txtAge.TabIndex = 4
        Me.txtAge.Visible = False
        '
        'txtRemark4
        '
        Me.txtRemark4.Location = New System.Drawing.Point(531, 74)
        Me.txtRemark4.Name = "txtRemark4"
        Me.txtRemark4.Size = New System.Drawing.Size(201, 20)
        Me.txtRemark4.TabIndex = 202
        '
        'LabelControl66
        '
        Me.LabelControl66.Location = New System.Drawing.Point(482, 77)
        Me.LabelControl66.Name = "LabelControl66"
        Me.LabelControl66.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl66.TabIndex = 203
        Me.LabelControl66.Text = "Remarks"
        '
        'lblItemName1
        '
        Me.lblItemName1.Location = New System.Drawing.Point(189, 268)
        Me.lblItemName1.Name = "lblItemName1"
        Me.lblItemName1.Size = New System.Drawing.Size(4, 13)
        Me.lblItemName1.TabIndex = 204
        Me.lblItemName1.Text = "-"
        '
        'lblItemName2
        '
        Me.lblItemName2.Location = New System.Drawing.Point(189, 294)
        Me.lblItemName2.Name = "lblItemName2"
        Me.lblItemName2.Size = New System.Drawing.Size(4, 13)
        Me.lblItemName2.TabIndex = 205
        Me.lblItemName2.Text = "-"
        '
        'lblItemName3
        '
        Me.lblItemName3.Location = New System.Drawing.Point(189, 345)
        Me.lblItemName3.Name = "lblItemName3"
        Me.lblItemName3.Size = New System.Drawing.Size(4, 13)
        Me.lblItemName3.TabIndex = 206
        Me.lblItemName3.Text = "-"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Location = New System.Drawing.Point(48, 49)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit1.Size = New System.Drawing.Size(127, 91)
        Me.PictureEdit1.TabIndex = 207
        '
        'PictureEdit2
        '
        Me.PictureEdit2.EditValue = resources.GetObject("PictureEdit2.EditValue")
        Me.PictureEdit2.Location = New System.Drawing.Point(48, 49)
        Me.PictureEdit2.Name = "PictureEdit2"
        Me.PictureEdit2.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
        Me.PictureEdit2.Size = New System.Drawing.Size(127, 91)
        Me.PictureEdit2.TabIndex = 208
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtOrderPower)
        Me.GroupBox1.Controls.Add(Me.LabelControl39)
        Me.GroupBox1.Controls.Add(Me.LabelControl33)
        Me.GroupBox1.Controls.Add(Me.LabelControl27)
        Me.GroupBox1.Controls.Add(Me.LabelControl66)
        Me.GroupBox1.Controls.Add(Me.txtVA_L_OLD)
        Me.GroupBox1.Controls.Add(Me.txtRemark4)
        Me.GroupBox1.Controls.Add(Me.txtPrism_L_OLD)
        Me.GroupBox1.Controls.Add(Me.LabelControl19)
        Me.GroupBox1.Controls.Add(Me.LabelControl34)
        Me.GroupBox1.Controls.Add(Me.txtVA_R_OLD)
        Me.GroupBox1.Controls.Add(Me.txtPrism_R_OLD)
        Me.GroupBox1.Controls.Add(Me.LabelControl18)
        Me.GroupBox1.Controls.Add(Me.LabelControl28)
        Me.GroupBox1.Controls.Add(Me.txtVA_L_NEW)
        Me.GroupBox1.Controls.Add(Me.txtPrism_L_NEW)
        Me.GroupBox1.Controls.Add(Me.txtRemark1)
        Me.GroupBox1.Controls.Add(Me.LabelControl20)
        Me.GroupBox1.Controls.Add(Me.txtVA_R_NEW)
        Me.GroupBox1.Controls.Add(Me.txtPrism_R_NEW)
        Me.GroupBox1.Controls.Add(Me.txtOther)
        Me.GroupBox1.Controls.Add(Me.LabelControl57)
        Me.GroupBox1.Controls.Add(Me.LabelControl40)
        Me.GroupBox1.Controls.Add(Me.LabelControl17)
        Me.GroupBox1.Controls.Add(Me.txtDecentration_Out)
        Me.GroupBox1.Controls.Add(Me.LabelControl56)
        Me.GroupBox1.Controls.Add(Me.cboOrderDate)
        Me.GroupBox1.Controls.Add(Me.txtDecentration_In)
        Me.GroupBox1.Controls.Add(Me.LabelControl42)
        Me.GroupBox1.Controls.Add(Me.LabelControl55)
        Me.GroupBox1.Controls.Add(Me.cboOrderBy)
        Me.GroupBox1.Controls.Add(Me.LabelControl43)
        Me.GroupBox1.Controls.Add(Me.cboPrescribeBy)
        Me.GroupBox1.Controls.Add(Me.LabelControl63)
        Me.GroupBox1.Controls.Add(Me.txtRemark2)
        Me.GroupBox1.Controls.Add(Me.LabelControl46)
        Me.GroupBox1.Controls.Add(Me.LabelControl48)
        Me.GroupBox1.Controls.Add(Me.txtRemark3)
        Me.GroupBox1.Controls.Add(Me.cboSupplier)
        Me.GroupBox1.Controls.Add(Me.LabelControl41)
        Me.GroupBox1.Location = New System.Drawing.Point(265, 45)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 95)
        Me.GroupBox1.TabIndex = 209
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'cboLense
        '
        Me.cboLense.Location = New System.Drawing.Point(87, 317)
        Me.cboLense.Name = "cboLense"
        Me.cboLense.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboLense.Properties.NullText = ""
        Me.cboLense.Size = New System.Drawing.Size(272, 20)
        Me.cboLense.TabIndex = 210
        '
        'txtRemark
        '
        Me.txtRemark.Location = New System.Drawing.Point(748, 96)
        Me.txtRemark.Name = "txtRemark"
        Me.txtRemark.Size = New System.Drawing.Size(260, 60)
        Me.txtRemark.TabIndex = 211
        '
        'LabelControl68
        '
        Me.LabelControl68.Location = New System.Drawing.Point(230, 12)
        Me.LabelControl68.Name = "LabelControl68"
        Me.LabelControl68.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl68.TabIndex = 212
        Me.LabelControl68.Text = "Member Card No (F6)"
        '
        'txtMemberCardNo
        '
        Me.txtMemberCardNo.Location = New System.Drawing.Point(339, 9)
        Me.txtMemberCardNo.Name = "txtMemberCardNo"
        Me.txtMemberCardNo.Size = New System.Drawing.Size(203, 20)
        Me.txtMemberCardNo.TabIndex = 213
        '
        'LabelControl69
        '
        Me.LabelControl69.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl69.Location = New System.Drawing.Point(375, 268)
        Me.LabelControl69.Name = "LabelControl69"
        Me.LabelControl69.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl69.TabIndex = 214
        Me.LabelControl69.Text = "OTHER (F5)"
        '
        'txtOtherItem
        '
        Me.txtOtherItem.Location = New System.Drawing.Point(444, 265)
        Me.txtOtherItem.Name = "txtOtherItem"
        Me.txtOtherItem.Properties.Appearance.BackColor = System.Drawing.Color.LightGreen
        Me.txtOtherItem.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.txtOtherItem.Properties.Appearance.Options.UseBackColor = True
        Me.txtOtherItem.Properties.Appearance.Options.UseForeColor = True
        Me.txtOtherItem.Size = New System.Drawing.Size(96, 20)
        Me.txtOtherItem.TabIndex = 215
        '
        'lblItemName4
        '
        Me.lblItemName4.Location = New System.Drawing.Point(546, 268)
        Me.lblItemName4.Name = "lblItemName4"
        Me.lblItemName4.Size = New System.Drawing.Size(4, 13)
        Me.lblItemName4.TabIndex = 216
        Me.lblItemName4.Text = "-"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(11, 190)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(730, 399)
        Me.XtraTabControl1.TabIndex = 217
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.LabelControl13)
        Me.XtraTabPage1.Controls.Add(Me.lblItemName4)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl2)
        Me.XtraTabPage1.Controls.Add(Me.txtOtherItem)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl3)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl69)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl4)
        Me.XtraTabPage1.Controls.Add(Me.GroupControl5)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl38)
        Me.XtraTabPage1.Controls.Add(Me.chkDistantOnly)
        Me.XtraTabPage1.Controls.Add(Me.cboLense)
        Me.XtraTabPage1.Controls.Add(Me.chkReadingOnly)
        Me.XtraTabPage1.Controls.Add(Me.lblItemName3)
        Me.XtraTabPage1.Controls.Add(Me.chkReservedOnly)
        Me.XtraTabPage1.Controls.Add(Me.lblItemName2)
        Me.XtraTabPage1.Controls.Add(Me.chkBoth)
        Me.XtraTabPage1.Controls.Add(Me.lblItemName1)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl44)
        Me.XtraTabPage1.Controls.Add(Me.txtFrame)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl45)
        Me.XtraTabPage1.Controls.Add(Me.txtLense)
        Me.XtraTabPage1.Controls.Add(Me.LabelControl47)
        Me.XtraTabPage1.Controls.Add(Me.txtContactLenses)
        Me.XtraTabPage1.Image = CType(resources.GetObject("XtraTabPage1.Image"), System.Drawing.Image)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(724, 370)
        Me.XtraTabPage1.Text = "MAIN"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GridControl1)
        Me.XtraTabPage2.Controls.Add(Me.txtUnitCost)
        Me.XtraTabPage2.Controls.Add(Me.btnAddToList)
        Me.XtraTabPage2.Controls.Add(Me.txtQty)
        Me.XtraTabPage2.Controls.Add(Me.txtSubTotal)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl73)
        Me.XtraTabPage2.Controls.Add(Me.txtDiscount)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl74)
        Me.XtraTabPage2.Controls.Add(Me.cboUOM)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl75)
        Me.XtraTabPage2.Controls.Add(Me.txtUnitPrice)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl76)
        Me.XtraTabPage2.Controls.Add(Me.cboCategory)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl71)
        Me.XtraTabPage2.Controls.Add(Me.LabelControl72)
        Me.XtraTabPage2.Controls.Add(Me.cboItem)
        Me.XtraTabPage2.Controls.Add(Me.chkNoNeedStockControl)
        Me.XtraTabPage2.Controls.Add(Me.txtBalance)
        Me.XtraTabPage2.Image = CType(resources.GetObject("XtraTabPage2.Image"), System.Drawing.Image)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(724, 370)
        Me.XtraTabPage2.Text = "OTHER ITEMS"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(8, 71)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(707, 289)
        Me.GridControl1.TabIndex = 28
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn10, Me.GridColumn4, Me.GridColumn5, Me.GridColumn6, Me.GridColumn7, Me.GridColumn_TotalAmount, Me.GridColumn9, Me.GridColumn11, Me.GridColumn8, Me.GridColumn12})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "No"
        Me.GridColumn1.FieldName = "SeqNo"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Item Code"
        Me.GridColumn2.FieldName = "ItemCode"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Item Name"
        Me.GridColumn3.FieldName = "ItemName"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'GridColumn10
        '
        Me.GridColumn10.Caption = "Serial No"
        Me.GridColumn10.FieldName = "ItemSerialNo"
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.Width = 120
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Quantity"
        Me.GridColumn4.FieldName = "Quantity"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        '
        'GridColumn5
        '
        Me.GridColumn5.Caption = "UOM"
        Me.GridColumn5.FieldName = "UOM"
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 3
        '
        'GridColumn6
        '
        Me.GridColumn6.Caption = "Unit Price"
        Me.GridColumn6.FieldName = "UnitPrice"
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        '
        'GridColumn7
        '
        Me.GridColumn7.Caption = "Discount"
        Me.GridColumn7.FieldName = "Discount"
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.Visible = True
        Me.GridColumn7.VisibleIndex = 5
        '
        'GridColumn_TotalAmount
        '
        Me.GridColumn_TotalAmount.Caption = "Sub Total"
        Me.GridColumn_TotalAmount.FieldName = "SubTotal"
        Me.GridColumn_TotalAmount.Name = "GridColumn_TotalAmount"
        Me.GridColumn_TotalAmount.OptionsColumn.AllowEdit = False
        Me.GridColumn_TotalAmount.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem(DevExpress.Data.SummaryItemType.Sum)})
        Me.GridColumn_TotalAmount.Visible = True
        Me.GridColumn_TotalAmount.VisibleIndex = 6
        '
        'GridColumn9
        '
        Me.GridColumn9.Caption = "Item Desc"
        Me.GridColumn9.FieldName = "ItemDesc"
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Width = 121
        '
        'GridColumn11
        '
        Me.GridColumn11.Caption = "ID"
        Me.GridColumn11.FieldName = "ID"
        Me.GridColumn11.Name = "GridColumn11"
        '
        'GridColumn8
        '
        Me.GridColumn8.Caption = "Category"
        Me.GridColumn8.FieldName = "ItemCategory"
        Me.GridColumn8.Name = "GridColumn8"
        '
        'GridColumn12
        '
        Me.GridColumn12.Caption = "ItemCategoryID"
        Me.GridColumn12.FieldName = "ItemCategoryID"
        Me.GridColumn12.Name = "GridColumn12"
        '
        'txtUnitCost
        '
        Me.txtUnitCost.Location = New System.Drawing.Point(432, 234)
        Me.txtUnitCost.Name = "txtUnitCost"
        Me.txtUnitCost.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtUnitCost.Properties.ReadOnly = True
        Me.txtUnitCost.Size = New System.Drawing.Size(75, 20)
        Me.txtUnitCost.TabIndex = 45
        '
        'btnAddToList
        '
        Me.btnAddToList.Image = CType(resources.GetObject("btnAddToList.Image"), System.Drawing.Image)
        Me.btnAddToList.Location = New System.Drawing.Point(601, 22)
        Me.btnAddToList.Name = "btnAddToList"
        Me.btnAddToList.Size = New System.Drawing.Size(97, 31)
        Me.btnAddToList.TabIndex = 27
        Me.btnAddToList.Text = "Add to List"
        '
        'txtQty
        '
        Me.txtQty.EditValue = "1"
        Me.txtQty.EnterMoveNextControl = True
        Me.txtQty.Location = New System.Drawing.Point(163, 43)
        Me.txtQty.Name = "txtQty"
        Me.txtQty.Size = New System.Drawing.Size(51, 20)
        Me.txtQty.TabIndex = 20
        '
        'txtSubTotal
        '
        Me.txtSubTotal.EnterMoveNextControl = True
        Me.txtSubTotal.Location = New System.Drawing.Point(512, 43)
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.Properties.ReadOnly = True
        Me.txtSubTotal.Size = New System.Drawing.Size(72, 20)
        Me.txtSubTotal.TabIndex = 24
        '
        'LabelControl73
        '
        Me.LabelControl73.Location = New System.Drawing.Point(461, 47)
        Me.LabelControl73.Name = "LabelControl73"
        Me.LabelControl73.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl73.TabIndex = 26
        Me.LabelControl73.Text = "Sub Total"
        '
        'txtDiscount
        '
        Me.txtDiscount.EditValue = "0"
        Me.txtDiscount.EnterMoveNextControl = True
        Me.txtDiscount.Location = New System.Drawing.Point(382, 43)
        Me.txtDiscount.Name = "txtDiscount"
        Me.txtDiscount.Size = New System.Drawing.Size(72, 20)
        Me.txtDiscount.TabIndex = 22
        '
        'LabelControl74
        '
        Me.LabelControl74.Location = New System.Drawing.Point(335, 47)
        Me.LabelControl74.Name = "LabelControl74"
        Me.LabelControl74.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl74.TabIndex = 25
        Me.LabelControl74.Text = "Discount"
        '
        'cboUOM
        '
        Me.cboUOM.EditValue = "Units"
        Me.cboUOM.EnterMoveNextControl = True
        Me.cboUOM.Location = New System.Drawing.Point(253, 43)
        Me.cboUOM.Name = "cboUOM"
        Me.cboUOM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboUOM.Size = New System.Drawing.Size(70, 20)
        Me.cboUOM.TabIndex = 21
        '
        'LabelControl75
        '
        Me.LabelControl75.Location = New System.Drawing.Point(139, 46)
        Me.LabelControl75.Name = "LabelControl75"
        Me.LabelControl75.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl75.TabIndex = 23
        Me.LabelControl75.Text = "Qty"
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.EnterMoveNextControl = True
        Me.txtUnitPrice.Location = New System.Drawing.Point(60, 43)
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.Size = New System.Drawing.Size(72, 20)
        Me.txtUnitPrice.TabIndex = 18
        '
        'LabelControl76
        '
        Me.LabelControl76.Location = New System.Drawing.Point(9, 46)
        Me.LabelControl76.Name = "LabelControl76"
        Me.LabelControl76.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl76.TabIndex = 19
        Me.LabelControl76.Text = "Unit Price"
        '
        'cboCategory
        '
        Me.cboCategory.Location = New System.Drawing.Point(60, 16)
        Me.cboCategory.Name = "cboCategory"
        Me.cboCategory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCategory.Properties.NullText = ""
        Me.cboCategory.Properties.PopupFormMinSize = New System.Drawing.Size(200, 400)
        Me.cboCategory.Size = New System.Drawing.Size(154, 20)
        Me.cboCategory.TabIndex = 9
        '
        'LabelControl71
        '
        Me.LabelControl71.Location = New System.Drawing.Point(8, 19)
        Me.LabelControl71.Name = "LabelControl71"
        Me.LabelControl71.Size = New System.Drawing.Size(45, 13)
        Me.LabelControl71.TabIndex = 8
        Me.LabelControl71.Text = "Category"
        '
        'LabelControl72
        '
        Me.LabelControl72.Location = New System.Drawing.Point(225, 19)
        Me.LabelControl72.Name = "LabelControl72"
        Me.LabelControl72.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl72.TabIndex = 10
        Me.LabelControl72.Text = "Item"
        '
        'cboItem
        '
        Me.cboItem.EnterMoveNextControl = True
        Me.cboItem.Location = New System.Drawing.Point(253, 16)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboItem.Properties.NullText = ""
        Me.cboItem.Properties.PopupFormMinSize = New System.Drawing.Size(300, 500)
        Me.cboItem.Size = New System.Drawing.Size(331, 20)
        Me.cboItem.TabIndex = 11
        '
        'chkNoNeedStockControl
        '
        Me.chkNoNeedStockControl.Location = New System.Drawing.Point(414, 176)
        Me.chkNoNeedStockControl.Name = "chkNoNeedStockControl"
        Me.chkNoNeedStockControl.Properties.Caption = "No Stock Control"
        Me.chkNoNeedStockControl.Properties.ReadOnly = True
        Me.chkNoNeedStockControl.Size = New System.Drawing.Size(116, 19)
        Me.chkNoNeedStockControl.TabIndex = 43
        '
        'txtBalance
        '
        Me.txtBalance.Location = New System.Drawing.Point(432, 208)
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Properties.ReadOnly = True
        Me.txtBalance.Size = New System.Drawing.Size(75, 20)
        Me.txtBalance.TabIndex = 44
        '
        'Order
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 594)
        Me.Controls.Add(Me.chkOwnLense)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.txtMemberCardNo)
        Me.Controls.Add(Me.LabelControl68)
        Me.Controls.Add(Me.txtRemark)
        Me.Controls.Add(Me.cboAttendedBy)
        Me.Controls.Add(Me.GroupControl1)
        Me.Controls.Add(Me.LabelControl64)
        Me.Controls.Add(Me.btnTransferToCashSales)
        Me.Controls.Add(Me.chkDocPrescription)
        Me.Controls.Add(Me.chkFollowOldPower)
        Me.Controls.Add(Me.rbRace)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.btnSave2)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupControl6)
        Me.Controls.Add(Me.txtOccupation)
        Me.Controls.Add(Me.LabelControl9)
        Me.Controls.Add(Me.chkCustomerOwnRisk)
        Me.Controls.Add(Me.chkOwnFrame)
        Me.Controls.Add(Me.txtSegmentHeight_L)
        Me.Controls.Add(Me.LabelControl54)
        Me.Controls.Add(Me.txtSegmentHeight_R)
        Me.Controls.Add(Me.txtAge)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl53)
        Me.Controls.Add(Me.txtPupillHeight_L)
        Me.Controls.Add(Me.LabelControl52)
        Me.Controls.Add(Me.txtPupillHeight_R)
        Me.Controls.Add(Me.LabelControl51)
        Me.Controls.Add(Me.txtNPD)
        Me.Controls.Add(Me.LabelControl50)
        Me.Controls.Add(Me.txtPD)
        Me.Controls.Add(Me.LabelControl49)
        Me.Controls.Add(Me.txtCode)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.PictureEdit2)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "Order"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Order"
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.txtMemberCard.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHPNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTelNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboMonth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtICNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbRace.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOccupation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.txtADD_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAX_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCYL_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSPH_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVA_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrism_R_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl3.ResumeLayout(False)
        Me.GroupControl3.PerformLayout()
        CType(Me.txtADD_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAX_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCYL_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSPH_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVA_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrism_L_NEW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl4.ResumeLayout(False)
        Me.GroupControl4.PerformLayout()
        CType(Me.txtADD_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAX_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCYL_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSPH_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVA_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrism_R_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl5.ResumeLayout(False)
        Me.GroupControl5.PerformLayout()
        CType(Me.txtADD_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAX_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCYL_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSPH_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVA_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrism_L_OLD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOrderPower.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDistantOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReadingOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReservedOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBoth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOrderDate.Properties.VistaTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOrderDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboOrderBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFrame.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactLenses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNPD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPupillHeight_R.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPupillHeight_L.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSegmentHeight_R.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSegmentHeight_L.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDecentration_In.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDecentration_Out.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOwnFrame.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOwnLense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustomerOwnRisk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl6.ResumeLayout(False)
        Me.GroupControl6.PerformLayout()
        CType(Me.txtPriceOther.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceContactLense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceDeposit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceLense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPriceFrame.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAttendedBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDocPrescription.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFollowOldPower.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPrescribeBy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAge.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.cboLense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRemark.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberCardNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DxValidationProvider2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        Me.XtraTabPage1.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.XtraTabPage2.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitCost.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiscount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUOM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCategory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNoNeedStockControl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
