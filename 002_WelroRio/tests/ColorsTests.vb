' The colour palette dialog: frmColors and modColorPalettes on the shipped ColorPalettes table.
Public Class ColorsTests

    Private Shared ReadOnly oRed As Color = Color.FromArgb(255, 200, 10, 20)

    Private Shared Function OpenColors() As frmColors
        NewProgramFolder()
        LoadSettings()
        LoadFabricArrays()
        giWelcomeFlag = 0
        Forms.frmColors.Show()
        Pump()
        Return Forms.frmColors
    End Function

    ' Enters a palette as the user does: the count (left with Leave), then a colour, code and name per slot.
    Private Shared Sub EnterPalette(f As frmColors, sName As String, ParamArray oColors As Color())
        f.txtName.Text = sName
        LeaveCount(f, oColors.Length.ToString)
        For i = 0 To oColors.Length - 1
            cboColor(i).Color = oColors(i)
            txtColorCodes(i).Text = "C" & i
            txtColorNames(i).Text = "N" & i
        Next
    End Sub

    Private Shared Sub LeaveCount(f As frmColors, sCount As String)
        f.txtNumColors.Text = sCount
        GetType(Control).GetMethod("OnLeave", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.txtNumColors, {EventArgs.Empty})
    End Sub

    Private Shared Sub OpenByDoubleClick(f As frmColors, sName As String)
        f.lstPalettes.SelectedIndex = f.lstPalettes.FindStringExact(sName)
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.lstPalettes, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub NumberOfColoursMustBeOneToTenAndEnablesThatManySlots()
        Dim f = OpenColors()
        Using oAnswer As New DialogAnswerer()
            LeaveCount(f, "11")
            Assert.Equal("", f.txtNumColors.Text)
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("between 1 and 10"))
        End Using
        EnterPalette(f, "Three", oRed, Color.Blue, Color.Green)
        Assert.True(f.cboColor2.Enabled AndAlso f.txtCode2.Enabled AndAlso f.txtName2.Enabled)
        Assert.False(f.cboColor3.Enabled)
        LeaveCount(f, "2")
        Assert.False(f.cboColor2.Enabled OrElse f.txtCode2.Enabled OrElse f.txtName2.Enabled)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SavedPaletteKeepsANegativeArgbAndIsUpdatedInPlace()
        Dim f = OpenColors()
        Assert.True(oRed.ToArgb < 0)
        EnterPalette(f, "Autumn", oRed, Color.Blue, Color.Green)
        f.btnSave.PerformClick()
        Assert.Equal(1, CType(f.lstPalettes, ListBox).Items.Count)
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        Assert.Equal("", f.txtName.Text & f.txtCode0.Text)

        OpenByDoubleClick(f, "Autumn")
        Assert.Equal(oRed.ToArgb, f.cboColor0.Color.ToArgb)
        Assert.Equal("3", f.txtNumColors.Text)
        f.txtName2.Text = "Moss"
        f.btnSave.PerformClick()
        Assert.Equal(1, CType(f.lstPalettes, ListBox).Items.Count)

        udtColor.Name = "Autumn"
        udtColor.ColorName(2) = ""
        f.btnOpen.PerformClick()
        Assert.Equal("Moss", f.txtName2.Text)
        Assert.Equal(oRed.ToArgb, udtColor.Color(0).ToArgb)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub SaveAsksForMissingCodes()
        Dim f = OpenColors()
        EnterPalette(f, "Half", oRed, Color.Blue)
        f.txtCode1.Text = ""
        Using oAnswer As New DialogAnswerer()
            f.btnSave.PerformClick()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("color code"))
        End Using
        ' After New, a slot whose colour was never picked is refused.
        Using New DialogAnswerer("btn2")
            f.btnNew.PerformClick()
        End Using
        f.txtName.Text = "Unpicked"
        LeaveCount(f, "1")
        f.txtCode0.Text = "C0"
        f.txtName0.Text = "N0"
        Using oAnswer As New DialogAnswerer()
            f.btnSave.PerformClick()
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("select the colors"))
        End Using
        Assert.Equal(0, CType(f.lstPalettes, ListBox).Items.Count)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteRemovesThePalette()
        Dim f = OpenColors()
        EnterPalette(f, "Autumn", oRed)
        f.btnSave.PerformClick()
        f.lstPalettes.SelectedIndex = 0
        Using New DialogAnswerer("btn2")
            f.btnDelete.PerformClick()
        End Using
        Assert.Equal(0, CType(f.lstPalettes, ListBox).Items.Count)
        Assert.False(CheckForColorName())
        f.Dispose()
    End Sub

    <Fact>
    Public Sub DoneAppliesThePaletteToTheFabricAndCancelDoesNot()
        Dim f = OpenColors()
        EnterPalette(f, "Autumn", oRed, Color.Blue)
        f.btnSave.PerformClick()
        f.btnCancel.PerformClick()
        Assert.Equal("", Forms.frmFabrics.txtColors.Text)

        f = OpenColors()
        f.btnHelp.PerformClick()
        Assert.True(Forms.frmHelp.Visible)
        Forms.frmHelp.Dispose()
        EnterPalette(f, "Autumn", oRed, Color.Blue)
        f.btnSave.PerformClick()
        OpenByDoubleClick(f, "Autumn")
        f.btnDone.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.Equal("Autumn", udtFabric.ColorName)
        Assert.Equal(oRed.ToArgb, Forms.frmFabrics.picColor0.BackColor.ToArgb)
        Assert.Equal(Color.Blue.ToArgb, Forms.frmFabrics.picColor1.BackColor.ToArgb)
        Assert.Equal("C0-N0;C1-N1;", Forms.frmFabrics.txtColors.Text)
        Forms.frmFabrics.Dispose()
    End Sub

End Class
