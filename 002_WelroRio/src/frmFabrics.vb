<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFabrics
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents webPrint As System.Windows.Forms.WebBrowser
    Friend WithEvents CD1 As System.Windows.Forms.OpenFileDialog

    'Used for asking for saving before leaving
    Private sMsg As String
    ''' <summary>
    ''' An Integer field starts at 0, so a read before any prompt has run sees 0 rather than an
    ''' answer from the user.
    ''' </summary>
    Private iResponse As Integer

    ''' <summary>
    ''' This starts as False like every Boolean field. It is one form-wide on/off flag, not a
    ''' counter, so it cannot track loads that overlap or nest.
    ''' </summary>
    Private bIsLoading As Boolean

    ''' <summary>
    ''' Both paths are Nothing until assigned, so anything that builds a file name from them must
    ''' run after they are set.
    ''' </summary>
    Private sReportPath As String
    Private sImagePath As String

    'Used to email reports
    Private sHTMLName As String

    'Used to know if a material was successfully saved yet
    Private bMaterialSaved As Boolean


    'Used in replacing fields
    Private sTextToReplace As String
    Private sReplacedText As String
End Class
