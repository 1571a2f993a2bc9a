Module modUpgrade

	Private sMsg As String = ""
	Private iResponse As Integer = 0

	''' <summary>
	''' CopySNSFiles reports its own errors, and a failed copy ends the upgrade before FieldUpdate
	''' and the completion message. Any error raised here skips the remaining steps and leaves Upgraded
	''' unset.
	''' </summary>
	Friend Sub BeginUpgrade()
		Dim sOldDBName As String = ""
		Dim sNewDBName As String = ""

		Try

			If Not CopySNSFiles() Then Exit Sub
			Call FieldUpdate()

            frmUpgrade.ProgressBar1.PerformStep()
			frmUpgrade.ProgressBar1.Update()

			sMsg = "The upgrade to Stitch-n-Stash v7 has been completed."
			iResponse = CustomBox(sMsg, MsgBoxOk)
            frmUpgrade.ProgressBar1.Visible = False
			' Reached only after FieldUpdate and the message box have returned without an
			' exception.
			udtGlobal.Upgraded = True
			Call UpdateSettings()

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
		End Try

	End Sub

	''' <summary>
	''' Each folder is copied only if it exists under gsSNSPath, and absent ones are skipped. A
	''' single Try covers all folders, so one error ends the routine and later folders in this list
	''' are not copied. Returns False when a copy failed, after reporting the error.
	''' </summary>
	Friend Function CopySNSFiles() As Boolean
		'This routine will copy all files from the SNS folders to the Sytem folders

		Try

			'************************************ Database
			gsOldFilePath = gsSNSPath & "\Databases\"
			' gsOldFilePath and gsNewFilePath are shared globals and keep the last pair tried.
			gsNewFilePath = gsSystemPath & "\Databases\"
			If IO.Directory.Exists(gsOldFilePath) Then
				' Overwrite is True, so files of the same name already in the system folder are
				' replaced. The target folder is created if needed.
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Fabrics
			gsOldFilePath = gsSNSPath & "\Fabrics\"
			gsNewFilePath = gsSystemPath & "\Fabrics\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Notions
			gsOldFilePath = gsSNSPath & "\Notions\"
			gsNewFilePath = gsSystemPath & "\Notions\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Embroidery
			gsOldFilePath = gsSNSPath & "\Embroidery\"
			gsNewFilePath = gsSystemPath & "\Embroidery\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Equipment
			gsOldFilePath = gsSNSPath & "\Equipment\"
			gsNewFilePath = gsSystemPath & "\Equipment\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Patterns
			gsOldFilePath = gsSNSPath & "\Patterns\"
			gsNewFilePath = gsSystemPath & "\Patterns\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Publications
			gsOldFilePath = gsSNSPath & "\Publications\"
			gsNewFilePath = gsSystemPath & "\Publications\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Projects
			gsOldFilePath = gsSNSPath & "\Projects\"
			gsNewFilePath = gsSystemPath & "\Projects\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Stash
			gsOldFilePath = gsSNSPath & "\Stash\"
			gsNewFilePath = gsSystemPath & "\Stash\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

			'************************************ Sources
			gsOldFilePath = gsSNSPath & "\Sources\"
			gsNewFilePath = gsSystemPath & "\Sources\"
			If IO.Directory.Exists(gsOldFilePath) Then
				My.Computer.FileSystem.CopyDirectory(gsOldFilePath, gsNewFilePath, True)
			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
			Call GeneralError(sProcName, ex)
			Return False
		End Try

		Return True
	End Function

End Module
