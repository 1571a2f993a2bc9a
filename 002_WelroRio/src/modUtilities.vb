' Shared helpers for the application: format checks (email, image file names, folder-name
' characters), text cleanup that swaps disallowed characters for underscores, recursive folder
' copying, file-lock and empty-folder tests, deletion of generated HTML pages under gsSystemPath,
' and a modal message box through frmDialog. GetSubNodes splits udtGlobal.LastOpenPath into the
' module-level FileNodes array, so callers read FileNodes only after calling it. InstrCount is the
' counting primitive used by GetSubNodes, CheckIllegalChars and ReplaceBadChar. CustomBox returns
' whatever intMsgReturn holds once the dialog closes.
Option Explicit On
Imports System.IO
Imports System.Text.RegularExpressions
Module modUtilities

    Friend gbCommaSep As Boolean = False
    Friend gbUseUSCulture As Boolean = False
    ''' <summary>
    ''' Holds the path segments found by GetSubNodes; that method ReDims it to the backslash count,
    ''' so this initial size only applies until the first call.
    ''' </summary>
    Friend FileNodes(20) As String
    Friend Function IsValidEmailFormat(s As String) As Boolean
        Return Regex.IsMatch(s, "^([0-9a-zA-Z]([-\.\w]*[0-9a-zA-Z])*@([0-9a-zA-Z][-\w]*[0-9a-zA-Z]\.)+[a-zA-Z]{2,9})$")
    End Function
    Friend Function IsConnectionAvailable() As Boolean
        ' If the network query throws, execution resumes past the Return and the function yields
        ' the default False.
        On Error Resume Next
        Return My.Computer.Network.IsAvailable
    End Function
    ''' <summary>
    ''' Returns True only when the file exists and cannot be opened with an exclusive read/write
    ''' lock; a missing file gives False.
    ''' </summary>
    Friend Function FileInUse(ByVal sFile As String) As Boolean

        Dim intFile As Short
        Dim ex As IOException

        FileInUse = False

        If System.IO.File.Exists(sFile) Then

            intFile = FreeFile()

            ' Try to open the file.
            Try
                FileOpen(intFile, sFile, OpenMode.Binary, OpenAccess.ReadWrite, OpenShare.LockReadWrite)

                ' Cleanup.
                FileClose(intFile)
            Catch ex

                ' If file is in use or unavailable, the error will be trapped.
                FileInUse = True

            Finally

                FileClose(intFile)

            End Try
        End If

    End Function
    ''' <summary>
    ''' Recursively mirrors FolderFrom into FolderTo, overwriting existing files; FolderTo must
    ''' already exist because each subfolder is created before recursing into it.
    ''' </summary>
    Friend Sub CopyFiles(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)

        Dim FileNames, subDirNames As String()
        Dim i As Integer

        FileNames = Directory.GetFiles(FolderFrom.FullName)
        subDirNames = Directory.GetDirectories(FolderFrom.FullName)

        For i = FileNames.GetLowerBound(0) To FileNames.GetUpperBound(0)
            File.Copy(FileNames(i), FolderTo.FullName + "\" + New FileInfo(FileNames(i)).Name, True)
        Next

        For i = subDirNames.GetLowerBound(0) To subDirNames.GetUpperBound(0)
            Dim subFolder As String = New DirectoryInfo(subDirNames(i)).Name
            Dim newFolderinTo As DirectoryInfo = New DirectoryInfo(FolderTo.FullName + "\" + subFolder)
            newFolderinTo.Create()
            CopyFiles(New DirectoryInfo(FolderFrom.FullName + "\" + subFolder), newFolderinTo)
        Next

    End Sub
    ''' <summary>
    ''' Path.GetExtension uses the last dot and keeps it, so "a.b.jpg" gives ".jpg" and a name
    ''' without a dot gives an empty string.
    ''' </summary>
    Friend Function GetFileExtension(ByVal FileSpec As String) As String

        GetFileExtension = Path.GetExtension(FileSpec)

    End Function
    ''' <summary>
    ''' Tests the last character of the number's text form, so 14 gives "4" and True, and -3 gives
    ''' "3" and False.
    ''' </summary>
    Friend Function IsEvenNum(ByRef iInput As Integer) As Boolean

        Select Case CInt(Right(iInput, 1))
            Case 1, 3, 5, 7, 9
                IsEvenNum = False
            Case Else
                IsEvenNum = True
        End Select

    End Function
    ''' <summary>
    ''' Deletes each generated page only if it exists; gsSystemPath is expected without a trailing
    ''' backslash since one is added here.
    ''' </summary>
    Friend Sub KillTempFiles()

        If File.Exists(gsSystemPath & "\Fabrics\Fabric.htm") Then Kill(gsSystemPath & "\Fabrics\Fabric.htm")
        If File.Exists(gsSystemPath & "\Notions\Notion.htm") Then Kill(gsSystemPath & "\Notions\Notion.htm")
        If File.Exists(gsSystemPath & "\Embroidery\Embroidery.htm") Then Kill(gsSystemPath & "\Embroidery\Embroidery.htm")
        If File.Exists(gsSystemPath & "\Equipment\Equipment.htm") Then Kill(gsSystemPath & "\Equipment\Equipment.htm")
        If File.Exists(gsSystemPath & "\Patterns\Pattern.htm") Then Kill(gsSystemPath & "\Patterns\Pattern.htm")
        If File.Exists(gsSystemPath & "\Publications\Publication.htm") Then Kill(gsSystemPath & "\Publications\Publication.htm")
        If File.Exists(gsSystemPath & "\Projects\Project.htm") Then Kill(gsSystemPath & "\Projects\Project.htm")
        If File.Exists(gsSystemPath & "\Contents\HTML\Gallery.htm") Then Kill(gsSystemPath & "\Contents\HTML\Gallery.htm")
        If File.Exists(gsSystemPath & "\Sources\Source.htm") Then Kill(gsSystemPath & "\Sources\Source.htm")
        If File.Exists(gsSystemPath & "\Contents\HTML\help.htm") Then Kill(gsSystemPath & "\Contents\HTML\help.htm")
        If File.Exists(gsSystemPath & "\Stash\Stash.htm") Then Kill(gsSystemPath & "\Stash\Stash.htm")

    End Sub
    ''' <summary>
    ''' Only files count, so a folder holding just subfolders reports True; a folder that does not
    ''' exist reports False.
    ''' </summary>
    Friend Function IsFolderEmpty(ByVal strPath As String) As Boolean

        Dim sFiles As String()

        IsFolderEmpty = False

        If My.Computer.FileSystem.DirectoryExists(strPath) Then

            sFiles = Directory.GetFiles(strPath)

            If sFiles.Length = 0 Then
                IsFolderEmpty = True
            Else
                ' Folder has files
            End If

        Else
            ' Folder doesn't exist
        End If

    End Function
    ''' <summary>
    ''' Same recursion as CopyFiles but without overwrite, so File.Copy throws if a target file
    ''' already exists.
    ''' </summary>
    Friend Sub CopyFilesAndFolders(ByVal FolderFrom As DirectoryInfo, ByVal FolderTo As DirectoryInfo)

        Dim FileNames, subDirNames As String()
        Dim i As Integer

        FileNames = Directory.GetFiles(FolderFrom.FullName)
        subDirNames = Directory.GetDirectories(FolderFrom.FullName)

        For i = FileNames.GetLowerBound(0) To FileNames.GetUpperBound(0)
            File.Copy(FileNames(i), FolderTo.FullName + "\" + New FileInfo(FileNames(i)).Name)
        Next

        For i = subDirNames.GetLowerBound(0) To subDirNames.GetUpperBound(0)
            Dim subFolder As String = New DirectoryInfo(subDirNames(i)).Name
            Dim newFolderinTo As DirectoryInfo = New DirectoryInfo(FolderTo.FullName + "\" + subFolder)
            newFolderinTo.Create()
            CopyFilesAndFolders(New DirectoryInfo(FolderFrom.FullName + "\" + subFolder), newFolderinTo)
        Next
    End Sub
    ''' <summary>
    ''' Splits LastOpenPath on backslashes into FileNodes and returns the segment count. Example:
    ''' "C:\Data\Pics" becomes "C:\Data\Pics\", i = 3, and the loop finds backslashes at 3, 8 and
    ''' 13, giving "C:", "Data", "Pics".
    ''' </summary>
    Friend Function GetSubNodes() As Integer

        Dim i As Integer
        Dim pos As Integer
        Dim hpos As Integer
        Dim sPath As String
        Dim snode As String
        Dim iNode As Integer
        i = 0
        pos = 0
        hpos = 0
        ' Appending the trailing backslash changes udtGlobal.LastOpenPath itself, and guarantees
        ' the last segment is closed by a backslash for the InStr scan.
        If Not udtGlobal.LastOpenPath.ToLower.EndsWith("\") Then udtGlobal.LastOpenPath = udtGlobal.LastOpenPath & "\"

        i = InstrCount(udtGlobal.LastOpenPath, "\")
        sPath = udtGlobal.LastOpenPath
        snode = ""
        iNode = 0
        ' ReDim gives i + 1 slots, and only indexes 0 to i - 1 are filled.
        ReDim FileNodes(i)
        For iNode = 0 To i - 1
            If hpos = 0 Then
                hpos = 1
            Else
                ' Each search starts one past the previous backslash.
                hpos = pos + 1
            End If
            pos = InStr(hpos, sPath, "\")
            If pos > 0 Then snode = Mid(sPath, hpos, pos - hpos)
            FileNodes(iNode) = snode
        Next iNode

        Return i


    End Function
    Friend Function GetYesNo(ByVal bStatus As Boolean) As String

        Select Case bStatus

            Case True
                GetYesNo = "Yes"
            Case Else
                GetYesNo = "No"
        End Select

    End Function
    ''' <summary>
    ''' Each match is replaced by the search text minus its first character, so the length drops by
    ''' one per non-overlapping match. Example: "a\b\c" with "\" gives 5 - 3 = 2.
    ''' </summary>
    Friend Function InstrCount(ByVal source As String, ByVal Search As String) As Integer

        InstrCount = 0

        If source = "" Then Exit Function

        InstrCount = Len(source) - Len(Replace(source, Search, Mid(Search, 2)))

    End Function
    ''' <summary>
    ''' Only the ending is compared, case-insensitively and with no dot required, so "PHOTO.JPG" and
    ''' "photojpg" both pass.
    ''' </summary>
    Friend Function IsFileExtensionValid(ByVal FileName As String) As Boolean


        IsFileExtensionValid = False

        If FileName.ToLower.EndsWith("bmp") Then
            IsFileExtensionValid = True
        ElseIf FileName.ToLower.EndsWith("jpg") Then
            IsFileExtensionValid = True
        ElseIf FileName.ToLower.EndsWith("jpeg") Then
            IsFileExtensionValid = True
        ElseIf FileName.ToLower.EndsWith("png") Then
            IsFileExtensionValid = True
        ElseIf FileName.ToLower.EndsWith("gif") Then
            IsFileExtensionValid = True
        End If

    End Function
    ''' <summary>
    ''' Checks for an apostrophe, then "?", then "#", stops at the first one found after showing its
    ''' message, and returns True. Any exception goes to GeneralError and the result stays False.
    ''' </summary>
    Friend Function CheckIllegalChars(ByVal sPathText As String) As Boolean

        Dim crln As Integer
        Dim test As String

        CheckIllegalChars = False

        Try

            test = "'"
            crln = InstrCount(sPathText, test)

            If crln > 0 Then
                Dim msg As String = "The folder name contains an apostrophe which is an illegal character.  Please remove all apostrophes in the folder name before proceeding."
                Dim iMsg As Integer = CustomBox(msg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Function
            End If

            test = "?"
            crln = InstrCount(sPathText, test)

            If crln > 0 Then
                Dim msg As String = "The folder name contains ? character which is an illegal character.  Please remove the ? in the folder name before proceeding."
                Dim iMsg As Integer = CustomBox(msg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Function
            End If

            test = "#"
            crln = InstrCount(sPathText, test)

            If crln > 0 Then
                Dim msg As String = "The folder name contains # character which is an illegal character.  Please remove the # in the folder name before proceeding."
                Dim iMsg As Integer = CustomBox(msg, MsgBoxOk)
                CheckIllegalChars = True
                Exit Function
            End If


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Function
    ''' <summary>
    ''' Replaces every occurrence of a single character in place with the Mid statement. Example:
    ''' ("a/b/c", "/", "-") gives "a-b-c".
    ''' </summary>
    Friend Function ReplaceBadChar(ByVal sOldText As String, ByVal sOldChar As String, ByVal sNewChar As String) As String

        Dim i As Integer
        Dim [cChar] As String
        Dim j As Integer
        Dim p As Integer

        [cChar] = ""
        p = 0
        p = InstrCount(sOldText, sOldChar)

        If p > 0 Then

            For i = 1 To Len(sOldText)

                [cChar] = Mid(sOldText, i, 1)

                If [cChar] = sOldChar Then
                    ' Because the character at i already matched, this search starting at i finds
                    ' position i itself.
                    j = InStr(i, sOldText, sOldChar, CompareMethod.Text)
                    Mid(sOldText, j, 1) = sNewChar
                End If

            Next i
        End If

        ReplaceBadChar = sOldText


    End Function
    ''' <summary>
    ''' Keeps letters, digits, underscores and spaces and turns everything else into "_". Example:
    ''' "My File (2).jpg" becomes "My File _2__jpg".
    ''' </summary>
    Friend Function CheckForInvalidCharacters(ByVal sOldText As String) As String

        Dim builder As System.Text.StringBuilder = New System.Text.StringBuilder()

        CheckForInvalidCharacters = sOldText

        For Each letter As Char In sOldText
            If Char.IsLetterOrDigit(letter) = True Or CStr(letter) = "_" Or letter = " " Then
                builder.Append(letter)
            Else
                builder.Append("_")
            End If
        Next

        CheckForInvalidCharacters = builder.ToString

    End Function
    ''' <summary>
    ''' Like CheckForInvalidCharacters but keeps hyphens and turns spaces into "_". Example:
    ''' "red-silk 2m" becomes "red-silk_2m".
    ''' </summary>
    Friend Function ReplaceInvalidSearchChars(ByVal sOldText As String) As String

        Dim builder As System.Text.StringBuilder = New System.Text.StringBuilder()

        ReplaceInvalidSearchChars = sOldText

        For Each letter As Char In sOldText
            If Char.IsLetterOrDigit(letter) = True Or CStr(letter) = "-" Or CStr(letter) = "_" Then
                builder.Append(letter)
            Else
                builder.Append("_")
            End If
        Next

        ReplaceInvalidSearchChars = builder.ToString

    End Function
    ''' <summary>
    ''' Builds a string from today's short date by padding it to a ten-character slash-separated
    ''' month-first layout, then reordering it as day, month, year and appending "20".
    ''' </summary>
    Public Function EncryptDate() As String

        Dim iPos As Integer
        Dim ilastPos As Integer
        Dim iCount As Integer
        Dim sDate As String

        iPos = 0
        ilastPos = 0
        iCount = 0

        sDate = DateTime.Today.ToShortDateString()
        iPos = 0
        ilastPos = 0

        iCount = 0

        ' Example: "3/7/2024" has its first slash at 1 and last at 3, so "0" is inserted at 0 and
        ' again at 3, giving "03/07/2024".
        If Not sDate.Length = 10 Then

            iPos = sDate.IndexOf("/")
            ilastPos = sDate.LastIndexOf("/")

            If iPos = 1 Then
                sDate = sDate.Insert(0, "0")
            End If

            If (ilastPos - iPos) = 2 Then
                sDate = sDate.Insert(3, "0")
            End If

            If Not sDate.Length = 10 Then
                sDate = sDate.Insert((sDate.Length - (ilastPos + 1)), "20")
            End If
        End If

        Dim arrayMonth(1) As Char
        Dim arrayDay(1) As Char
        Dim arrayYear(3) As Char

        sDate.CopyTo(0, arrayMonth, 0, 2)
        sDate.CopyTo(3, arrayDay, 0, 2)
        sDate.CopyTo(6, arrayYear, 0, 4)

        ' "03/07/2024" becomes "07" & "03" & "2024" & "20", that is "0703202420".
        sDate = CType(arrayDay, String) & CType(arrayMonth, String) & CType(arrayYear, String) & 20
        Return sDate

    End Function

    ''' <summary>
    ''' The style selects the visible buttons: btn0 alone for OK, btn1 and btn2 for Yes/No, and btn3
    ''' as well for Yes/No/Cancel. Any other value leaves them as the previous call set them.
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
        ' ShowDialog throws on a form that is already visible, so the form is hidden first.
        If frmDialog.Visible Then frmDialog.Visible = False
        frmDialog.ShowDialog()

        Return intMsgReturn

    End Function
    ''' <summary>
    ''' Cuts at the first dot, unlike GetFileExtension, so "my.photo.jpg" gives "my".
    ''' </summary>
    Friend Function RemoveFileExtension(ByVal FileSpec As String) As String


        If InStr(1, FileSpec, ".", CompareMethod.Text) > 0 Then
            RemoveFileExtension = Left(FileSpec, InStr(1, FileSpec, ".") - 1)
        Else
            RemoveFileExtension = FileSpec
        End If


    End Function
End Module
