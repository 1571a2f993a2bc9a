' Handles two actions on the embroidery form: deleting the chosen color family after a yes/no
' confirmation, and rebuilding the HTML preview each time the second tab opens.
Imports System.Drawing.Printing
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTab
Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub btnDeleteColorFamily_Click(sender As Object, e As EventArgs) Handles btnDeleteColorFamily.Click

        ' An empty selection only shows a notice, so the delete routine is never reached.
        If cboColorFamily.Text = "" Then
            sMsg = "Please select a color family."
            iResponse = CustomBox(sMsg, MsgBoxOk)
        Else

            ' The prompt shows the name stored in udtEmbroidery.ColorFamily, not the combo's text.
            sMsg = "This command CANNOT be undone.  Delete color family " & udtEmbroidery.ColorFamily & "?"

            iResponse = CustomBox(sMsg, MsgBoxYesNo)
            If iResponse = MsgYes Then
                DeleteEmbroideryColorFamilyRecord()
            End If

        End If

    End Sub

    Private Sub tabMain_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles tabMain.SelectedPageChanged

        Const FOLDER_NAME As String = "Embroidery"


        ' Tab pages are zero-based, so index 1 is the second tab.
        If e.Page Is tabMain.TabPages(1) Then
            GetHTMLPath(FOLDER_NAME, sHTMLName)
            ' Any earlier file at this path is removed before the record is written again.
            If File.Exists(sHTMLName) Then
                Kill(sHTMLName)
            End If
            PrintEmbroideryRecordHTML(sHTMLName)

            webPrint.Navigate(sHTMLName)

        End If

    End Sub

End Class
