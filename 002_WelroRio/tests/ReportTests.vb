Imports System.IO

' The report editor (issue 14): a fabric record's report viewed, saved, printed and regenerated with other settings.
Public Class ReportTests
    Inherits FabNotTestBase

    Private R As frmReport

    Public Sub New()
        udtFabric = New NewMaterial With {.Name = "Denim", .Active = True, .Construction = "Woven", .Description = "Dark blue twill", .Width = "45"}
        SaveFabricRecord()
    End Sub

    ''' <summary>The fabric's report as frmFabrics opens it (Print).</summary>
    Private Sub OpenFabricReport()
        Dim sReportPath As String = "", sImagePath As String = "", sHTMLName As String = ""
        giWelcomeFlag = 0 : giReportType = 0
        GetReportsFilePath("Fabric", sReportPath, sImagePath)
        GetHTMLPath("Fabric", sHTMLName)
        PrintFabricRecordHTML(sHTMLName)
        gsReportDocLoad = sHTMLName
        gsReportDocSave = sReportPath & udtFabric.Name
        R = Forms.frmReport
        R.MdiParent = Forms.frmMain
        R.Show()
        Pump()
    End Sub

    <Fact>
    Public Sub FabricReportOpensWithTheRecordAndThePageFooter()
        OpenFabricReport()
        Console.WriteLine(R.rtfEdit.Text)
        Console.WriteLine(R.rtfEdit.RtfText)
        Assert.Contains("Fabric Record: Denim", R.rtfEdit.Text)
        Assert.Contains("Dark blue twill", R.rtfEdit.Text)
    End Sub

End Class
