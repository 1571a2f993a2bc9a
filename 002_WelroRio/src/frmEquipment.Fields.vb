' Holds the equipment form's private state fields, which start as empty text, zero and flags, and
' ties the form's construction and disposal to the designer's control setup and component
' container.
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports PLUSManaged.ClassGlobal
Imports PLUSManaged.classReports

Partial Public Class frmEquipment
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer

    Private sMsg As String = ""
    Private iResponse As Integer = 0
    Private sNodeText As String = ""
    Private bIsLoading As Boolean = True
    Private sReportPath As String = ""
    Private sImagePath As String = ""
    Private sHTMLName As String = ""
    Private bEquipmentSaved As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first so the designer's controls exist before any other code
    ''' touches them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on an explicit Dispose call, not during
        ' finalization, and only if the designer created one.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base form's cleanup always runs, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

End Class
