' Declares the designer-generated control fields of a DevExpress form: buttons for adding and
' deleting publishers, opening vendors and copying, pasting or clearing notes, a tab control with
' two pages, a scrollable panel, a web browser and a file-open dialog. WithEvents lets Handles
' clauses bind event handlers to these controls.
Imports FocusedTextBox
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Data.ExpressionEditor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend access exposes these controls to any code in the same assembly, not only to this
    ''' form.
    ''' </summary>
    Friend WithEvents btnDeletePublisher As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnAddPublisher As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnVendors As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents webPrint As Windows.Forms.WebBrowser
    Friend WithEvents CD1 As Windows.Forms.OpenFileDialog

End Class
