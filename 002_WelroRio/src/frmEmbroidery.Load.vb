' Prepares the embroidery form when it opens and handles two user actions. Load applies the skin,
' fills the filter combos, list box and lookup combos, restores stored settings, and then expands
' or collapses the tree to match udtShow.TreeExpand. The shared bIsLoading flag is raised for the
' whole of Load, so handlers that fire from control changes made during loading do nothing. The
' New command asks for confirmation before clearing the record.
Imports DevExpress.XtraEditors
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Controls
Imports System.Drawing.Imaging
Imports DevExpress.XtraTab
Imports DevExpress.XtraPrinting
Imports System.ComponentModel
Imports System.Data.SqlServerCe
Imports DevExpress.XtraRichEdit.API.Native
Imports System.Resources
Imports FocusedTextBox

Partial Public Class frmEmbroidery
    Inherits DevExpress.XtraEditors.XtraForm

    Public WithEvents Label14 As Label
    Public WithEvents Label11 As Label
    Public WithEvents Label5 As Label

    Private Sub frmEmbroidery_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Raised before any control is set, so chkActive_CheckedChanged ignores changes made
            ' here; Finally lowers it again even after an error.
            bIsLoading = True
            Me.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            LoadEmbroideryArrays()
            giReportType = 0
            'populate show active/all view
            cboShowView.Properties.Items.Add("Show All")
            cboShowView.Properties.Items.Add("Show Active Only")
            ' Each filter combo's text is set together with its udtShow field, so the stored
            ' filter matches what is displayed.
            cboShowView.Text = "Show All"
            udtShow.ShowView = "Show All"
            'populate show category combo
            cboShowCategory.Text = "All"
            udtShow.ShowCategory = "All"
            cboShowCompany.Text = "All"
            udtShow.ShowCompany = "All"
            'populate show color family combo
            cboShowColorFamily.Text = "All"
            udtShow.ShowColorFamily = "All"
            'get vendor data
            LoadEmbroideryListBox()
            LoadVendorsComboBox()
            LoadEmbroideryCategoriesCombo()
            LoadEmbroideryCompaniesCombo()
            LoadEmbroideryColorFamiliesCombo()
            'load the skin information and recover the runtime variables that were stored when last run
            LoadEmbroiderySettings()
            ' Read after LoadEmbroiderySettings, so the checkbox and tree follow
            ' udtShow.TreeExpand as that call leaves it.
            chkExpand.Checked = udtShow.TreeExpand
            Select Case udtShow.TreeExpand
                Case Is = False
                    tvEmbroidery.CollapseAll()
                Case Is = True
                    tvEmbroidery.ExpandAll()
            End Select
            'this is the default
            udtEmbroidery.Active = True
        Catch ex As Exception
            ' Gets this method's name so GeneralError can report where the exception came from.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        Finally
            bIsLoading = False
        End Try
    End Sub


    Private Sub chkActive_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEmbroideryActive.CheckedChanged
        ' Skipped during Load, so setting up the checkbox cannot overwrite udtEmbroidery.Active.
        If bIsLoading = True Then
            Exit Sub
        Else
            udtEmbroidery.Active = chkEmbroideryActive.Checked
        End If
    End Sub

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.ItemClick
        sMsg = "This command CANNOT be undone.  Clear the screen?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        ' Only a Yes answer clears the record; the record is then marked unsaved.
        If iResponse = MsgYes Then
            ClearEmbroideryRecord()
            bEmbroiderySaved = False
        End If
    End Sub

End Class
