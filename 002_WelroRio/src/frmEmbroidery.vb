Imports System.IO
Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Holds the form's designer-managed control fields: picture boxes, DevExpress bar items, combo
    ''' boxes, buttons, labels, scrollable panels, a tab control and pages, a web browser and a file
    ''' dialog. Each is declared WithEvents, so a method in the class with a Handles clause on a
    ''' field is attached when that field is assigned and detached when it is reassigned.
    ''' </summary>
    Friend WithEvents picColor8 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor3 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor6 As System.Windows.Forms.PictureBox
    Friend WithEvents picColor5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Bar items are menu and toolbar elements, not ordinary controls, so their clicks arrive
    ''' through the DevExpress ItemClick event rather than Click.
    ''' </summary>
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents mnuPrint As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnPrintAll As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents picPhoto2 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' This field is typed as the FocusedTextBox class in the FocusedTextBox namespace, not as a
    ''' standard TextBox.
    ''' </summary>
    Friend WithEvents txtNotes As FocusedTextBox.FocusedTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBoxEdit keeps its entries in Properties.Items, and the chosen value is read through
    ''' EditValue or SelectedItem.
    ''' </summary>
    Friend WithEvents cboShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnAddCompany As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteCompany As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddCategory As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBlankReport As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraScrollableControl7 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicClear1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearColors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicClear2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicZoom2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPicOpen2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddColorFamily As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cboColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cboShowColorFamily As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents tabDetails As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    ''' <summary>
    ''' WebBrowser loads content asynchronously after Navigate or a DocumentText assignment, and
    ''' raises DocumentCompleted once loading ends.
    ''' </summary>
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    ''' <summary>
    ''' OpenFileDialog.ShowDialog returns DialogResult.OK only when a file is confirmed, and that
    ''' file's path is then in FileName.
    ''' </summary>
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog

End Class
