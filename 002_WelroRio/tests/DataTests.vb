' What the data jobs rest on: flags that UpdateSettings writes as 'True' / 'False' text
' read back as Booleans in LoadSettings.
Public Class DataTests

    <Fact>
    Public Sub FlagsSavedAsTextReadBackAsBooleans()
        NewProgramFolder()
        LoadSettings()
        udtShow.TreeExpand = True
        udtShow.ShowAllVendors = False
        UpdateSettings()

        udtShow.TreeExpand = False
        udtShow.ShowAllVendors = True
        LoadSettings()
        Assert.True(udtShow.TreeExpand)
        Assert.False(udtShow.ShowAllVendors)
    End Sub

End Class
