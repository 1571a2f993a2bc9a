' Holds the pattern form's field state and supplies its constructor and disposal. The constructor
' builds the designer controls through InitializeComponent, and Dispose releases the designer's
' component container before the base form cleans up.
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe
Imports DevExpress.XtraBars
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames


Partial Public Class frmPatterns
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim sMsg As String = ""
    Dim sNodeText As String = ""
    Dim bIsLoading As Boolean = True
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sHTMLName As String = ""
    Dim bPatternSaved As Boolean = False
    ''' <summary>
    ''' Both replacement strings start as Chr(39), a single apostrophe.
    ''' </summary>
    Dim sTextToReplace As String = Chr(39)
    Dim sReplacedText As String = Chr(39)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose and only when a container exists.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
