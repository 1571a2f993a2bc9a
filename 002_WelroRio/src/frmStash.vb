' Declares the fields of a DevExpress form that pairs a grid with a docked bar holding print,
' help, done, save and settings buttons, plus combo and text edit items, a web browser and a
' printing link. It also keeps state for loading, filtering, row counts, SQL text and a table
' name. The constructor runs InitializeComponent. Dispose releases the component container before
' the base form cleans up.
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach event handlers to each of these
    ''' controls.
    ''' </summary>
    Friend WithEvents XtraScrollableControl2 As DevExpress.XtraEditors.XtraScrollableControl
    Friend WithEvents GroupControl8 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents BarAndDockingController1 As DevExpress.XtraBars.BarAndDockingController
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Help As DevExpress.XtraBars.Bar
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDone As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents tblStash As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents btnSave As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents PrintableComponentLink1 As DevExpress.XtraPrinting.PrintableComponentLink
    Friend WithEvents cboStash As DevExpress.XtraBars.BarEditItem
    Friend WithEvents riView As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents btnSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    ''' <summary>
    ''' This starts True, so the form counts as loading from construction until some code sets it
    ''' False.
    ''' </summary>
    Dim bIsLoading As Boolean = True
    Private i As Integer = 0
    Dim sHTMLName As String = "'"
    Dim iCopyFlag As Integer
    Private bSetColumnsFlag As Boolean

    Private AddCounter As Integer = 0
    Private RowAdded As Integer = 0
    Private RowNum As Integer = 0
    Private strSQL As String = ""
    Private sTableName As String = ""

    Private bFilterActive As Boolean = False

    ''' <summary>
    ''' The connection is built from gsMaterialsData as a field initializer, which VB runs before
    ''' the constructor body, so it exists before InitializeComponent runs. It is not opened here.
    ''' </summary>
    Dim Connection As New SqlCeConnection(gsMaterialsData)
    Private SourceDataSet As DataSet = New DataSet()

    ''' <summary>
    ''' Only InitializeComponent is called here, because the connection and the empty DataSet
    ''' already come from the field initializers.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on a managed dispose when it exists, so a call with
        ' disposing False skips it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs in every case, so the base XtraForm always releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
