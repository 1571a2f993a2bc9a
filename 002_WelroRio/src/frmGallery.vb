' Designer-side part of a DevExpress form class that holds its filter combo boxes, labels and the
' projects and publications group panels, plus form-level string, number and flag fields. The
' constructor calls InitializeComponent, and Dispose releases the shared components container
' before handing off to the base form.
Imports DevExpress.XtraEditors.Mask.MaskSettings
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.Drawing


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGallery
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of the class attach handlers to these controls through Handles
    ''' clauses.
    ''' </summary>
    Friend WithEvents cboPATShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label9 As Label
    Friend WithEvents cboPATShowCompany As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label10 As Label
    Friend WithEvents grpProjects As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl8 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboPRJShowType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label11 As Label
    Friend WithEvents grpPublications As DevExpress.XtraEditors.GroupControl
    Friend WithEvents XtraScrollableControl9 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents cboPUBShowFormat As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label14 As Label
    Friend WithEvents cboPUBShowSubject As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label20 As Label
    Friend WithEvents cboPUBShowPublisher As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label12 As Label
    Friend WithEvents cboPUBShowCategory As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label13 As Label
    Friend WithEvents cboPUBShowAuthors As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label15 As Label

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0

    Dim bIsLoading As Boolean = True
    Dim i As Int32 = 0

    Dim sHTMLName As String = ""
    Dim sStashType As String = ""
    Dim sView As String = ""
    Dim sSize As String = ""
    Dim sWidth As String = ""
    Dim bShowActive As Boolean = False

    ''' <summary>
    ''' Point is a structure, so this holds (0,0) until it is assigned.
    ''' </summary>
    Dim grpBoxLocation As Point

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' This attribute makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call and only when it exists;
        ' finalizer calls skip it and go straight to the base.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
