' Declares the form-wide state fields of the partial frmPublications form, builds its designer
' controls on construction, and releases its component container when disposed.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Export
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPublications
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim sNodeText As String = ""
    Dim bIsLoading As Boolean = True
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sHTMLName As String = ""
    Dim bBookSaved As Boolean = False
    ''' <summary>
    ''' These three fields each start as a single apostrophe, while sReplaceChar starts as an
    ''' underscore.
    ''' </summary>
    Dim sTextToReplace As String = "'"
    Dim sReplacedText As String = "'"
    Dim sApostrophe As String = "'"
    Dim sReplaceChar As String = "_"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only managed disposal touches components, and it can be Nothing, so the check avoids a
        ' null reference.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
