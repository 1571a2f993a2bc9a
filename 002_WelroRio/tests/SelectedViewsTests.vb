Imports System.Data.SqlServerCe

' Print > Selected Views lists every row through the screen's shared record (issue 23); the record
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

    ''' <summary>A form's control or bar item by name (the designer's members are Friend, out of late binding's reach).</summary>
    Private Shared Function Item(oForm As Object, sName As String) As Object
        Return oForm.GetType().GetProperty(sName, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(oForm)
    End Function

    ' Each screen: its Welcome button and form, its table, its tree, then the boxes a record needs
    ' ("box=text"; the name box bare). Record A has a photo; record B, saved last, has none.
    <Theory>
    <InlineData("Notions", "Notions", "tvNotions", "txtName", "cboConstruction=Metal", "cboType=Zipper")>
    <InlineData("Patterns", "Patterns", "tvPatterns", "txtName", "cboCompany=Simplicity", "cboCategory=Tops", "cboBodyType=Misses")>
    <InlineData("Publications", "Books", "tvPublications", "txtTitle1", "cboCategory=Book", "cboPublisher=Dover", "cboAuthor=Ann", "cboSubject=Quilting", "cboFormat=Paperback")>
    <InlineData("Embroidery", "Embroidery", "tvEmbroidery", "txtName", "cboCategory=Flowers", "cboCompany=Acme", "txtArtist=Ann", "cboColorFamily=Blue")>
    <InlineData("Equipment", "Equipment", "tvEquipment", "txtName", "cboType=Sewing", "txtMfg=Brother")>
    <InlineData("Fabrics", "Fabrics", "tvMaterials", "txtName", "cboConstruction=Woven", "txtWidth=45")>
    <InlineData("Projects", "Projects", "tvProjects", "txtName", "cboType=Quilt", "txtColor=Indigo")>
    Public Sub SelectedViewsLeavesTheOpenRecordForSaveAndItsReport(sScreen As String, sTable As String, sTree As String, ParamArray sBoxes As String())
        ' An instance another test left behind is not the screen Welcome opens.
        Item(Forms, "frm" & sScreen).Dispose()
        OpenFromWelcome(Sub() Item(Forms.frmWelcome, "btn" & sScreen).PerformClick(), 200)
        Dim f As Object = Item(Forms, "frm" & sScreen)
        Using New DialogAnswerer("btn2")
            For Each sName In {"Alpha", "Beta"}
                Item(f, "btnNew").PerformClick()
                For Each sBox In sBoxes
                    Item(f, sBox.Split("="c)(0)).Text = If(sBox.Contains("="), sBox.Split("="c)(1), sName)
                Next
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
