Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.Commands
Imports DevExpress.XtraRichEdit.Model
Imports DevExpress.Printing
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraBars.Docking2010.Customization
Imports DevExpress.XtraBars.Helpers
Imports DevExpress.XtraBars.Localization
Imports System.CodeDom.Compiler
Imports System.Runtime.CompilerServices
Imports DevExpress.Utils
Imports WelroRio.clsDataPrograms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are declared WithEvents, so any method in the class with a Handles clause
    ''' naming one is wired automatically, and assigning a new instance to the field moves those
    ''' handlers to the new control.
    ''' </summary>
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents btnClearNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPaste As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCopyNotes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents tabMain As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents tabSummary As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraScrollableControl10 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents webPrint As WebBrowser
    ''' <summary>
    ''' An OpenFileDialog gives a usable FileName only when ShowDialog returns OK, and the same
    ''' instance keeps its last FileName between uses.
    ''' </summary>
    Friend WithEvents CD1 As OpenFileDialog

    ''' <summary>
    ''' Dim at class level makes this field Private; it starts at zero and keeps its value across
    ''' calls for the life of the form instance.
    ''' </summary>
    Dim iResponse As Integer

End Class
