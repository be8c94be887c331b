<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TableManager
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
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton
        Me.btnDelete = New DevExpress.XtraEditors.SimpleButton
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl
        Me.txtTableNo = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl
        Me.txtMaxPax = New DevExpress.XtraEditors.TextEdit
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl
        Me.txtSeqNo = New DevExpress.XtraEditors.TextEdit
        Me.chkActive = New DevExpress.XtraEditors.CheckEdit
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl
        Me.txtTableDesc = New DevExpress.XtraEditors.TextEdit
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colMaxPax = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colSeqNo = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colActive = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableStatus = New DevExpress.XtraGrid.Columns.GridColumn
        Me.colTableDesc = New DevExpress.XtraGrid.Columns.GridColumn
        CType(Me.txtTableNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPax.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSeqNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTableDesc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnNew
        '
        Me.btnNew.Location = New System.Drawing.Point(12, 12)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(79, 33)
        Me.btnNew.TabIndex = 0
        Me.btnNew.Text = "New"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(97, 12)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(79, 33)
        Me.btnEdit.TabIndex = 1
        Me.btnEdit.Text = "Edit"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(182, 12)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(79, 33)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(267, 12)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(79, 33)
        Me.btnDelete.TabIndex = 3
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(609, 12)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(79, 33)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 60)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "Table No"
        '
        'txtTableNo
        '
        Me.txtTableNo.Location = New System.Drawing.Point(70, 57)
        Me.txtTableNo.Name = "txtTableNo"
        Me.txtTableNo.Size = New System.Drawing.Size(100, 20)
        Me.txtTableNo.TabIndex = 6
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(185, 60)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "Max Pax"
        '
        'txtMaxPax
        '
        Me.txtMaxPax.Location = New System.Drawing.Point(235, 57)
        Me.txtMaxPax.Name = "txtMaxPax"
        Me.txtMaxPax.Size = New System.Drawing.Size(50, 20)
        Me.txtMaxPax.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(300, 60)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl3.TabIndex = 9
        Me.LabelControl3.Text = "Seq No"
        '
        'txtSeqNo
        '
        Me.txtSeqNo.Location = New System.Drawing.Point(345, 57)
        Me.txtSeqNo.Name = "txtSeqNo"
        Me.txtSeqNo.Size = New System.Drawing.Size(50, 20)
        Me.txtSeqNo.TabIndex = 10
        '
        'chkActive
        '
        Me.chkActive.Location = New System.Drawing.Point(410, 57)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Properties.Caption = "Active"
        Me.chkActive.Size = New System.Drawing.Size(70, 20)
        Me.chkActive.TabIndex = 11
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(12, 88)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(60, 13)
        Me.LabelControl4.TabIndex = 12
        Me.LabelControl4.Text = "Desc"
        '
        'txtTableDesc
        '
        Me.txtTableDesc.Location = New System.Drawing.Point(70, 85)
        Me.txtTableDesc.Name = "txtTableDesc"
        Me.txtTableDesc.Size = New System.Drawing.Size(410, 20)
        Me.txtTableDesc.TabIndex = 13
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(12, 115)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(676, 303)
        Me.GridControl1.TabIndex = 14
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colTableNo, Me.colMaxPax, Me.colSeqNo, Me.colActive, Me.colTableStatus, Me.colTableDesc})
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
        'colTableNo
        '
        Me.colTableNo.Caption = "Table No"
        Me.colTableNo.FieldName = "TableNo"
        Me.colTableNo.Name = "colTableNo"
        Me.colTableNo.Visible = True
        Me.colTableNo.VisibleIndex = 0
        Me.colTableNo.Width = 100
        '
        'colMaxPax
        '
        Me.colMaxPax.Caption = "Max Pax"
        Me.colMaxPax.FieldName = "MaxPax"
        Me.colMaxPax.Name = "colMaxPax"
        Me.colMaxPax.Visible = True
        Me.colMaxPax.VisibleIndex = 1
        Me.colMaxPax.Width = 70
        '
        'colSeqNo
        '
        Me.colSeqNo.Caption = "Seq No"
        Me.colSeqNo.FieldName = "SeqNo"
        Me.colSeqNo.Name = "colSeqNo"
        Me.colSeqNo.Visible = True
        Me.colSeqNo.VisibleIndex = 2
        Me.colSeqNo.Width = 60
        '
        'colActive
        '
        Me.colActive.Caption = "Active"
        Me.colActive.FieldName = "Active"
        Me.colActive.Name = "colActive"
        Me.colActive.Visible = True
        Me.colActive.VisibleIndex = 3
        Me.colActive.Width = 60
        '
        'colTableStatus
        '
        Me.colTableStatus.Caption = "Status"
        Me.colTableStatus.FieldName = "TableStatus"
        Me.colTableStatus.Name = "colTableStatus"
        Me.colTableStatus.Visible = True
        Me.colTableStatus.VisibleIndex = 4
        Me.colTableStatus.Width = 80
        '
        'colTableDesc
        '
        Me.colTableDesc.Caption = "Desc"
        Me.colTableDesc.FieldName = "TableDesc"
        Me.colTableDesc.Name = "colTableDesc"
        Me.colTableDesc.Visible = True
        Me.colTableDesc.VisibleIndex = 5
        Me.colTableDesc.Width = 200
        '
        'TableManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 430)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.txtTableNo)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.txtMaxPax)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.txtSeqNo)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.txtTableDesc)
        Me.Controls.Add(Me.GridControl1)
        Me.Name = "TableManager"
        Me.Text = "Table"
        CType(Me.txtTableNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPax.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSeqNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTableDesc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEdit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDelete As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTableNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtMaxPax As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtSeqNo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkActive As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtTableDesc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMaxPax As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSeqNo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTableDesc As DevExpress.XtraGrid.Columns.GridColumn
End Class
