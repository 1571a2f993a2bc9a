Partial Public Class frmNotions

    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim sNodeText As String = ""
    Dim bIsLoading As Boolean = True
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sHTMLName As String = ""
    Dim bNotionSaved As Boolean = False
    Dim sTextToReplace As String = "'"
    Dim sReplacedText As String = "'"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Dispose managed components only on an explicit Dispose, not from the finalizer;
        ' components stays Nothing when the designer added none.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Always runs, so the base form still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
