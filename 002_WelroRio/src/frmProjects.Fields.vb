' Declares the project form's shared state fields, a constructor that builds its designer
' controls, and a disposal override that releases designer components before the base form cleans
' up.
Imports System.Data.SqlServerCe
Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim sNodeText As String = ""
    Dim bIsLoading As Boolean = True
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sHTMLName As String = ""
    Dim bProjectSaved As Boolean = False
    Dim sTextToReplace As String = "'"
    Dim sReplacedText As String = "'"

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal, not during finalization; base
        ' disposal runs either way.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
