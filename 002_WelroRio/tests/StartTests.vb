' The start of the program: settings, the evaluation start and the message box.
Public Class StartTests

    <Fact>
    Public Sub StartInEvaluationReachesWelcomeThroughDemo()
        NewProgramFolder()
        udtGlobal.ProgramTitle = "Stitch-n-Stash v7"
        LoadSettings()
        Using oAnswer As New DialogAnswerer("btn0")
            StartProgram()
            Pump(300)
            Assert.Equal("Stitch-n-Stash - Evaluation", Forms.frmMain.Text)
            Assert.True(Forms.frmLicense1.Visible, "licence screen shown")
            Assert.False(Forms.frmLicense1.btnActivate.Enabled)

            Forms.frmLicense1.btnEvaluate.PerformClick()
            Pump(300)
            Assert.True(Forms.frmWelcome.Visible, "welcome shown")
            Assert.Same(Forms.frmMain, Forms.frmWelcome.MdiParent)
            Assert.Contains(oAnswer.Messages, Function(s) s.Contains("demonstration mode"))
        End Using
        Forms.frmWelcome.Dispose()
    End Sub

    <Fact>
    Public Sub CustomBoxReturnsThePressedButton()
        Using New DialogAnswerer("btn2")
            Assert.Equal(2, CustomBox("Clear the screen?", CustomBoxStyle.stYesNo))
        End Using
        Using New DialogAnswerer("btn1")
            Assert.Equal(1, CustomBox("Clear the screen?", CustomBoxStyle.stYesNo))
        End Using
        Using New DialogAnswerer("btn2")
            ' An OK-only box offers no Yes, so OK (0) comes back.
            Assert.Equal(0, CustomBox("Saved.", CustomBoxStyle.stOkOnly))
        End Using
    End Sub

End Class
