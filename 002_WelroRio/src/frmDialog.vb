''' <summary>
''' Shows a top-most, skinned dialog whose four buttons each store their Tag, converted to Integer,
''' in intMsgReturn before hiding and disposing the form.
''' </summary>
Public Class frmDialog
    Private Sub frmDialog_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
        Me.Text = udtGlobal.ProgramTitle
        Me.TopMost = True
    End Sub

    Private Sub cmdButton0_Click(sender As Object, e As EventArgs) Handles btn3.Click, btn2.Click, btn1.Click,
        btn0.Click
        Me.Hide()
        Dim intReturnCode As Integer
        ' Each button's Tag must convert with CInt, for example Tag "2" gives 2; an empty or
        ' non-numeric Tag throws here.
        intReturnCode = CInt(CType(sender, DevExpress.XtraEditors.SimpleButton).Tag)
        intMsgReturn = intReturnCode
        Me.Dispose()
    End Sub

End Class
