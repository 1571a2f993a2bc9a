Imports System.IO

' Settings, Help, the licence screens and closing the program.
Public Class SettingsHelpLicenceTests

    Private Shared Function ReadSetting(sColumn As String) As Object
        Dim oTable As New DataTable
        Using oAdapter As New System.Data.SqlServerCe.SqlCeDataAdapter("SELECT * FROM Settings WHERE ID = 0", New System.Data.SqlServerCe.SqlCeConnection(gsMaterialsData))
            oAdapter.Fill(oTable)
        End Using
        Return oTable.Rows(0)(sColumn)
    End Function

    <Fact>
    Public Sub SettingsScreenSavesTheUnitsForTheNextStart()
        NewProgramFolder()
        LoadSettings()
        Forms.frmMain.Show()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        Forms.frmWelcome.btnSettings.PerformClick()
        Pump()
        Assert.True(Forms.frmSettings.Visible)
        Forms.frmSettings.cboUnits.SelectedIndex = 1
        Forms.frmSettings.btnSave.PerformClick()
        Pump()
        Assert.True(Forms.frmWelcome.Visible)

        udtGlobal.iUnits = 0
        LoadSettings()
        Assert.Equal(1, udtGlobal.iUnits)
        Assert.Equal(2.5, udtGlobal.dUnits)
        Forms.frmWelcome.Dispose()
    End Sub

    <Fact>
    Public Sub HelpIndexWritesTheTopicPageAndDoneKeepsTheWindow()
        NewProgramFolder()
        LoadSettings()
        Forms.frmHelp.Show()
        Pump()
        Forms.frmHelp.tabAll.SelectedTabPage = Forms.frmHelp.tabHelpIndex
        Pump()
        Assert.Contains("Introduction", File.ReadAllText(gsHelpHTML))

        Dim oTopic As TreeNode = Forms.frmHelp.tvIndex.Nodes.Find("", True).FirstOrDefault()
        For Each oNode As TreeNode In Forms.frmHelp.tvIndex.Nodes(0).Nodes
            If oNode.Text = "Technical Support" Then oTopic = oNode
        Next
        Forms.frmHelp.tvIndex.SelectedNode = oTopic
        Pump()
        Assert.Contains("Technical Support", File.ReadAllText(gsHelpHTML))

        Forms.frmHelp.Size = New Size(900, 700)
        Forms.frmHelp.tbDone.PerformClick()
        Assert.Equal(900, CInt(ReadSetting("formHelpWidth")))
        Assert.False(gbShowHelp)
    End Sub

    <Fact>
    Public Sub AScreenStillAsksAfterHelpIsClosed()
        NewProgramFolder()
        LoadSettings()
        Forms.frmMain.Show()
        Forms.frmFabrics.MdiParent = Forms.frmMain
        Forms.frmFabrics.Show()
        Forms.frmFabrics.btnHelp.PerformClick()
        Pump()
        Forms.frmHelp.tbDone.PerformClick()
        Using oAnswer As New DialogAnswerer("btn1")
            Forms.frmFabrics.btnNew.PerformClick()
            Pump()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("Clear the fabric record?"))
        End Using
        Assert.False(File.Exists(gsSystemPath & "\error.txt"))
    End Sub

    Private Shared Sub StartInEvaluation()
        NewProgramFolder()
        LoadSettings()
        Using New DialogAnswerer("btn0")
            StartProgram()
            Pump()
        End Using
    End Sub

    <Fact>
    Public Sub LicenceScreenBuysOnlyWhenConnectedAndHasNoActivationWithoutLicenceFile()
        StartInEvaluation()
        Assert.False(Forms.frmLicense1.btnActivate.Enabled)
        gbInternetConnection = False
        ' With no connection Buy does nothing and shows nothing.
        Using oAnswer As New DialogAnswerer("btn0")
            Forms.frmLicense1.btnBuy.PerformClick()
            Pump()
            Assert.Empty(oAnswer.Messages)
        End Using
        Assert.True(Forms.frmLicense1.Visible)
        Forms.frmLicense1.Dispose()
    End Sub

    Private Shared Sub OpenActivation(bConnected As Boolean)
        StartInEvaluation()
        gbInternetConnection = bConnected
        Forms.frmLicense1.Dispose()
        Using New DialogAnswerer("btn1")
            Forms.frmLicense.MdiParent = Forms.frmMain
            Forms.frmLicense.Show()
            Pump()
        End Using
        With Forms.frmLicense
            .txtName.Text = "Stitcher"
            .txtTelephone.Text = "555-0100"
            .txtEmail.Text = "stitcher@example.com"
            .txtLicenseID.Text = "12345" : .txtLicensePW.Text = "KEY"
            .txtPLicenseID.Text = "12345" : .txtPLicensePW.Text = "KEY"
            .txtRegKey1.Text = "987654"
            .chkAgree.Checked = True
        End With
    End Sub

    <Fact>
    Public Sub OfflineActivationWithAnyCodeIsRefused()
        OpenActivation(False)
        Assert.True(Forms.frmLicense.fraPhone.Visible)
        Using oAnswer As New DialogAnswerer("btn0")
            Forms.frmLicense.btnUnlockPhone.PerformClick()
            Pump()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("could not be activated"))
        End Using
        Assert.False(gbRetailMode)
        Assert.Equal("Stitch-n-Stash - Evaluation", udtGlobal.ProgramTitle)
        Forms.frmLicense.Dispose()
    End Sub

    <Fact>
    Public Sub OnlineActivationReachesNoServerAndIsRefused()
        OpenActivation(True)
        Assert.True(Forms.frmLicense.fraOnline.Visible)
        Using oAnswer As New DialogAnswerer("btn0")
            Forms.frmLicense.btnUnlockOnline.PerformClick()
            Pump()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("unable to connect to the server"))
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("could not be activated"))
        End Using
        Assert.False(gbRetailMode)
        Forms.frmLicense.Dispose()
    End Sub

    <Fact>
    Public Sub EmailRequestFallsBackToTheActivationFile()
        OpenActivation(False)
        Using New DialogAnswerer("btn0")
            Forms.frmLicense.btnEmail.PerformClick()
            Pump()
        End Using
        Dim sRequest As String = File.ReadAllText(gsSystemPath & "\activation.txt")
        Assert.Contains("Product Key:  12345-KEY", sRequest)
        Assert.Contains("Computer ID:  " & Forms.frmLicense.lblComputerID.Text, sRequest)
        Forms.frmLicense.Dispose()
    End Sub

    <Fact>
    Public Sub ClosingTheMainWindowSavesSettingsAndWritesTheBackup()
        Dim sFolder As String = NewProgramFolder()
        LoadSettings()
        File.WriteAllText(sFolder & "\Fabrics\Fabric.htm", "<html></html>")
        Forms.frmMain.Show()
        Forms.frmMain.Size = New Size(1000, 700)
        Forms.frmMain.Close()
        Assert.True(File.Exists(sFolder & "\BackUp\SNS.sdf"))
        Assert.False(File.Exists(sFolder & "\Fabrics\Fabric.htm"))
        Assert.Equal(1000, CInt(ReadSetting("formMainWidth")))
    End Sub

End Class
