Imports DevExpress.XtraEditors

Partial Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    Friend WithEvents btnOpen As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDelete As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrint As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintBlank As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents fraVertical As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl12 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents picColor9 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor4 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor7 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picColor8 As System.Windows.Forms.PictureBox
    Friend WithEvents btnClearColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picColor3 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor6 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor5 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor1 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor0 As System.Windows.Forms.PictureBox
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabFront As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents picPhoto1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabBack As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboColorFamily As ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboShowColorFamily As ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
End Class
