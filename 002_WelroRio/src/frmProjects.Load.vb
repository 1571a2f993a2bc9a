Partial Public Class frmProjects
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Fills the filters, the lookup combos and the project list, then applies the saved tree
    ''' expand state.
    ''' </summary>
    Private Sub frmProjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The flag stays set for the whole load so handlers such as chkActive_CheckedChanged
            ' ignore changes made while the controls are filled.
            bIsLoading = True

            ' The bar controller takes its skin separately, so both need the same name to match.
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Me.BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            LoadProjectArrays()

            'reset report type
            giReportType = Enums.mnuReport.ReportOff

            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            ' The text and udtShow.ShowView must match one of the items added above exactly, or
            ' the filter state and the combo disagree.
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"

            cboShowType.Text = "All"
            udtShow.ShowType = "All"

            'Loads ListBox, setting active status to checked
            LoadProjectsListBox()

            'Load Type combos
            LoadProjectTypesCombo()

            'Load Color combos
            LoadProjectFabricsCombo()

            'Load Pattern Artist combo
            LoadProjectPatternsCombo()

            'May contain future settings, now only expand tree
            LoadProjectSettings()

            ' Read after LoadProjectSettings, which supplies udtShow.TreeExpand.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case False
                    tvProjects.CollapseAll()
                Case True
                    tvProjects.ExpandAll()
            End Select

            'show new project controls
            udtProject.Active = True

            'Listbox loads first item, which in turn fires ItemClick which runs the "RecallPattern" procedure
        Catch ex As Exception
            ' The method name is passed so the error report shows where the load failed.
            Dim currentMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(currentMethodName, ex)
        Finally
            ' Cleared in Finally so the handlers work again even when a step above throws.
            bIsLoading = False
        End Try

    End Sub

    Private Sub chkActive_CheckedChanged(sender As Object, e As EventArgs) Handles chkProjectActive.CheckedChanged
        ' While loading, the checkbox is set from data, so copying it back would overwrite
        ' udtProject.Active with a value the user never chose.
        If bIsLoading Then Exit Sub
        udtProject.Active = chkProjectActive.Checked

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then clears the current record and marks it unsaved.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.ItemClick
        sMsg = "This command CANNOT be undone.  Clear the pattern record?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        ' Only a response of 2 clears the record; any other answer leaves it untouched.
        If iResponse <> MsgYes Then Exit Sub

        ClearProjectRecord()
        '*** mark as data not saved (new record) ***
        bProjectSaved = False

    End Sub

End Class
