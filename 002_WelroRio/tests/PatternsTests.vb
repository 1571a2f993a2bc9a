Imports System.IO

Public Class PatternsTests

    <Fact>
    Public Sub Explore()
        Dim sDir = NewProgramFolder()
        LoadSettings()
        Using oAnswer As New DialogAnswerer("btn2")
            Forms.frmMain.Show()
            Forms.frmWelcome.MdiParent = Forms.frmMain
            Forms.frmWelcome.Show()
            Forms.frmWelcome.btnPatterns.PerformClick()
            Pump(300)
            Dim f = Forms.frmPatterns
            Console.WriteLine("visible " & f.Visible & " nodes " & f.tvPatterns.Nodes.Count)
            f.txtName.Text = "Blouse"
            f.cboCompany.Text = "Simplicity"
            f.btnAddCompany.PerformClick()
            f.cboCategory.Text = "Tops"
            f.btnAddCategory.PerformClick()
            f.cboBodyType.Text = "Misses"
            f.btnAddType.PerformClick()
            Console.WriteLine("company items " & String.Join(",", f.cboCompany.Properties.Items.Cast(Of Object)))
            f.btnSave.PerformClick()
            Pump(100)
            Console.WriteLine("nodes " & f.tvPatterns.Nodes.Count & " " & If(f.tvPatterns.Nodes.Count > 0, f.tvPatterns.Nodes(0).Text, ""))
            udtPattern.Name = "BLOUSE"
            f.btnOpen.PerformClick()
            Pump(100)
            Console.WriteLine("open: " & f.txtName.Text & "/" & f.cboCompany.Text & " htm " & File.Exists(sDir & "/Patterns/Pattern.htm"))
            f.btnPrint.PerformClick()
            Pump(300)
            Console.WriteLine("report visible " & Forms.frmReport.Visible & " text " & Forms.frmReport.rtfEdit.Text.Length)
            Forms.frmReport.Dispose()
            f.btnPrintAll.PerformClick()
            Pump(300)
            Console.WriteLine("report all " & Forms.frmReport.rtfEdit.Text.Substring(0, Math.Min(200, Forms.frmReport.rtfEdit.Text.Length)))
            Forms.frmReport.Dispose()
            f.btnBlankReport.PerformClick()
            Pump(300)
            Console.WriteLine("report blank " & Forms.frmReport.rtfEdit.Text.Length)
            Forms.frmReport.Dispose()
            f.tabMain.SelectedTabPage = f.tabMain.TabPages(1)
            Pump(100)
            Console.WriteLine("htm after tab " & File.Exists(sDir & "/Patterns/Pattern.htm"))
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   t.Stop()
                                   For Each fo As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       Console.WriteLine("FORM " & fo.GetType().FullName & " " & fo.Text & " " & fo.Visible)
                                       If fo.GetType().FullName.Contains("FileDialog") Then
                                           Dump(fo, "  ")
                                           fo.DialogResult = DialogResult.Cancel
                                       End If
                                   Next
                               End Sub
            t.Start()
            f.tabMain.SelectedTabPage = f.tabMain.TabPages(0)
            Console.WriteLine("can " & f.btnPicOpen1.CanSelect)
            f.btnPicOpen1.PerformClick()
            Console.WriteLine("img " & udtPattern.Image1 & " " & String.Join(",", Directory.GetFiles(sDir & "/Patterns/Images", "*", SearchOption.AllDirectories)))
            f.btnPicZoom1.PerformClick()
            Pump(100)
            f.btnDelete.PerformClick()
            Pump(100)
            Console.WriteLine("after delete nodes " & f.tvPatterns.Nodes.Count)
            Console.WriteLine("MSGS: " & String.Join(" | ", oAnswer.Messages))
        End Using
        Forms.frmPatterns.Dispose()
    End Sub
    Sub Dump(c As Control, ind As String)
        For Each x As Control In c.Controls
            Console.WriteLine(ind & x.GetType().FullName & " '" & x.Text & "' " & x.Name)
            Dump(x, ind & "  ")
        Next
    End Sub
End Class
