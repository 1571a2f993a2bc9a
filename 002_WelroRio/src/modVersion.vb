' Checks for a newer release by downloading a version string from the address that GetUpdateLink
' returns, saving it as version.txt under gsSystemPath, and comparing it with the running
' ProductVersion. Any failure returns False. An unresolved host name shows a dialog about the
' internet connection, and other errors go to GeneralErrorNoDialog.
Option Explicit On

Imports System.IO
Imports System.Net

Module modVersion

    ''' <summary>
    ''' Module-level message text and dialog result that the catch block of CheckForUpdate reuses.
    ''' </summary>
    Private sMsg As String = ""
    Private iResponse As Integer = 0

    Friend Function CheckForUpdate() As Boolean

        Dim sFileLocation As String = GetUpdateLink()
        Dim sLocalFileName As String = gsSystemPath & "/version.txt"

        CheckForUpdate = False

        Try

            Dim WebReq As HttpWebRequest = CType(HttpWebRequest.Create(sFileLocation.ToString), HttpWebRequest)
            Dim WebResponse As HttpWebResponse = CType(WebReq.GetResponse(), HttpWebResponse)

            Using FileStream As Stream = WebResponse.GetResponseStream()

                ' The bound is an upper index, so the buffer holds 100001 bytes. A longer reply is
                ' cut off at that size.
                Dim sizeOfFile As Byte() = New [Byte](100000) {}
                Dim sizeRead As Integer = sizeOfFile.Length
                Dim byteArraySize As Integer = 0

                ' Read may return fewer bytes than asked for, so the loop keeps reading at the
                ' advancing offset until the stream ends or the buffer is full.
                While sizeRead > 0
                    Dim nRead As Integer = FileStream.Read(sizeOfFile, byteArraySize, sizeRead)
                    If nRead = 0 Then
                        Exit While
                    End If
                    byteArraySize += nRead
                    sizeRead -= nRead
                End While

                ' Create truncates any earlier version.txt, so none of its old bytes remain after
                ' the new ones.
                Using sDownloadedFile As New FileStream(sLocalFileName, FileMode.Create, FileAccess.Write)

                    sDownloadedFile.Write(sizeOfFile, 0, byteArraySize)

                    FileStream.Close()
                    sDownloadedFile.Close()
                End Using
            End Using

            Using sRead As New StreamReader(sLocalFileName)
                Dim sVersion As String = sRead.ReadToEnd.Trim()
                sRead.Close()

                ' Version compares numerically, one part at a time, so "1.2.10" counts as newer
                ' than "1.2.9". Text that is not a valid version throws, and the function then
                ' returns False.
                Dim vNewVersion As New Version(sVersion)
                Dim vThisVersion As New Version(Application.ProductVersion)

                If vNewVersion > vThisVersion Then
                    CheckForUpdate = True
                Else
                    CheckForUpdate = False
                End If
            End Using
        Catch ex As Exception
            sMsg = "The remote name could not be resolved"
            If InstrCount(ex.ToString, sMsg) > 0 Then
                sMsg = "This program requires an active internet connection. An active internet connection could not be found."
                iResponse = CustomBox(sMsg, MsgBoxOk)
            Else
                Dim sCurrentRoutine As String = System.Reflection.MethodBase.GetCurrentMethod.Name
                GeneralErrorNoDialog(sCurrentRoutine, ex)
            End If
        End Try

    End Function

End Module
