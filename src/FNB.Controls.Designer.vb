Partial Class FNB
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnCategory1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCategory2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCategory3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCategory4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCategory5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCategory6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnItem01 As DevExpress.XtraEditors.SimpleButton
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
    Friend WithEvents btnNewMember As DevExpress.XtraEditors.SimpleButton
End Class
