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
        For Each s In {"Silk", "Cotton", "Linen"}
            udtFabric = New NewMaterial With {.Name = s, .Active = True, .Construction = "Woven", .Source = "Vendor A", .ColorFamily = "All"}
            SaveFabricRecord()
        Next
        Using oAnswer As New DialogAnswerer("btn0")
            OpenStash()
            For Each t In {"Fabrics", "Notions", "Patterns", "Embroidery", "Equipment", "Publications", "Sources", "Projects"}
                Forms.frmStash.cboStash.EditValue = t
                Pump(100)
                Dim g = Grid()
                Console.WriteLine(t & ": rows " & g.Rows.Count & " cols " & String.Join(",", g.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).Select(Function(c) c.DataPropertyName)))
            Next
            Console.WriteLine("MSGS: " & String.Join(" | ", oAnswer.Messages))
        End Using
        Forms.frmStash.Dispose()
    End Sub
End Class
