Imports System.IO
Imports DevExpress.XtraBars

' Deleting a record (issue 25): on every item screen Delete removes the deleted record's own photos
' and leaves another record's in place.
Public Class DeleteTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    ''' <summary>Opens a screen from Welcome (not an instance another test left behind); its name box, first photo button, Save, Delete, tree, with the other fields a save needs filled.</summary>
    Private Function Screen(sFolder As String) As (Name As Control, Photo As Button, Save As BarItem, Delete As BarItem, Tree As TreeView)
        Select Case sFolder
            Case "Fabrics" : Forms.frmFabrics.Dispose() : Forms.frmWelcome.btnFabrics.PerformClick() : Pump()
                With Forms.frmFabrics : .cboConstruction.Text = "Woven" : .txtWidth.Text = "45" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvMaterials) : End With
            Case "Notions" : Forms.frmNotions.Dispose() : Forms.frmWelcome.btnNotions.PerformClick() : Pump()
                With Forms.frmNotions : .cboConstruction.Text = "Metal" : .cboType.Text = "Zipper" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvNotions) : End With
            Case "Patterns" : Forms.frmPatterns.Dispose() : Forms.frmWelcome.btnPatterns.PerformClick() : Pump(200)
                With Forms.frmPatterns : .cboCompany.Text = "Vogue" : .cboCategory.Text = "Tops" : .cboBodyType.Text = "Misses" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvPatterns) : End With
            Case "Publications" : Forms.frmPublications.Dispose() : Forms.frmWelcome.btnPublications.PerformClick() : Pump(200)
                With Forms.frmPublications : .cboCategory.Text = "Book" : .cboPublisher.Text = "Dover" : .cboAuthor.Text = "Ann" : .cboSubject.Text = "Quilting" : .cboFormat.Text = "Paperback" : Return (.txtTitle1, .btnPicOpen1, .btnSave, .btnDelete, .tvPublications) : End With
            Case "Embroidery" : Forms.frmEmbroidery.Dispose() : Forms.frmWelcome.btnEmbroidery.PerformClick() : Pump()
                With Forms.frmEmbroidery : .cboCategory.Text = "Flowers" : .cboCompany.Text = "Acme" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvEmbroidery) : End With
            Case "Equipment" : Forms.frmEquipment.Dispose() : Forms.frmWelcome.btnEquipment.PerformClick() : Pump()
                With Forms.frmEquipment : .cboType.Text = "Sewing" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvEquipment) : End With
            Case Else : Forms.frmProjects.Dispose() : Forms.frmWelcome.btnProjects.PerformClick() : Pump()
                With Forms.frmProjects : .cboType.Text = "Quilt" : Return (.txtName, .btnPicOpen1, .btnSave, .btnDelete, .tvProjects) : End With
        End Select
    End Function

    <Fact>
    Public Sub DeleteRemovesTheClickedRecordsOwnPhotosOnEveryScreen()
        For Each sFolder In {"Fabrics", "Notions", "Patterns", "Publications", "Embroidery", "Equipment", "Projects"}
            Dim sDir As String = OpenFromWelcome()
            Dim s = Screen(sFolder)
            For Each sName In {"Aa", "Bb"}
                s.Name.Text = sName : AddPhoto(s.Photo) : s.Save.PerformClick()
            Next
            ' The form holds Bb; a single click on Aa's node selects Aa, and Delete removes it.
            ClickNode(s.Tree, s.Tree.Nodes(0), False)
            Using New DialogAnswerer("btn2")
                s.Delete.PerformClick()
            End Using
            Assert.Equal({"BB"}, NodeNames(s.Tree))
            Assert.False(File.Exists(sDir & "/" & sFolder & "/Images/Aa_1.jpg"), sFolder)
            Assert.True(File.Exists(sDir & "/" & sFolder & "/Images/Bb_1.jpg"), sFolder)
        Next
    End Sub

End Class
