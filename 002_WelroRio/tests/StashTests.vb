Imports System.Data.SqlServerCe

Public Class StashTests

    Private Shared Function Grid() As DataGridView
        Return Forms.frmStash.tblStash.Controls.OfType(Of DataGridView)().First()
    End Function

    Private Shared Sub OpenStash()
        LoadSettings()
        Forms.frmMain.Show()
        Forms.frmWelcome.MdiParent = Forms.frmMain
        Forms.frmWelcome.Show()
        Forms.frmWelcome.btnStash.PerformClick()
        Pump(300)
    End Sub

    <Fact>
    Public Sub Explore()
        NewProgramFolder()
        IO.File.AppendAllText("/tmp/stash/trace.txt", vbLf & "start")
        For Each s In {"Silk", "Cotton", "Linen"}
            udtFabric = New NewMaterial With {.Name = s, .Active = True, .Construction = "Woven", .Source = "Vendor A", .ColorFamily = "All"}
            SaveFabricRecord()
        Next
        IO.File.AppendAllText("/tmp/stash/trace.txt", vbLf & "saved")
        Using oAnswer As New DialogAnswerer("btn0")
            OpenStash()
            IO.File.AppendAllText("/tmp/stash/trace.txt", vbLf & "open")
            For Each t In {"Fabrics", "Notions", "Patterns", "Embroidery", "Equipment", "Publications", "Sources", "Projects"}
                Forms.frmStash.cboStash.EditValue = t
                Pump(100)
                Dim g = Grid()
                IO.File.AppendAllText("/tmp/stash/trace.txt", vbLf & t & ": rows " & g.Rows.Count & " cols " & String.Join(",", g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.DataPropertyName)))
            Next
            IO.File.AppendAllText("/tmp/stash/trace.txt", vbLf & "MSGS: " & String.Join(" | ", oAnswer.Messages))
        End Using
        Forms.frmStash.Dispose()
    End Sub
End Class
