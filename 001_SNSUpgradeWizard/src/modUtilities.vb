Module modUtilities

    Friend FileNodes(20) As String

    '   Get only the filename from the passed file spec
    Friend Function GetFileName(ByVal FileSpec As String) As String
        ' With no backslash, InStr gives 0, Left raises an error that is skipped, and "" is
        ' returned. Empty input returns Nothing. "C:\Data\shop.sdf" gives "shop.sdf".
        On Error Resume Next

        'works with slash characters
        'doesn't care if name has spaces or not
        'the actual file name does not have to exist
        'strips directory length automatically

        Dim sTemp As String = ""
        Dim sTemp2 As String = ""
        Dim lFileLength As Integer = 0

        'Make sure you have something...
        If Len(FileSpec) Then

            'Get the full file spec and reverse it
            sTemp = StrReverse(FileSpec)

            'Parse out filename and reverse back
            sTemp2 = StrReverse(Left(sTemp, InStr(1, sTemp, "\") - 1))

            'Get the file from the pathh
            GetFileName = sTemp2

        End If

    End Function

    ''' <summary>
    ''' Only files directly in the folder count, so a folder holding only subfolders is empty. A
    ''' missing folder returns False.
    ''' </summary>
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean

        If My.Computer.FileSystem.DirectoryExists(strPath) Then
            Dim strFiles As String()
            strFiles = System.IO.Directory.GetFiles(strPath)

            If strFiles.Length = 0 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' FolderTo must already exist, while subfolders are created as they are reached. File.Copy
    ''' does not overwrite, so an existing target file raises an error.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As IO.DirectoryInfo, ByVal FolderTo As IO.DirectoryInfo)

        Dim tmpFiles(), tmpFolders() As String
        Dim i As Integer

        ' First, copy the files
        tmpFiles = System.IO.Directory.GetFiles(FolderFrom.FullName)
        tmpFolders = System.IO.Directory.GetDirectories(FolderFrom.FullName)

        For i = tmpFiles.GetLowerBound(0) To tmpFiles.GetUpperBound(0)
            System.IO.File.Copy(tmpFiles(i), FolderTo.FullName & "\" & New IO.FileInfo(tmpFiles(i)).Name)
        Next i

        For i = tmpFolders.GetLowerBound(0) To tmpFolders.GetUpperBound(0)

            Dim FolderFromSub As String = New IO.DirectoryInfo(tmpFolders(i)).Name

            Dim FolderToSub As New IO.DirectoryInfo(FolderTo.FullName & "\" & FolderFromSub)
            FolderToSub.Create()
            CopyFiles(New IO.DirectoryInfo(FolderFrom.FullName & "\" & FolderFromSub), FolderToSub)

        Next i

    End Sub

    ''' <summary>
    ''' Writes the normalized path back to LastOpenPath. "C:\Fabrics\Cotton" becomes
    ''' "C:\Fabrics\Cotton\", returns 3, and fills FileNodes(0) to FileNodes(2) with "C:", "Fabrics"
    ''' and "Cotton".
    ''' </summary>
    Friend Function GetSubNodes() As Integer

        Dim LastSubStrPos, SubStrPos As Integer
        Dim strPathMaster As String
        Dim subStr As String

        LastSubStrPos = 0
        SubStrPos = 0
        udtGlobal.LastOpenPath = NormalizePath(udtGlobal.LastOpenPath)
        GetSubNodes = InstrCount(udtGlobal.LastOpenPath, "\")

        strPathMaster = udtGlobal.LastOpenPath
        subStr = ""

        Dim i As Integer = 0
        ' ReDim without Preserve clears earlier entries, and the last element is left unset.
        ReDim FileNodes(GetSubNodes)

        For i = 0 To GetSubNodes - 1

            If LastSubStrPos = 0 Then
                LastSubStrPos = 1
            Else
                LastSubStrPos = SubStrPos + 1
            End If

            SubStrPos = InStr(LastSubStrPos, strPathMaster, "\")

            If SubStrPos > 0 Then
                subStr = Mid(strPathMaster, LastSubStrPos, SubStrPos - LastSubStrPos)
            End If


            FileNodes(i) = subStr
        Next i

    End Function

    ' Adds a trailing Backslash if it is missing
    Friend Function NormalizePath(ByVal strPath As String) As String
        If strPath <> "" Then
            If Right$(strPath, 1) <> "\" Then
                NormalizePath = strPath & "\"
            Else
                NormalizePath = strPath
            End If
        Else
            Return ""
        End If
    End Function

    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer
        ' just counts characters in a string instead
        ' of returning the position of a substring
        ' uses a trick with two replacement functions to find the # of search characters
        If source <> "" Then
            ' Each match is replaced by its text minus the first character, which shortens the
            ' string by one per match. "C:\A\" gives 5 - 3 = 2.
            InstrCount = Len(source) - Len(Replace(source, Search, Mid(Search, 2)))
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Styles 1, 2 and 3 show one, two or three buttons. Other values keep the visibility from the
    ''' previous call. The form is hidden first because ShowDialog cannot open a form that is
    ''' already visible. Returns intMsgReturn as it stands after the dialog closes.
    ''' </summary>
    Friend Function CustomBox(ByVal sInfo As String, ByVal bStyle As Integer) As Integer
        Select Case bStyle
            Case MsgBoxOk
                frmDialog.btn0.Visible = True
                frmDialog.btn1.Visible = False
                frmDialog.btn2.Visible = False
                frmDialog.btn3.Visible = False

            Case MsgBoxYesNo
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = False

            Case MsgBoxYesNoCancel
                frmDialog.btn0.Visible = False
                frmDialog.btn1.Visible = True
                frmDialog.btn2.Visible = True
                frmDialog.btn3.Visible = True

        End Select

        frmDialog.lblInfo.Text = sInfo
        If frmDialog.Visible = True Then frmDialog.Visible = False
        frmDialog.ShowDialog()

        Return intMsgReturn
    End Function

End Module
