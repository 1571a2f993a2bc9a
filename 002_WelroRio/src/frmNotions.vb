Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotions
    Inherits DevExpress.XtraEditors.XtraForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' class level variables
    Dim sMsg As String
    ''' <summary>
    ''' A Dim at class level declares a Private field. Each value lasts for the life of the form
    ''' instance and is shared by every event handler on it, so a handler sees whatever the previous
    ''' one left.
    ''' </summary>
    Dim iResponse As Int32
End Class
