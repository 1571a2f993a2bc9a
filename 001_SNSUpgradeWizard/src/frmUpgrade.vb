' Runs the upgrade screen. On load it applies the skin and, if C:\ObviLin2 exists, stores that
' folder in the shared gsSNSPath. The upgrade button then checks that folder for the database,
' asks the user to confirm, and calls BeginUpgrade.
Imports System.IO

Public Class frmUpgrade

    ''' <summary>
    ''' True only while the Load handler runs.
    ''' </summary>
    Dim bIsLoading As Boolean = True

    Dim sMsg As String = ""
    Dim iResponse As Integer = 0


    Private Sub frmUpgrade_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        bIsLoading = True

        udtGlobal.SkinName = "Metropolis"
        Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)


        ' If the folder is absent, gsSNSPath keeps its earlier value.
        If Directory.Exists("C:\ObviLin2") = True Then
            gsSNSPath = "C:\ObviLin2"

        End If

        bIsLoading = False

    End Sub

    ''' <summary>
    ''' gsSNSPath needs no trailing backslash, because the appended suffix supplies one.
    ''' </summary>
    Private Sub btnUpgrade_Click(sender As System.Object, e As System.EventArgs) Handles btnUpgrade.Click

        'determine if Stitch-n-Stash files are found in the directory

        If File.Exists(gsSNSPath + "\Databases\SNS.sdf") = False Then

            sMsg = "The Stitch-n-Stash v2 files are not located in this folder.  " &
                "Please browse to the location of the Stitch-n-Stash v2 files."
            iResponse = CustomBox(sMsg, MsgBoxOk)

            Exit Sub
        End If


        sMsg = "This process may take several minutes.  Press Yes to continue."
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        ' Any answer other than MsgYes cancels the upgrade.
        If iResponse <> MsgYes Then
            Exit Sub
        End If


        ProgressBar1.Visible = True

        ' The wait cursor lasts until BeginUpgrade returns.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        BeginUpgrade()

        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub btnDone_Click(sender As System.Object, e As System.EventArgs) Handles btnDone.Click

        Application.Exit()

    End Sub

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click

        frmBrowse.ShowDialog()

    End Sub

End Class
