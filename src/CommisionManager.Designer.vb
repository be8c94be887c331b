<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommisionManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommisionManager))
        Me.lstSalesPerson = New DevExpress.XtraEditors.ListBoxControl()
        Me.txtAmount = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.txtCommisionRate = New DevExpress.XtraEditors.TextEdit()
        Me.chkCommision = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.txtSingleSaleAmount = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPushMoney = New DevExpress.XtraEditors.TextEdit()
        Me.btnAddToListCommision = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAddToListPushMoney = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemImageComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.btnDeleteRules = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCopyRules = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPasteRules = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteAll = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveAllCHange = New DevExpress.XtraEditors.SimpleButton()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        CType(Me.lstSalesPerson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCommisionRate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommision.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSingleSaleAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPushMoney.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstSalesPerson
        '
        Me.lstSalesPerson.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lstSalesPerson.Location = New System.Drawing.Point(12, 12)
        Me.lstSalesPerson.Name = "lstSalesPerson"
        Me.lstSalesPerson.Size = New System.Drawing.Size(182, 507)
        Me.lstSalesPerson.TabIndex = 0
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(508, 17)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtAmount.TabIndex = 4
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(614, 20)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(109, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "Commision Rate (%) ="
        '
        'txtCommisionRate
        '
        Me.txtCommisionRate.Location = New System.Drawing.Point(729, 17)
        Me.txtCommisionRate.Name = "txtCommisionRate"
        Me.txtCommisionRate.Size = New System.Drawing.Size(68, 20)
        Me.txtCommisionRate.TabIndex = 6
        '
        'chkCommision
        '
        Me.chkCommision.EditValue = True
        Me.chkCommision.Location = New System.Drawing.Point(209, 17)
        Me.chkCommision.Name = "chkCommision"
        Me.chkCommision.Properties.Caption = "New Commision Rules, When Total Sales Amount Over >"
        Me.chkCommision.Properties.ReadOnly = True
        Me.chkCommision.Size = New System.Drawing.Size(293, 19)
        Me.chkCommision.TabIndex = 7
        '
        'CheckEdit1
        '
        Me.CheckEdit1.EditValue = True
        Me.CheckEdit1.Location = New System.Drawing.Point(209, 45)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = "New Push Money Rules, When Single Receipt Sales Amount Over >"
        Me.CheckEdit1.Properties.ReadOnly = True
        Me.CheckEdit1.Size = New System.Drawing.Size(348, 19)
        Me.CheckEdit1.TabIndex = 8
        '
        'txtSingleSaleAmount
        '
        Me.txtSingleSaleAmount.Location = New System.Drawing.Point(552, 45)
        Me.txtSingleSaleAmount.Name = "txtSingleSaleAmount"
        Me.txtSingleSaleAmount.Size = New System.Drawing.Size(100, 20)
        Me.txtSingleSaleAmount.TabIndex = 9
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(656, 48)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(89, 13)
        Me.LabelControl4.TabIndex = 10
        Me.LabelControl4.Text = "Push Money ($) = "
        '
        'txtPushMoney
        '
        Me.txtPushMoney.Location = New System.Drawing.Point(751, 45)
        Me.txtPushMoney.Name = "txtPushMoney"
        Me.txtPushMoney.Size = New System.Drawing.Size(68, 20)
        Me.txtPushMoney.TabIndex = 11
        '
        'btnAddToListCommision
        '
        Me.btnAddToListCommision.Location = New System.Drawing.Point(826, 14)
        Me.btnAddToListCommision.Name = "btnAddToListCommision"
        Me.btnAddToListCommision.Size = New System.Drawing.Size(75, 23)
        Me.btnAddToListCommision.TabIndex = 12
        Me.btnAddToListCommision.Text = "Add To List"
        '
        'btnAddToListPushMoney
        '
        Me.btnAddToListPushMoney.Location = New System.Drawing.Point(826, 43)
        Me.btnAddToListPushMoney.Name = "btnAddToListPushMoney"
        Me.btnAddToListPushMoney.Size = New System.Drawing.Size(75, 23)
        Me.btnAddToListPushMoney.TabIndex = 13
        Me.btnAddToListPushMoney.Text = "Add To List"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(208, 82)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemImageComboBox1, Me.RepositoryItemTextEdit1})
        Me.GridControl1.Size = New System.Drawing.Size(912, 408)
        Me.GridControl1.TabIndex = 14
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn3, Me.GridColumn4})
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
        Me.GridColumn2.Caption = "Category"
        Me.GridColumn2.ColumnEdit = Me.RepositoryItemImageComboBox1
        Me.GridColumn2.FieldName = "Category"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Commision", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Push Money", 2, -1)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'GridColumn3
        '
        Me.GridColumn3.Caption = "Amount >"
        Me.GridColumn3.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn3.DisplayFormat.FormatString = "n2"
        Me.GridColumn3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn3.FieldName = "Amount"
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 1
        '
        'GridColumn4
        '
        Me.GridColumn4.Caption = "Commision@Push Money"
        Me.GridColumn4.ColumnEdit = Me.RepositoryItemTextEdit1
        Me.GridColumn4.FieldName = "Commision"
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Visible = True
        Me.GridColumn4.VisibleIndex = 2
        '
        'btnDeleteRules
        '
        Me.btnDeleteRules.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteRules.Image = CType(resources.GetObject("btnDeleteRules.Image"), System.Drawing.Image)
        Me.btnDeleteRules.Location = New System.Drawing.Point(208, 496)
        Me.btnDeleteRules.Name = "btnDeleteRules"
        Me.btnDeleteRules.Size = New System.Drawing.Size(93, 23)
        Me.btnDeleteRules.TabIndex = 15
        Me.btnDeleteRules.Text = "Delete Rules"
        '
        'btnCopyRules
        '
        Me.btnCopyRules.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCopyRules.Image = CType(resources.GetObject("btnCopyRules.Image"), System.Drawing.Image)
        Me.btnCopyRules.Location = New System.Drawing.Point(406, 496)
        Me.btnCopyRules.Name = "btnCopyRules"
        Me.btnCopyRules.Size = New System.Drawing.Size(93, 23)
        Me.btnCopyRules.TabIndex = 16
        Me.btnCopyRules.Text = "Copy Rules"
        '
        'btnPasteRules
        '
        Me.btnPasteRules.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPasteRules.Image = CType(resources.GetObject("btnPasteRules.Image"), System.Drawing.Image)
        Me.btnPasteRules.Location = New System.Drawing.Point(505, 496)
        Me.btnPasteRules.Name = "btnPasteRules"
        Me.btnPasteRules.Size = New System.Drawing.Size(93, 23)
        Me.btnPasteRules.TabIndex = 17
        Me.btnPasteRules.Text = "Paste Rules"
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.Image = CType(resources.GetObject("btnDeleteAll.Image"), System.Drawing.Image)
        Me.btnDeleteAll.Location = New System.Drawing.Point(307, 496)
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Size = New System.Drawing.Size(93, 23)
        Me.btnDeleteAll.TabIndex = 18
        Me.btnDeleteAll.Text = "Delete All"
        '
        'btnSaveAllCHange
        '
        Me.btnSaveAllCHange.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAllCHange.Image = CType(resources.GetObject("btnSaveAllCHange.Image"), System.Drawing.Image)
        Me.btnSaveAllCHange.Location = New System.Drawing.Point(994, 53)
        Me.btnSaveAllCHange.Name = "btnSaveAllCHange"
        Me.btnSaveAllCHange.Size = New System.Drawing.Size(126, 23)
        Me.btnSaveAllCHange.TabIndex = 19
        Me.btnSaveAllCHange.Text = "Save All Changed"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.AutoHeight = False
        Me.RepositoryItemTextEdit1.Mask.EditMask = "n"
        Me.RepositoryItemTextEdit1.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'CommisionManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1132, 531)
        Me.Controls.Add(Me.btnSaveAllCHange)
        Me.Controls.Add(Me.btnDeleteAll)
        Me.Controls.Add(Me.btnPasteRules)
        Me.Controls.Add(Me.btnCopyRules)
        Me.Controls.Add(Me.btnDeleteRules)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.btnAddToListPushMoney)
        Me.Controls.Add(Me.btnAddToListCommision)
        Me.Controls.Add(Me.txtPushMoney)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtSingleSaleAmount)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Controls.Add(Me.chkCommision)
        Me.Controls.Add(Me.txtCommisionRate)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtAmount)
        Me.Controls.Add(Me.lstSalesPerson)
        Me.Name = "CommisionManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Commision Manager"
        CType(Me.lstSalesPerson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCommisionRate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommision.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSingleSaleAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPushMoney.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lstSalesPerson As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents txtAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCommisionRate As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkCommision As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtSingleSaleAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPushMoney As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnAddToListCommision As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddToListPushMoney As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnDeleteRules As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyRules As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPasteRules As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemImageComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemImageComboBox
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents btnDeleteAll As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSaveAllCHange As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
