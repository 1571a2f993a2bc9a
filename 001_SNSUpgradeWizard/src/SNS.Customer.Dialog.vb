' Message dialog that takes its skin and title from the shared globals, stays on top, and reports
' which of four buttons was clicked by storing that button's Tag in intMsgReturn.
Option Strict Off
Option Explicit On
Public Class frmDialog
	Inherits DevExpress.XtraEditors.XtraForm
    Private Sub frmDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		LookAndFeel.SetSkinStyle(modUpgradeGlobals.udtGlobal.SkinName)
		
		Me.Text = modUpgradeGlobals.udtGlobal.ProgramTitle
		Me.TopMost = True
		
	End Sub
	Private Sub cmdButton0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click
		Hide()
		' With Option Strict Off, the button's Tag object converts to Integer implicitly, so each
		' button's Tag sets the value returned.
		Dim idx As Integer = CType(sender, DevExpress.XtraEditors.SimpleButton).Tag
		intMsgReturn = idx
		Me.Dispose()
	End Sub
End Class
