Imports System.IO

' The vendor screen: frmVendors and modVendorsDB on the shipped Sources table.
Public Class VendorsTests

    Private Shared Function OpenVendors(Optional ByVal iFlag As Integer = 7) As frmVendors
        NewProgramFolder()
        LoadSettings()
        giWelcomeFlag = iFlag
        Forms.frmVendors.Show()
        Pump()
        Return Forms.frmVendors
    End Function

    Private Shared Sub SaveVendor(f As frmVendors, sName As String, sCity As String, Optional bActive As Boolean = True)
        f.txtVendorName.Text = sName
        f.txtCity.Text = sCity
        f.chkVendorActive.Checked = bActive
        f.btnSave.PerformClick()
    End Sub

    Private Shared Function Listed(f As frmVendors) As String
        Return String.Join(",", CType(f.lstVendors, ListBox).Items.Cast(Of Object).Select(Function(o) o.ToString))
    End Function

    Private Shared Sub DoubleClick(c As Control)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub SaveAddsThenUpdatesAndEvaluationRefusesAFourth()
        Dim f = OpenVendors()
        Using oAnswer As New DialogAnswerer()
            SaveVendor(f, "Acme", "Paris")
            Assert.Equal("", f.txtVendorName.Text)
            Assert.Contains("Paris", File.ReadAllText(gsSystemPath & "\Sources\Source.htm"))
            SaveVendor(f, "Bolt", "Lyon")
            f.lstVendors.SelectedIndex = 0
            f.btnOpen.PerformClick()
            f.txtCity.Text = "Nice"
            f.btnSave.PerformClick()
            Assert.Equal("Acme", f.txtVendorName.Text)
            Assert.Contains("Nice", File.ReadAllText(gsSystemPath & "\Sources\Source.htm"))
            SaveVendor(f, "Cloth", "Rome")
            SaveVendor(f, "Denim", "Oslo")
            Assert.Equal("Acme,Bolt,Cloth", Listed(f))
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("evaluation mode"))
        End Using
        udtVendor.Name = "Acme"
        LoadVendorRecord()
        Assert.Equal("Nice", udtVendor.City)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ShowAllListsInactiveVendorsAndDoubleClickOpensOne()
        Dim f = OpenVendors()
        SaveVendor(f, "Acme", "Paris")
        SaveVendor(f, "Gone", "Lyon", False)
        Assert.Equal("Acme,Gone", Listed(f))
        f.chkShowAllVendors.Checked = False
        Assert.Equal("Acme", Listed(f))
        f.chkShowAllVendors.Checked = True
        f.lstVendors.SelectedIndex = 1
        DoubleClick(f.lstVendors)
        Assert.Equal("Gone", f.txtVendorName.Text)
        Assert.Equal("Lyon", f.txtCity.Text)
        Assert.False(f.chkVendorActive.Checked)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub NewClearsTheFormAndEnterMovesToTheNextField()
        Dim f = OpenVendors()
        f.txtVendorName.Text = "Acme"
        f.txtCity.Text = "Paris"
        Using New DialogAnswerer("btn1")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("Paris", f.txtCity.Text)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtCity.Text & f.txtVendorName.Text)

        f.ActiveControl = f.txtVendorName
        Dim oKey = Message.Create(f.txtVendorName.Handle, &H100, New IntPtr(Keys.Enter), IntPtr.Zero)
        GetType(Control).GetMethod("ProcessKeyMessage", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtVendorName, {oKey})
        Assert.Same(f.txtContactName, f.ActiveControl)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheRowAndItsReportFiles()
        Dim f = OpenVendors()
        SaveVendor(f, "Acme", "Paris")
        File.WriteAllText(gsSystemPath & "\Sources\Acme.rtf", "x")
        File.WriteAllText(gsSystemPath & "\Sources\Acme.htm", "x")
        f.lstVendors.SelectedIndex = 0
        f.btnOpen.PerformClick()
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal("", Listed(f))
        Assert.Equal(0, GetVendorRecordCount())
        Assert.False(File.Exists(gsSystemPath & "\Sources\Acme.rtf") OrElse File.Exists(gsSystemPath & "\Sources\Acme.htm"))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ReportsOpenTheEditorOnTheVendorAndOnActiveVendors()
        Dim f = OpenVendors()
        SaveVendor(f, "Acme", "Paris")
        SaveVendor(f, "Gone", "Lyon", False)
        f.MdiParent = Nothing
        Using oAnswer As New DialogAnswerer()
            f.lstVendors.SelectedIndex = 0
            f.btnOpen.PerformClick()
            f.btnExport.PerformClick()
            Pump()
            Assert.True(Forms.frmReport.Visible)
            Assert.Equal(gsSystemPath & "\Sources\Acme", gsReportDocSave)
            Assert.Contains("Paris", Forms.frmReport.rtfEdit.Text)
            Forms.frmReport.Dispose()

            f.btnExportActive.PerformClick()
            Pump()
            Assert.Equal(gsSystemPath & "\Sources\Active Vendors", gsReportDocSave)
            Assert.Contains("Acme", Forms.frmReport.rtfEdit.Text)
            Assert.DoesNotContain("Gone", Forms.frmReport.rtfEdit.Text)
            Forms.frmReport.Dispose()
        End Using
        f.Dispose()
    End Sub

    <Fact>
    Public Sub ReportSettingsRebuildsTheSameVendorReport()
        Dim f = OpenVendors()
        SaveVendor(f, "Acme", "Paris")
        SaveVendor(f, "Bolt", "Lyon")
        f.lstVendors.SelectedIndex = 1
        f.btnOpen.PerformClick()
        For Each oReport In {f.btnExportActive, f.btnExport}
            oReport.PerformClick()
            Pump()
            Dim sShown As String = Forms.frmReport.rtfEdit.Text
            Forms.frmReport.btnSettings.PerformClick()
            Assert.Equal(sShown, Forms.frmReport.rtfEdit.Text)
            Forms.frmReport.Dispose()
        Next
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DoneReturnsToWelcomeOrRefreshesTheCallersVendors()
        Dim f = OpenVendors()
        Forms.frmMain.Show()
        f.btnHelp.PerformClick()
        Assert.True(Forms.frmHelp.Visible)
        Forms.frmHelp.Dispose()
        f.btnDone.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.True(Forms.frmWelcome.Visible)
        Forms.frmWelcome.Dispose()

        LoadFabricArrays()
        f = OpenVendors(0)
        SaveVendor(f, "Acme", "Paris")
        f.btnDone.PerformClick()
        Assert.Equal(1, Forms.frmFabrics.cboVendors.Properties.Items.Count)
        Assert.False(Forms.frmWelcome.Visible)
        Forms.frmMain.Dispose()
    End Sub

End Class
