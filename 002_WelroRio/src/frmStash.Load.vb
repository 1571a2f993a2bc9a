' On load, applies the global skin, selects the Fabrics table, loads print settings, fills a SQL
' Server CE dataset bound to the grid, then sets the fabric columns; bIsLoading stays True
' throughout.
Imports DevExpress.LookAndFeel
Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors.Repository

Partial Public Class frmStash
    Inherits DevExpress.XtraEditors.XtraForm


    Private Sub frmStash_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try

            bIsLoading = True

            Call LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

            ' BindDataSQL concatenates sTableName into its SELECT, so it must be set first.
            sTableName = "Fabrics"

            Call LoadFabricPrintSettings()

            Call BindDataSQL()

            Call SetFabricColumns()

        Catch ex As Exception
            Dim StrProcName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(StrProcName, ex)
        Finally

            ' Runs even when a step throws, so the flag never stays True.
            bIsLoading = False

        End Try


    End Sub

    Private Sub BindDataSQL()

        Try

            ' The grid is detached and old tables cleared, so Fill's new table becomes Tables(0).
            tblStash.DataSource = Nothing

            SourceDataSet.Tables.Clear()

            strSQL = "SELECT * FROM " & sTableName & " ORDER BY Name"

            Dim adapter As New SqlCeDataAdapter(strSQL, Connection)
            adapter.Fill(SourceDataSet)

            tblStash.DataSource = SourceDataSet.Tables(0)


        Catch ex As Exception

            Dim StrProcName As String = Reflection.MethodBase.GetCurrentMethod().Name

            GeneralError(StrProcName, ex)

        End Try


    End Sub

End Class
