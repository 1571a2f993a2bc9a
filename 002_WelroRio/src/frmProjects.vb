Imports PLUSDesktopLibrary
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the bar buttons WithEvents lets handler methods in the class attach to their
    ''' clicks through Handles clauses, so renaming a field here means every Handles clause that
    ''' names it must be renamed too.
    ''' </summary>
    Friend WithEvents btnBlankReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    ''' <summary>
    ''' These four dock controls are the areas on the top, bottom, left and right edges of the form
    ''' where the DevExpress bar manager places its bars.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents tabAll As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabFront As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    ''' <summary>
    ''' The trailing digit is the only thing that pairs each picture box with its open, zoom and
    ''' clear buttons. Keep all four numbered sets in step when adding or renaming one.
    ''' </summary>
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' The picture boxes are plain Windows Forms PictureBox controls, not DevExpress editors, so
    ''' they use the standard Image and SizeMode properties rather than DevExpress appearance
    ''' settings.
    ''' </summary>
    Friend WithEvents picPhoto1 As System.Windows.Forms.PictureBox
    Friend WithEvents tabBack As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl4 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl6 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto2 As System.Windows.Forms.PictureBox
    Friend WithEvents tabImage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl4 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto3 As System.Windows.Forms.PictureBox
    Friend WithEvents tabImage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupControl5 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents btnPicClear4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents picPhoto4 As System.Windows.Forms.PictureBox
    Friend WithEvents btnDeleteType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddType As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' tabMain is a second XtraTabControl, separate from tabAll, so its selected page changes
    ''' independently of tabAll.
    ''' </summary>
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' webPrint is the standard Windows Forms WebBrowser. A document it is given loads
    ''' asynchronously, so any work on the loaded page has to wait for DocumentCompleted rather than
    ''' run straight after the document is set.
    ''' </summary>
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' CD1 is a single OpenFileDialog field, so every caller shares the same instance. Properties
    ''' such as FileName, Filter and InitialDirectory left by one use carry into the next unless
    ''' that caller resets them before calling ShowDialog.
    ''' </summary>
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog

End Class
