Imports System.Data.SqlServerCe

' Print > Selected Views lists every row through the screen's shared record; the record
' open on the screen must come out of it as it went in.
Public Class SelectedViewsTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    Private Shared Function TableText(sTable As String) As String
        Dim dt As New DataTable
        Using da As New SqlCeDataAdapter("SELECT * FROM " & sTable, New SqlCeConnection(gsMaterialsData))
            da.Fill(dt)
        End Using
        Return String.Join(vbLf, dt.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r.ItemArray)))
    End Function

    ' Record A has a photo; record B, saved last, has none.
    <Theory>
    <MemberData(NameOf(ItemScreens.All), MemberType:=GetType(ItemScreens))>
    Public Sub SelectedViewsLeavesTheOpenRecordForSaveAndItsReport(sScreen As String, sTable As String, sTree As String, sBoxes As String())
        Dim f As Object = OpenItemScreen(sScreen)
        Using New DialogAnswerer("btn2")
            For Each sName In {"Alpha", "Beta"}
                Item(f, "btnNew").PerformClick()
                FillRecord(f, sName, sBoxes)
                If sName = "Alpha" Then AddPhoto(Item(f, "btnPicOpen1"))
                Item(f, "btnSave").PerformClick()
            Next
            ClickNode(Item(f, sTree), Item(f, sTree).Nodes(0), True)
            Item(f, "btnSave").PerformClick()
            Dim sBefore As String = TableText(sTable)
            Assert.Contains("Alpha_1.jpg", sBefore)

            Item(f, "btnPrintAll").PerformClick()
            Pump()
            Assert.Contains("BETA", Forms.frmReport.rtfEdit.Text.ToUpper())
            Forms.frmReport.Dispose()
            Item(f, "btnSave").PerformClick()
            Assert.Equal(sBefore, TableText(sTable))

            Item(f, "btnPrint").PerformClick()
            Pump()
        End Using
        Assert.Contains("ALPHA", Forms.frmReport.rtfEdit.Text.ToUpper())
        Assert.DoesNotContain("BETA", Forms.frmReport.rtfEdit.Text.ToUpper())
    End Sub

End Class
