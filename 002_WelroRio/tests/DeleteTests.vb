Imports System.IO

' Deleting a record: on every item screen Delete removes the deleted record's own photos
' and leaves another record's in place.
Public Class DeleteTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseScreens()
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheClickedRecordsOwnPhotosOnEveryScreen()
        For Each oScreen In ItemScreens.All
            Dim sFolder As String = oScreen(0)
            Dim f As Object = OpenItemScreen(sFolder)
            Dim sDir As String = gsSystemPath
            Dim oTree As TreeView = Item(f, oScreen(2))
            For Each sName In {"Aa", "Bb"}
                FillRecord(f, sName, oScreen(3)) : AddPhoto(Item(f, "btnPicOpen1")) : Item(f, "btnSave").PerformClick()
            Next
            ' The form holds Bb; a single click on Aa's node selects Aa, and Delete removes it.
            ClickNode(oTree, oTree.Nodes(0), False)
            Using New DialogAnswerer("btn2")
                Item(f, "btnDelete").PerformClick()
            End Using
            Assert.Equal({"BB"}, NodeNames(oTree))
            Assert.False(File.Exists(sDir & "/" & sFolder & "/Images/Aa_1.jpg"), sFolder)
            Assert.True(File.Exists(sDir & "/" & sFolder & "/Images/Bb_1.jpg"), sFolder)
        Next
    End Sub

End Class
