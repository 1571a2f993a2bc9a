Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The five bar buttons are declared WithEvents, so handlers attach to their ItemClick events
    ''' through Handles clauses; renaming one of these fields breaks every Handles clause that names
    ''' it. Friend access lets other code in the same assembly reach each control directly.
    ''' </summary>
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBlankReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' A DevExpress bar manager docks its toolbars into these four strips, one for each edge of the
    ''' form.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    ''' <summary>
    ''' Front and back photos each have their own page, picture box and Open, Zoom and Clear
    ''' buttons. The control names end in 1 or 2 to keep the two sides paired.
    ''' </summary>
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
    ''' <summary>
    ''' These are SimpleButton controls rather than bar items, so their handlers use the Click event
    ''' and not ItemClick.
    ''' </summary>
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' tabMain is a separate tab control from tabAll, with its own pages and its own selected page.
    ''' </summary>
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' WebBrowser is a standard Windows Forms control rather than an Xtra control, so it is not
    ''' drawn with the DevExpress look and feel that the XtraForm base class applies to the other
    ''' controls.
    ''' </summary>
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents CD1 As OpenFileDialog

End Class
