' Holds the embroidery form's shared message, node, loading, path and saved-state fields, plus the
' constructor that builds the designer controls and the disposal that releases them.
Imports DevExpress.Utils.Drawing
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Filtering.Templates

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0
    Dim sNodeText As String = ""
    Dim bIsLoading As Boolean = True
    Dim sReportPath As String = ""
    Dim sImagePath As String = ""
    Dim sHTMLName As String = ""
    Dim bEmbroiderySaved As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is released only on an explicit Dispose call, not when a
        ' finalizer runs.
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
