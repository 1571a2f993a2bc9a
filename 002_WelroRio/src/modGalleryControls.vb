' Fills the gallery's filter drop-downs, one for each material kind and attribute, each starting
' with an "All" entry. For most combos the remaining names come from a lookup table in the
' materials database at gsMaterialsData. Each database-backed loader takes the same path: a
' SqlCeDataAdapter fills a DataTable, the combo's items are cleared and rebuilt in the table's
' sorted order, and the combo text is then set from a field of the shared udtShow record so the
' earlier filter choice reappears. Several combos read the same udtShow field; for example,
' ShowType serves the equipment, notions and project combos. Errors are passed to GeneralError
' under the method's own name rather than thrown to the caller.
Imports System.Data.SqlServerCe

Module modGalleryControls

  ''' <summary>
  ''' Rebuilds the embroidery company filter; if EmbCompanies holds rows named Beta and Alpha, the
  ''' query returns them as Alpha, Beta, so the list ends as All, Alpha, Beta and the text becomes
  ''' udtShow.ShowCompany.
  ''' </summary>
  Friend Sub LoadGalleryEmbroideryCompaniesCombo()
    ' The connection is never opened explicitly; Fill opens a closed connection for the query and
    ' closes it again when done.
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      ' SELECT * brings back every column, but only Name is read below, and ORDER BY Name fixes
      ' the order the entries appear in.
      strSQL = "SELECT * FROM EmbCompanies ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      ' Clearing first means a repeat call, say after the lookup table changes, rebuilds the list
      ' rather than appending duplicates, and "All" always lands at index 0 ahead of the sorted
      ' names.
      cboEMBShowCompany.Properties.Items.Clear()
      cboEMBShowCompany.Properties.Items.Add("All")
      For Each R In dt.Rows
        ' iX goes up once per pass, in step with For Each, so dt.Rows(iX) is the same row the loop
        ' just supplied.
        R = dt.Rows(iX)
        ' CStr on a DBNull Name throws InvalidCastException, which jumps to the Catch and leaves
        ' "All" plus the names already added, with the text not restored.
        cboEMBShowCompany.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      ' Runs only after every row has been added, so the saved choice can match a loaded entry; an
      ' empty table still leaves the list holding just "All".
      cboEMBShowCompany.Text = udtShow.ShowCompany
    Catch ex As System.Exception
      ' GetCurrentMethod().Name yields this method's name, used as the source label for
      ' GeneralError.
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      ' The DataTable is disposed on both the success and the error path; the combo holds the name
      ' strings themselves, not the rows, so the list is unaffected.
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Same build as the company loader, over EmbCategories; the selection comes from
  ''' udtShow.ShowCategory, which the pattern and book category combos also use.
  ''' </summary>
  Friend Sub LoadGalleryEmbroideryCategoriesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM EmbCategories ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboEMBShowCategory.Properties.Items.Clear()
      cboEMBShowCategory.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboEMBShowCategory.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboEMBShowCategory.Text = udtShow.ShowCategory
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Queries ColorFamilies, the same table the fabric and notions color family loaders read, so all
  ''' three lists offer the same names after "All" and restore the same udtShow.ShowColorFamily
  ''' value.
  ''' </summary>
  Friend Sub LoadGalleryEmbroideryColorFamiliesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM ColorFamilies ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboEMBShowColorFamily.Properties.Items.Clear()
      cboEMBShowColorFamily.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboEMBShowColorFamily.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboEMBShowColorFamily.Text = udtShow.ShowColorFamily
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Equipment types come from EquipmentTypes; the restored text is udtShow.ShowType, shared with
  ''' the notions and project type combos, so a type saved on one of those is also applied here.
  ''' </summary>
  Friend Sub LoadGalleryEquipmentTypesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM EquipmentTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboEQUShowType.Properties.Items.Clear()
      cboEQUShowType.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboEQUShowType.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboEQUShowType.Text = udtShow.ShowType
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Fills the fabric construction filter from ConstructionTypes; its restored value,
  ''' udtShow.ShowConstruction, is the same field the fixed notions construction list uses.
  ''' </summary>
  Friend Sub LoadGalleryFabricsConstructionTypesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM ConstructionTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboFABShowConstruction.Properties.Items.Clear()
      cboFABShowConstruction.Properties.Items.Add("All")
      iX = 0
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboFABShowConstruction.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboFABShowConstruction.Text = udtShow.ShowConstruction
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Fabric counterpart of the embroidery color family loader: same table, same column, same
  ''' udtShow field.
  ''' </summary>
  Friend Sub LoadGalleryFabricsColorFamiliesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM ColorFamilies ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboFABShowColorFamily.Properties.Items.Clear()
      cboFABShowColorFamily.Properties.Items.Add("All")
      iX = 0
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboFABShowColorFamily.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboFABShowColorFamily.Text = udtShow.ShowColorFamily
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Notions types come from NotionsTypes and share udtShow.ShowType with the equipment and project
  ''' type combos.
  ''' </summary>
  Friend Sub LoadGalleryNotionsTypesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM NotionsTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboNOTShowType.Properties.Items.Clear()
      cboNOTShowType.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboNOTShowType.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboNOTShowType.Text = udtShow.ShowType
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Notions counterpart of the color family loaders, reading ColorFamilies by Name.
  ''' </summary>
  Friend Sub LoadGalleryNotionsColorFamilyCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM ColorFamilies ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboNOTShowColorFamily.Properties.Items.Clear()
      cboNOTShowColorFamily.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboNOTShowColorFamily.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboNOTShowColorFamily.Text = udtShow.ShowColorFamily
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Unlike the others, this list is fixed: eight entries, "All" followed by seven construction
  ''' kinds in written order rather than sorted, with no database access and no error handler.
  ''' Nothing is cleared first, so each call appends all eight entries to whatever the list already
  ''' holds.
  ''' </summary>
  Friend Sub LoadGalleryNotionsConstructionCombo()
    cboNOTShowConstruction.Properties.Items.Add("All")
    cboNOTShowConstruction.Properties.Items.Add("Fabric")
    cboNOTShowConstruction.Properties.Items.Add("Metal")
    cboNOTShowConstruction.Properties.Items.Add("Plastic")
    cboNOTShowConstruction.Properties.Items.Add("Braid")
    cboNOTShowConstruction.Properties.Items.Add("Knit")
    cboNOTShowConstruction.Properties.Items.Add("Crochet")
    cboNOTShowConstruction.Properties.Items.Add("Other")
    ' This is the same field the fabric construction loader restores, so the two construction
    ' combos share one saved choice.
    cboNOTShowConstruction.Text = udtShow.ShowConstruction
  End Sub
  ''' <summary>
  ''' Pattern companies come from the Companies table, separate from EmbCompanies, yet the restored
  ''' text is the same udtShow.ShowCompany that the embroidery loader uses.
  ''' </summary>
  Friend Sub LoadGalleryPatternCompaniesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Companies ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPATShowCompany.Properties.Items.Clear()
      cboPATShowCompany.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPATShowCompany.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPATShowCompany.Text = udtShow.ShowCompany
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Categories is sorted and read by its Category column rather than Name, so a column rename must
  ''' be followed here separately from the other loaders.
  ''' </summary>
  Friend Sub LoadGalleryPatternCategoriesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Categories ORDER BY Category"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPATShowCategory.Properties.Items.Clear()
      cboPATShowCategory.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        ' The late-bound R!Category lookup raises an error for a missing column, which the Catch
        ' below reports through GeneralError.
        cboPATShowCategory.Properties.Items.Add(CStr(R!Category))
        iX = iX + 1
      Next
      cboPATShowCategory.Text = udtShow.ShowCategory
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Body types come from BodyTypes and are the only combo restored from udtShow.ShowBodyType.
  ''' </summary>
  Friend Sub LoadGalleryPatternBodyTypesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM BodyTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPATShowBodyType.Properties.Items.Clear()
      cboPATShowBodyType.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPATShowBodyType.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPATShowBodyType.Text = udtShow.ShowBodyType
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Project types come from ProjectTypes, restoring the ShowType value shared with equipment and
  ''' notions.
  ''' </summary>
  Friend Sub LoadGalleryProjectTypesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM ProjectTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPRJShowType.Properties.Items.Clear()
      cboPRJShowType.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPRJShowType.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPRJShowType.Text = udtShow.ShowType
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Book categories are read from PubTypes, and the saved value comes from udtShow.ShowCategory,
  ''' the same field used by the embroidery and pattern category combos.
  ''' </summary>
  Friend Sub LoadGalleryBookCategoriesCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM PubTypes ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPUBShowCategory.Properties.Items.Clear()
      cboPUBShowCategory.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPUBShowCategory.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPUBShowCategory.Text = udtShow.ShowCategory
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Authors are listed by Name after "All", with the choice restored from udtShow.ShowAuthor.
  ''' </summary>
  Friend Sub LoadGalleryBookAuthorsCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Authors ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPUBShowAuthor.Properties.Items.Clear()
      cboPUBShowAuthor.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPUBShowAuthor.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPUBShowAuthor.Text = udtShow.ShowAuthor
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Subjects come from the Subjects table and restore udtShow.ShowSubject.
  ''' </summary>
  Friend Sub LoadGalleryBookSubjectsCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Subjects ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPUBShowSubject.Properties.Items.Clear()
      cboPUBShowSubject.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPUBShowSubject.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPUBShowSubject.Text = udtShow.ShowSubject
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Publishers come from the Publishers table and restore udtShow.ShowPublisher.
  ''' </summary>
  Friend Sub LoadGalleryBookPublishersCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Publishers ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPUBShowPublisher.Properties.Items.Clear()
      cboPUBShowPublisher.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPUBShowPublisher.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      cboPUBShowPublisher.Text = udtShow.ShowPublisher
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub
  ''' <summary>
  ''' Formats come from the Formats table, sorted by Name.
  ''' </summary>
  Friend Sub LoadGalleryBookFormatsCombo()
    Dim cnnDBMM As New SqlCeConnection(gsMaterialsData)
    Dim strSQL As String = ""
    Dim dt As New DataTable
    Dim R As DataRow
    Dim iX As Integer = 0
    Try
      strSQL = "SELECT * FROM Formats ORDER BY Name"
      Dim da As New SqlCeDataAdapter(strSQL, cnnDBMM)
      da.Fill(dt)
      cboPUBShowFormat.Properties.Items.Clear()
      cboPUBShowFormat.Properties.Items.Add("All")
      For Each R In dt.Rows
        R = dt.Rows(iX)
        cboPUBShowFormat.Properties.Items.Add(CStr(R!Name))
        iX = iX + 1
      Next
      ' The plural ShowFormats is a separate udtShow field from the singular names used by the
      ' other loaders, so code that saves the format choice must write to this one.
      cboPUBShowFormat.Text = udtShow.ShowFormats
    Catch ex As System.Exception
      Dim strSource As String = System.Reflection.MethodBase.GetCurrentMethod().Name
      GeneralError(strSource, ex)
    Finally
      dt.Dispose()
    End Try

  End Sub

End Module
