' Edits a color palette of up to ten slots, each made of a color editor, a code box and a name box
' indexed 0 to 9, mirrored into the shared udtColor record. Picking an entry in lstPalettes sets
' udtColor.Name, which Open, Delete and the double-click loader act on. Save checks the visible
' fields, copies them into udtColor and then updates or inserts depending on CheckForColorName.
' Done passes the palette name to the record chosen by giWelcomeFlag and fills picColors and
' txtColors.
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

Public Class frmColors

    Private sMsg As String = ""
    Private iResponse As Integer = 0
    ''' <summary>
    ''' Starts True so change handlers ignore events raised while Load fills the controls.
    ''' </summary>
    Private bIsLoading As Boolean = True

    Private Sub frmColors_Load(eventSender As System.Object, eventArgs As System.EventArgs) Handles MyBase.Load
        Try
            bIsLoading = True
            LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            BarAndDockingController1.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            Call LoadColorArrays()
            Call LoadColorsListBox()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        Finally
            ' Runs in Finally so the handlers come back on even when loading throws.
            bIsLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all ten editors, and the sender's Tag is read as the slot index.
    ''' </summary>
    Private Sub cboColor0_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboColor0.EditValueChanged, cboColor1.EditValueChanged, cboColor2.EditValueChanged, cboColor3.EditValueChanged, cboColor4.EditValueChanged, cboColor5.EditValueChanged, cboColor6.EditValueChanged, cboColor7.EditValueChanged, cboColor8.EditValueChanged, cboColor9.EditValueChanged
        Dim i As Integer = CInt(CType(sender, ColorEdit).Tag)
        If Not bIsLoading Then
            ' Only the color is kept live in udtColor; codes and names reach it when Save runs.
            udtColor.Color(i) = cboColor(i).Color
        End If
    End Sub

    Private Sub txtNumColors_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNumColors.Leave
        Dim i As Integer
        Try
            If Not bIsLoading Then
                ' An empty box leaves NumColors and the enabled slots as they are, and text that
                ' is not numeric makes CInt throw into GeneralError.
                If txtNumColors.Text = "" Then Exit Sub
                If CInt(txtNumColors.Text) < 1 Or CInt(txtNumColors.Text) > 10 Then
                    sMsg = "Please enter a number between 1 and 10."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    txtNumColors.Text = ""
                    ' A rejected count zeroes NumColors but leaves the slots enabled or disabled
                    ' as they were.
                    udtColor.NumColors = 0

                    Exit Sub
                Else
                    udtColor.NumColors = CInt(txtNumColors.Text)
                    ' For example, 4 enables slots 0 to 3 here and the next loop disables slots 4
                    ' to 9.
                    For i = 0 To udtColor.NumColors - 1
                        cboColor(i).Enabled = True
                        txtColorCodes(i).Enabled = True
                        txtColorNames(i).Enabled = True
                    Next
                    For i = udtColor.NumColors To 9
                        cboColor(i).Enabled = False
                        txtColorCodes(i).Enabled = False
                        txtColorNames(i).Enabled = False
                    Next
                End If
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only blanks the form and udtColor; nothing stored is touched.
    ''' </summary>
    Private Sub btnNew_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnNew.ItemClick
        sMsg = "This command cannot be undone.  Clear colors?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            txtName.Text = ""
            txtNumColors.Text = ""
            For iCtr As Integer = 0 To 9
                cboColor(iCtr).Enabled = False
                cboColor(iCtr).EditValue = Color.Transparent
                udtColor.Color(iCtr) = Nothing
                txtColorCodes(iCtr).Enabled = False
                txtColorCodes(iCtr).Text = ""
                udtColor.ColorCode(iCtr) = ""
                txtColorNames(iCtr).Enabled = False
                txtColorNames(iCtr).Text = ""
                udtColor.ColorName(iCtr) = ""
            Next
            udtColor.Name = ""
            udtColor.NumColors = 0
        End If
    End Sub

    ''' <summary>
    ''' Depends on udtColor.Name having been set by a selection in lstPalettes.
    ''' </summary>
    Private Sub btnOpen_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnOpen.ItemClick
        Dim i As Integer
        If udtColor.Name = "" Then
            sMsg = "Please select the color palette to open."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            For i = 0 To 9
                cboColor(i).Enabled = False
                cboColor(i).EditValue = Color.Transparent
                ' Setting EditValue above fires the change handler, which has already written
                ' Transparent into udtColor.Color(i), so this line must follow it.
                udtColor.Color(i) = Nothing
                txtColorCodes(i).Enabled = False
                txtColorCodes(i).Text = ""
                udtColor.ColorCode(i) = ""
                txtColorNames(i).Enabled = False
                txtColorNames(i).Text = ""
                udtColor.ColorName(i) = ""
            Next
            ' Slots are cleared first so those past the loaded NumColors stay blank and disabled,
            ' and the refill below reads udtColor, so this call must come before it.
            Call LoadColorRecord()

            txtName.Text = udtColor.Name
            txtNumColors.Text = udtColor.NumColors.ToString

            For i = 0 To udtColor.NumColors - 1
                cboColor(i).Color = udtColor.Color(i)
                cboColor(i).Enabled = True
                txtColorCodes(i).Text = udtColor.ColorCode(i)
                txtColorCodes(i).Enabled = True
                txtColorNames(i).Text = udtColor.ColorName(i)
                txtColorNames(i).Enabled = True
            Next
        End If
    End Sub

    Private Sub btnSave_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSave.ItemClick
        Dim i As Integer

        If txtName.Text = "" Then
            sMsg = "Please enter a name for the color palette."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        End If
        If txtNumColors.Text = "" Then
            sMsg = "Please enter the number of colors for the palette."
            iResponse = CustomBox(sMsg, MsgBoxOk)
            Exit Sub
        Else
            ' Bounded by udtColor.NumColors as set by txtNumColors_Leave, so slots past the count
            ' are not checked.
            For i = 0 To udtColor.NumColors - 1
                If cboColor(i).Color = Color.Transparent Then
                    sMsg = "Please select the colors for the palette."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                End If
            Next
            ' Codes are copied slot by slot as they pass, so a blank code in slot 2 stops the save
            ' after slots 0 and 1 have already been written to udtColor.
            For i = 0 To udtColor.NumColors - 1
                If txtColorCodes(i).Text = "" Then
                    sMsg = "Please enter the color code for each color."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtColor.ColorCode(i) = txtColorCodes(i).Text

                End If
            Next
            For i = 0 To udtColor.NumColors - 1
                If txtColorNames(i).Text = "" Then
                    sMsg = "Please enter the color name for each color."
                    iResponse = CustomBox(sMsg, MsgBoxOk)
                    Exit Sub
                Else
                    udtColor.ColorName(i) = txtColorNames(i).Text

                End If
            Next

            ' The name is set only after every check passes, and CheckForColorName then decides
            ' between updating an existing record and inserting a new one.
            udtColor.Name = txtName.Text

            If CheckForColorName() Then
                Call UpdateColorRecord()
            Else
                Call SaveColorRecord()
            End If

        End If
    End Sub

    Private Sub btnDelete_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDelete.ItemClick

        ' Nothing happens unless a palette has been selected or loaded.
        If udtColor.Name = "" Then Exit Sub
        sMsg = "This command cannot be undone. Delete color palette " & udtColor.Name & "?"
        iResponse = CustomBox(sMsg, MsgBoxYesNo)
        If iResponse = MsgYes Then
            DeleteColorPalette()
        End If

    End Sub

    Private Sub btnHelp_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnHelp.ItemClick
        frmHelp.Show()
    End Sub


    Private Sub btnDone_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnDone.ItemClick
        Dim sColors As String = ""
        Dim i As Integer
        Me.Dispose()
        ' Only values 0, 1 and 4 receive the palette name; any other value skips straight to the
        ' color copy.
        Select Case giWelcomeFlag
            Case 0
                If udtColor.Name <> "" Then udtFabric.ColorName = udtColor.Name
            Case 1
                If udtColor.Name <> "" Then udtNotion.ColorName = udtColor.Name
            Case 4
                If udtColor.Name <> "" Then udtEmbroidery.ColorName = udtColor.Name
        End Select
        ' With NumColors at 0, picColors and txtColors are left untouched.
        If udtColor.NumColors > 0 Then
            For i = 0 To udtColor.NumColors - 1
                picColors(i).BackColor = udtColor.Color(i)

                ' Builds code-name pairs ended by semicolons, e.g. codes A1 and B2 named Red and
                ' Blue give "A1-Red;B2-Blue;".
                sColors = sColors & udtColor.ColorCode(i) & "-" & udtColor.ColorName(i) & ";"
            Next
            txtColors.Text = sColors
        End If

    End Sub

    Private Sub btnCancel_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnCancel.ItemClick
        ' Closes without passing any palette data back.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Performs the same clear-then-load sequence as Open, but takes the name straight from the
    ''' list text and has no empty-name prompt.
    ''' </summary>
    Private Sub lstPalettes_DoubleClick(sender As Object, e As System.EventArgs) Handles lstPalettes.DoubleClick
        Dim i As Integer
        udtColor.Name = lstPalettes.Text

        For i = 0 To 9
            cboColor(i).Enabled = False
            cboColor(i).EditValue = Color.Transparent
            udtColor.Color(i) = Nothing
            txtColorCodes(i).Enabled = False
            txtColorCodes(i).Text = ""
            udtColor.ColorCode(i) = ""
            txtColorNames(i).Enabled = False
            txtColorNames(i).Text = ""
            udtColor.ColorName(i) = ""
        Next
        Call LoadColorRecord()

        txtName.Text = udtColor.Name
        txtNumColors.Text = udtColor.NumColors.ToString

        For i = 0 To udtColor.NumColors - 1
            cboColor(i).Color = udtColor.Color(i)
            cboColor(i).Enabled = True
            txtColorCodes(i).Text = udtColor.ColorCode(i)
            txtColorCodes(i).Enabled = True
            txtColorNames(i).Text = udtColor.ColorName(i)
            txtColorNames(i).Enabled = True
        Next
    End Sub

    Private Sub lstPalettes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstPalettes.SelectedIndexChanged
        ' Selecting only records the name; Open, Delete or a double-click does the loading or
        ' removal.
        udtColor.Name = lstPalettes.Text
    End Sub
End Class
