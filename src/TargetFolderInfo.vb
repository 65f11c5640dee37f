''' <summary>フォルダの情報を持つクラス</summary>
Public Class TargetFolderInfo
	Implements IDisposable
	Implements IComparable

	' フォルダ情報
	Private myFolderInfo As System.IO.DirectoryInfo = Nothing
	''' <summary>
	''' Depth of this folder below the scan start: each child is built with this value plus one, and
	''' the constructor compares it with the hierarchy settings to decide whether to read contents
	''' at all.
	''' </summary>
	Private myFolderLevel As Integer
	''' <summary>
	''' Prefix drawn before this folder's own line in the tree listing; setTreeElements sets it, and
	''' it must be set before putFolderInfo runs.
	''' </summary>
	Private myTreeElements As String = Nothing
	''' <summary>
	''' Prefix handed down to children, derived from myTreeElements so that a vertical line
	''' continues only while later siblings remain.
	''' </summary>
	Private mySubTreeBaseElements As String = Nothing
	' 配下のフォルダ情報
	Private subfolderInfoList As TargetFolderInfo() = Nothing
	' 配下の全ファイルの情報
	Private fileInfoList As TargetFileInfo() = Nothing

	''' <summary>
	''' Counts every folder below this one at all depths: each child's own total plus the number of
	''' direct children.
	''' </summary>
	Private subfoldersInMyFolder As Long = 0
	''' <summary>
	''' Direct files plus every file counted by descendant folders.
	''' </summary>
	Private filesInMyFolder As Long = 0
	''' <summary>
	''' Direct files only, copied from filesInMyFolder before subfolder totals are added to it.
	''' </summary>
	Private filesOnlyMyFolder As Long = 0
	''' <summary>
	''' Byte total over this folder and all descendants; totalFileSizeOnlyMyFolder keeps only the
	''' direct files.
	''' </summary>
	Private totalFileSizeInMyFolder As Long = 0
	Private totalFileSizeOnlyMyFolder As Long = 0

	''' <summary>
	''' Set by Dispose so that children are released only once.
	''' </summary>
	Private disposedValue As Boolean		' To detect redundant calls

	''' <summary>TargetFolderInfoオブジェクトを新規に作成します。</summary>
	Public Sub New(ByVal targetFolder As String, ByVal folderLevel As Integer, ByVal fileFilter As FileFilter, ByVal myWorker As System.ComponentModel.BackgroundWorker)
		' Children are gathered here first, then turned into a sorted array once all subfolders
		' are read.
		Dim subfolderList As New System.Collections.Generic.List(Of TargetFolderInfo)
		Dim fileInfoComparer As New FileInfoEqualityComparer
		' Keyed on file name, so a file matched by two patterns is kept once: with patterns
		' "*.txt" and "a*", "a.txt" is added by the first, and the second Add returns False.
		Dim myFileList As New System.Collections.Generic.HashSet(Of TargetFileInfo)(fileInfoComparer)

		' フォルダー一覧の作成等に利用
		Dim myShell As Shell32.Shell = Nothing
		' Shell objects are created only when the dimension column is enabled, and the Finally
		' block releases them.
		Dim myFolder As Shell32.Folder = Nothing
		Dim myFolderItem As Shell32.FolderItem = Nothing

		Try
			' フォルダー情報の取得など
			Me.myFolderInfo = New System.IO.DirectoryInfo(targetFolder)
			Me.myFolderLevel = folderLevel
			' A positive HierarchyLimit stops at that depth: with limit 2, folders at levels 0 and
			' 1 read their contents, while a level-2 folder records only its path and keeps zero
			' counts. Without CheckAllSubFolder, any folder built at level 1 stops here. Exit Sub
			' still runs the Finally block.
			If My.Settings.CheckAllSubFolder = True Then
				If My.Settings.HierarchyLimit > 0 Then
					If My.Settings.HierarchyLimit = Me.myFolderLevel Then
						Exit Sub
					End If
				End If
			Else
				If Me.myFolderLevel = 1 Then
					Exit Sub
				End If
			End If

			' フォルダーの画面表示用の処理
			If My.Settings.ListItemDimension = True Then
				Try

					' If the shell cannot be created, myFolder stays Nothing; the later ParseName
					' call then fails inside its own Try, and dimensions are left unset.
					myShell = DirectCast(CreateObject("Shell.Application"), Shell32.Shell)
					myFolder = myShell.NameSpace(targetFolder)

				Catch ex As Exception
					' ごく少数だけど CreateObject のところで例外が発生することがある
				End Try
			End If

			' One progress tick per folder, and a cancelled worker leaves this folder with empty
			' lists.
			If Not myWorker Is Nothing Then
				If myWorker.CancellationPending = True Then
					Exit Sub
				End If
				myWorker.ReportProgress(1)
			End If

			' 配下のファイル情報の作成
			If My.Settings.ListFormatStyle4 = False Then
				' Each pattern runs its own GetFiles call, and the HashSet removes the overlaps
				' between patterns.
				For pattern As Integer = 0 To fileFilter.getFileNamePatternCount - 1
					Dim fileList As String() = System.IO.Directory.GetFiles(targetFolder, fileFilter.getFileNamePattern(pattern))

					If fileList.Length <> 0 Then
						For i As Integer = 0 To fileList.Length - 1
							' パターンの指定が「.*」で終わる場合は拡張子なしのファイルを除外する
							If fileFilter.getFileNamePattern(pattern).EndsWith(".*") = True Then
								' ファイル名に.が含まれていなければ対象外
								If System.IO.Path.GetFileName(fileList(i)).LastIndexOf(".") < 0 Then
									Continue For
								End If
							End If

							Try
								Dim myFile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fileList(i))

								' A file rejected by the filter still ticks progress, but a hidden
								' file skipped below does not.
								If fileFilter.isTargetFile(myFile) = False Then
									If Not myWorker Is Nothing Then
										myWorker.ReportProgress(1)
									End If
									Continue For
								End If

								If (myFile.Attributes And System.IO.FileAttributes.Hidden) > 0 Then
									If My.Settings.IncludeHidden = False Then
										Continue For
									End If
								End If

								Dim tFile As New TargetFileInfo(fileList(i))

								' フォルダーの追加情報の作成
								If My.Settings.ListItemDimension = True Then
									Dim strDetail As String = Nothing

									Try
										' The detail lookup is by bare file name inside the shell
										' folder opened for targetFolder.
										myFolderItem = myFolder.ParseName(tFile.getName())

										' A negative index means the dimension column is unknown.
										' Columns 0 to 49 are probed for the first text containing
										' " x " past its first character, and that index is saved
										' in settings so later files and folders read one column
										' directly.
										If My.Settings.FolderInfoDimensionIndex < 0 Then
											' 一覧で使用するフィールドのインデックス番号を調べる
											For j As Integer = 0 To 49
												strDetail = myFolder.GetDetailsOf(myFolderItem, j)

												If String.IsNullOrEmpty(strDetail) = False Then
													If strDetail.IndexOf(" x ") > 0 Then
														My.Settings.FolderInfoDimensionIndex = j
														Exit For
													End If
												End If
											Next
										Else
											strDetail = myFolder.GetDetailsOf(myFolderItem, My.Settings.FolderInfoDimensionIndex)
										End If

										If String.IsNullOrEmpty(strDetail) = False Then
											' The detail is split on spaces: "640 x 480" gives
											' "640", "x", "480", so tokens 0 and 2 are passed as
											' the two dimensions.
											Dim strToken() As String = strDetail.Split(" "c)
											tFile.setDimension(strToken(0), strToken(2))
										End If

									Catch ex As Exception
									End Try
								End If

								' Add returns False for a name already in the set. Only the first
								' file of that name adds to the sizes; the rejected duplicate is
								' disposed.
								If myFileList.Add(tFile) = True Then
									' 同じファイル名が存在しない
									Me.totalFileSizeInMyFolder += tFile.getSize()
									Me.totalFileSizeOnlyMyFolder += tFile.getSize()
								Else
									' 同じファイル名が存在した
									tFile.Dispose()
								End If

								If Not myWorker Is Nothing Then
									myWorker.ReportProgress(1)
								End If

							Catch ex As System.Security.SecurityException
							Catch ex As System.UnauthorizedAccessException
							End Try

							' Cancellation ends the file loop here, and the check below also ends
							' the pattern loop.
							If Not myWorker Is Nothing Then
								If myWorker.CancellationPending = True Then
									Exit For
								End If
							End If
						Next

						If Not myWorker Is Nothing Then
							If myWorker.CancellationPending = True Then
								Exit For
							End If
						End If
					End If
				Next

				' filesInMyFolder is still zero at this point, so after the += it holds the direct
				' count.
				If myFileList.Count > 0 Then
					Me.fileInfoList = myFileList.ToArray()
					Me.filesInMyFolder += myFileList.Count

					' ファイル一覧をファイル名順番にソート
					If Me.fileInfoList.Length > 1 Then
						' Sorted with TargetFileInfo's own comparison, so putFolderInfo and
						' setTreeElements see files in listing order.
						Array.Sort(Of TargetFileInfo)(Me.fileInfoList)
					End If
				End If
				Me.filesOnlyMyFolder = Me.filesInMyFolder
			End If

			If Not myWorker Is Nothing Then
				If myWorker.CancellationPending = True Then
					Exit Sub
				End If
			End If

			' 配下のフォルダー情報の作成
			Dim dirList As String() = System.IO.Directory.GetDirectories(targetFolder)

			If dirList.Length > 0 Then
				For i As Integer = 0 To dirList.Length - 1
					Try
						' Hidden folders are skipped unless IncludeHidden is set, the same rule as
						' for files.
						Dim dInfo As New System.IO.DirectoryInfo(dirList(i))

						If (dInfo.Attributes And System.IO.FileAttributes.Hidden) > 0 Then
							If My.Settings.IncludeHidden = False Then
								Continue For
							End If
						End If

						' Recursion builds the whole subtree of one child before the next sibling.
						' A security or access error skips only that child; any other exception
						' disposes this folder's partial contents in the Catch below and is
						' rethrown upward.
						Dim tInfo As New TargetFolderInfo(dirList(i), myFolderLevel + 1, fileFilter, myWorker)
						subfolderList.Add(tInfo)

						' Child totals roll up: a child holding 2 subfolders and 5 files adds 2
						' folders and 5 files here, and the child itself is counted at the later
						' += subfolderList.Count.
						Me.subfoldersInMyFolder += tInfo.getNumberOfSubfolder()
						Me.filesInMyFolder += tInfo.getNumberOfFile()
						Me.totalFileSizeInMyFolder += tInfo.getTotalFileSize()

					Catch ex As System.Security.SecurityException
					Catch ex As System.UnauthorizedAccessException
					End Try

					If Not myWorker Is Nothing Then
						If myWorker.CancellationPending = True Then
							Exit For
						End If
					End If
				Next
			End If

			If subfolderList.Count > 0 Then
				Me.subfolderInfoList = subfolderList.ToArray()
				Me.subfoldersInMyFolder += subfolderList.Count

				If Me.subfolderInfoList.Length > 1 Then
					' Uses CompareTo below, so folder order follows the ListOrder settings.
					Array.Sort(Of TargetFolderInfo)(Me.subfolderInfoList)
				End If
			End If

		Catch ex As Exception
			' メモリーのリークを防ぐためのCatch

			' 2011/12/09 Fatal の場合は処理を中断して例外を発生させます。
			If myFileList.Count > 0 AndAlso Me.fileInfoList Is Nothing Then
				' まだ、ここで配列に変換していない場合
				Me.fileInfoList = myFileList.ToArray()
				' Files still held only in the set have no array yet, so they are converted here
				' just to be disposed.
				For i As Integer = 0 To Me.fileInfoList.Length - 1
					Me.fileInfoList(i).Dispose()
				Next
				Me.fileInfoList = Nothing
			End If
			If Not Me.fileInfoList Is Nothing Then
				For i As Integer = 0 To Me.fileInfoList.Length - 1
					Me.fileInfoList(i).Dispose()
				Next
			End If
			' Children already built are disposed before the rethrow, because the caller receives
			' no object to release them through.
			For i As Integer = 0 To subfolderList.Count - 1
				subfolderList(i).Dispose()
			Next
			myFileList.Clear()
			' A bare Throw rethrows the original exception with its stack trace.
			Throw
		Finally
			' The Shell objects made for the dimension column are released with this folder.
			If myFolder IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(myFolder) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(myFolder)
			' The folder object is released before the shell that produced it.
			If myShell IsNot Nothing AndAlso System.Runtime.InteropServices.Marshal.IsComObject(myShell) Then System.Runtime.InteropServices.Marshal.FinalReleaseComObject(myShell)
		End Try
	End Sub

	''' <summary>簡易的なTargetFolderInfoの作成</summary>
	Public Sub New(ByVal targetFolder As String)
		' Reads only the direct files, with no pattern filter, recursion, counters, sorting or
		' folder info; getFileNameList reads only what this fills.
		Dim fileInfoComparer As New FileInfoEqualityComparer
		Dim myFileList As New System.Collections.Generic.HashSet(Of TargetFileInfo)(fileInfoComparer)

		Try
			Dim fileList As String() = System.IO.Directory.GetFiles(targetFolder)

			For i As Integer = 0 To fileList.Length - 1
				Try
					Dim myFile As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(fileList(i))
					Dim attributes As System.IO.FileAttributes = myFile.Attributes

					If (attributes And System.IO.FileAttributes.Hidden) > 0 Then
						If My.Settings.IncludeHidden = False Then
							Continue For
						End If
					End If

					Dim fInfo As New TargetFileInfo(fileList(i))

					' A duplicate name is disposed right away, as in the full constructor.
					If myFileList.Add(fInfo) = False Then
						fInfo.Dispose()
					End If

				Catch ex As System.Security.SecurityException
				Catch ex As System.UnauthorizedAccessException
				End Try
			Next
			If myFileList.Count > 0 Then
				Me.fileInfoList = myFileList.ToArray()
			End If

		Catch ex As Exception
			' メモリーのリークを防ぐためのCatch

			' 2011/12/09 Fatal の場合は処理を中断して例外を発生させます。
			If myFileList.Count > 0 AndAlso Me.fileInfoList Is Nothing Then
				' まだ、ここで配列に変換していない場合
				Me.fileInfoList = myFileList.ToArray()
				For i As Integer = 0 To Me.fileInfoList.Length - 1
					Me.fileInfoList(i).Dispose()
				Next
				Me.fileInfoList = Nothing
			End If
			If Not Me.fileInfoList Is Nothing Then
				For i As Integer = 0 To Me.fileInfoList.Length - 1
					Me.fileInfoList(i).Dispose()
				Next
			End If
			myFileList.Clear()
			Throw
		End Try
	End Sub

	''' <summary>ファイルのHash値を求めます。</summary>
	Public Sub getHash(ByVal myWorker As System.ComponentModel.BackgroundWorker)
		' Subfolders are hashed before this folder's own files. Without a worker there is no
		' cancellation and no progress; with one, cancellation is checked before each subfolder
		' and each file.
		If Not subfolderInfoList Is Nothing Then
			If myWorker Is Nothing Then
				For i As Integer = 0 To subfolderInfoList.Length - 1
					subfolderInfoList(i).getHash(myWorker)
				Next
			Else
				For i As Integer = 0 To subfolderInfoList.Length - 1
					If myWorker.CancellationPending = True Then
						Exit Sub
					End If
					subfolderInfoList(i).getHash(myWorker)
				Next
			End If
		End If

		If Not fileInfoList Is Nothing Then
			If myWorker Is Nothing Then
				For i As Integer = 0 To fileInfoList.Length - 1
					If My.Settings.ListItemMD5 = True Then
						fileInfoList(i).getMD5Hash()
					End If
					If My.Settings.ListItemSHA1 = True Then
						fileInfoList(i).getSHA1Hash()
					End If
					If My.Settings.ListItemSHA256 = True Then
						fileInfoList(i).getSHA256Hash()
					End If
				Next
			Else
				' Each enabled hash ticks progress once, so a file with MD5, SHA1 and SHA256 all
				' enabled ticks three times.
				For i As Integer = 0 To fileInfoList.Length - 1
					If myWorker.CancellationPending = True Then
						Exit Sub
					End If
					If My.Settings.ListItemMD5 = True Then
						fileInfoList(i).getMD5Hash()
						myWorker.ReportProgress(1)
					End If
					If My.Settings.ListItemSHA1 = True Then
						fileInfoList(i).getSHA1Hash()
						myWorker.ReportProgress(1)
					End If
					If My.Settings.ListItemSHA256 = True Then
						fileInfoList(i).getSHA256Hash()
						myWorker.ReportProgress(1)
					End If
				Next
			End If
		End If
	End Sub

	''' <summary>表示の制御情報を設定します。</summary>
	Public Sub setTreeElements(ByVal treeElements As String)
		Me.myTreeElements = treeElements

		' A folder drawn with a branch passes a vertical line to its children, because later
		' siblings still follow. A folder drawn with a tip is the last one, so it passes a blank.
		If myTreeElements.EndsWith(ListFormat.TREE_BRANCH) = True Then
			Me.mySubTreeBaseElements = myTreeElements.Replace(ListFormat.TREE_BRANCH, ListFormat.TREE_VERTICAL)
		ElseIf myTreeElements.EndsWith(ListFormat.TREE_TIP) = True Then
			Me.mySubTreeBaseElements = myTreeElements.Replace(ListFormat.TREE_TIP, ListFormat.TREE_SPACE)
		Else
			Me.mySubTreeBaseElements = myTreeElements
		End If
		Dim myElements As String
		Dim i As Integer

		If Not Me.subfolderInfoList Is Nothing Then
			myElements = mySubTreeBaseElements & ListFormat.TREE_BRANCH
			' Every subfolder but the last gets a branch. The last subfolder gets a tip only when
			' no files follow, since files are listed after subfolders.
			For i = 0 To Me.subfolderInfoList.Length - 2
				Me.subfolderInfoList(i).setTreeElements(myElements)
			Next
			If Me.fileInfoList Is Nothing Then
				myElements = mySubTreeBaseElements & ListFormat.TREE_TIP
			End If
			' A VB For loop leaves i at the limit plus one, so i is Length - 1 here; with one
			' subfolder the loop 0 To -1 never runs and i is 0.
			Me.subfolderInfoList(i).setTreeElements(myElements)
		End If

		If Not Me.fileInfoList Is Nothing Then
			myElements = mySubTreeBaseElements & ListFormat.TREE_BRANCH
			' The last file always gets a tip, found by the same loop-exit value of i.
			For i = 0 To Me.fileInfoList.Length - 2
				Me.fileInfoList(i).setTreeElements(myElements)
			Next

			myElements = mySubTreeBaseElements & ListFormat.TREE_TIP
			fileInfoList(i).setTreeElements(myElements)
		End If
	End Sub

	''' <summary>フォルダー名を返します。</summary>
	Public Function getName() As String
		Return Me.myFolderInfo.Name
	End Function
	''' <summary>フォルダのフル・パスとフォルダー名を返します。</summary>
	Public Function getFullName() As String
		Return Me.myFolderInfo.FullName
	End Function
	''' <summary>フォルダー作成日時を返します。</summary>
	Public Function getCreateDateTime() As String
		' Year-first, fixed-width text; CompareTo depends on this so that string order matches
		' time order.
		Return Me.myFolderInfo.CreationTime.ToString("yyyy/MM/dd HH:mm:ss")
	End Function
	''' <summary>フォルダー属性を返します。</summary>
	Private Function getAttribute() As String
		Dim myAttributes As System.IO.FileAttributes = Me.myFolderInfo.Attributes
		Dim myString As String

		' A volume root such as "C:\" gets four spaces, the width of the flag string.
		If Me.myFolderInfo.FullName.EndsWith(":\") = True Then
			' ボリュームルートの場合には属性を表示しない
			Return "    "
		End If
		' Flags come in the fixed order R, H, S, A, with "-" for each one not set: a read-only
		' archived folder gives "R--A".
		If (myAttributes And System.IO.FileAttributes.ReadOnly) > 0 Then
			myString = "R"
		Else
			myString = "-"
		End If
		If (myAttributes And System.IO.FileAttributes.Hidden) > 0 Then
			myString += "H"
		Else
			myString += "-"
		End If
		If (myAttributes And System.IO.FileAttributes.System) > 0 Then
			myString += "S"
		Else
			myString += "-"
		End If
		If (myAttributes And System.IO.FileAttributes.Archive) > 0 Then
			myString += "A"
		Else
			myString += "-"
		End If

		Return myString
	End Function
	''' <summary>フォルダーの数を返します。</summary>
	Public Function getNumberOfSubfolder() As Long
		Return Me.subfoldersInMyFolder
	End Function
	''' <summary>ファイル数を返します。</summary>
	Public Function getNumberOfFile() As Long
		Return Me.filesInMyFolder
	End Function
	''' <summary>フォルダー内のファイルの総サイズを返します。</summary>
	Public Function getTotalFileSize() As Long
		Return Me.totalFileSizeInMyFolder
	End Function
	''' <summary>自分のフォルダー内のファイルの総サイズを返します。</summary>
	Public Function getTotalFileSizeOnlyMyFolder() As Long
		Return Me.totalFileSizeOnlyMyFolder
	End Function
	''' <summary>フォルダー情報を書き込みます。</summary>
	Public Sub putFolderInfo(ByVal listFormatObj As ListFormat)
		Dim i As Integer
		Dim listStr As String

		' ListFormatStyle1 uses the columns chosen in settings; every other style writes the fixed
		' size, date and time columns.
		If My.Settings.ListFormatStyle1 = True Then
			listStr = ""

			If My.Settings.ListItemSize = True Then
				listStr += listFormatObj.getSizeField(Me.getFullName)
			End If
			If My.Settings.ListItemAttribute = True Then
				listStr += listFormatObj.getAttributeField(Me.getAttribute)
			End If
			If My.Settings.ListItemCreateDate = True Then
				listStr += listFormatObj.getDateField(Me.myFolderInfo.CreationTime.ToString("yyyy/MM/dd"))
			End If
			If My.Settings.ListItemCreateTime = True Then
				listStr += listFormatObj.getTimeField(Me.myFolderInfo.CreationTime.ToString("HH:mm:ss"))
			End If
		Else
			listStr = listFormatObj.getSizeField(Me.getFullName)
			listStr += listFormatObj.getDateField(Me.myFolderInfo.CreationTime.ToString("yyyy/MM/dd"))
			listStr += listFormatObj.getTimeField(Me.myFolderInfo.CreationTime.ToString("HH:mm:ss"))
		End If
		listStr = listStr.TrimEnd()
		listFormatObj.putListInfo(Me.myTreeElements, My.Settings.ListOutputHtmlLinkFolder, Me.myFolderInfo.FullName, listStr)

		Dim subTreeElements As String = mySubTreeBaseElements
		' The margin under the folder line carries a vertical line down only when subfolders or
		' files follow.
		If Not Me.subfolderInfoList Is Nothing OrElse Not Me.fileInfoList Is Nothing Then
			subTreeElements &= ListFormat.TREE_VERTICAL
		End If
		listFormatObj.putMerginLine(subTreeElements)

		' Subfolders are written before files, the same order setTreeElements used to assign
		' branches and tips.
		If Not Me.subfolderInfoList Is Nothing Then
			For i = 0 To Me.subfolderInfoList.Length - 1
				Me.subfolderInfoList(i).putFolderInfo(listFormatObj)
			Next
		End If
		If Not Me.fileInfoList Is Nothing Then
			If My.Settings.ListFormatStyle1 = True Then
				subTreeElements = Me.mySubTreeBaseElements & ListFormat.TREE_VERTICAL
				' The last file's margin uses the base prefix without a vertical line, which
				' closes the branch. i again ends at Length - 1.
				For i = 0 To Me.fileInfoList.Length - 2
					Me.fileInfoList(i).putFileInfo(listFormatObj)
					listFormatObj.putMerginLine(subTreeElements)
				Next
				Me.fileInfoList(i).putFileInfo(listFormatObj)
				listFormatObj.putMerginLine(mySubTreeBaseElements)

			ElseIf My.Settings.ListFormatStyle4 = False Then
				Dim styleNameStr As String

				' In the summary styles, files become one line holding the direct file count and
				' direct byte total; Style2 then adds the full names.
				styleNameStr = listFormatObj.getOmitStyleNameField(CInt(Me.filesOnlyMyFolder))
				listStr = listFormatObj.getSizeField(Me.totalFileSizeOnlyMyFolder)

				listFormatObj.putListInfo(Me.mySubTreeBaseElements & ListFormat.TREE_TIP, False, styleNameStr, listStr)

				If My.Settings.ListFormatStyle2 = True Then
					Dim fileNameList As New System.Collections.Generic.List(Of String)

					For i = 0 To Me.fileInfoList.Length - 1
						fileNameList.Add(Me.fileInfoList(i).getFullName())
					Next

					listFormatObj.putStyle2ListInfo(Me.mySubTreeBaseElements & ListFormat.TREE_SPACE, fileNameList.ToArray())
				End If

				listFormatObj.putMerginLine(Me.mySubTreeBaseElements)
			End If
		End If
	End Sub

	Public Sub putCsvFolderInfo(ByVal listFormatObj As ListFormat)
		Dim i As Integer

		' ファイル属性
		Dim listStr As String = ""

		If My.Settings.ListItemSize = True Then
			' Each enabled column adds a leading comma. Columns that apply only to files stay
			' empty, so folder rows line up with file rows.
			listStr &= "," & listFormatObj.getSizeField(Me.getFullName).Trim
		End If
		If My.Settings.ListItemAttribute = True Then
			listStr &= "," & listFormatObj.getAttributeField(Me.getAttribute).Trim
		End If
		If My.Settings.ListItemCreateDate = True Then
			listStr &= "," & Me.myFolderInfo.CreationTime.ToString("yyyy/MM/dd")
		End If
		If My.Settings.ListItemCreateTime = True Then
			listStr &= "," & Me.myFolderInfo.CreationTime.ToString("HH:mm:ss")
		End If
		If My.Settings.ListItemUpdateDate = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemUpdateTime = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemDimension = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemFileVersion = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemMD5 = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemSHA1 = True Then
			listStr &= ","
		End If
		If My.Settings.ListItemSHA256 = True Then
			listStr &= ","
		End If

		listFormatObj.putCsvListInfo(True, Me.myFolderInfo.FullName, listStr)

		listFormatObj.putCsvMerginLine()
		If Not Me.subfolderInfoList Is Nothing Then
			For i = 0 To Me.subfolderInfoList.Length - 1
				Me.subfolderInfoList(i).putCsvFolderInfo(listFormatObj)
			Next
		End If

		If Not Me.fileInfoList Is Nothing Then
			' Every file row, including the last, is followed by a margin row; i ends at Length -
			' 1 for the final call.
			For i = 0 To Me.fileInfoList.Length - 2
				Me.fileInfoList(i).putCsvFileInfo(listFormatObj)
				listFormatObj.putCsvMerginLine()
			Next
			Me.fileInfoList(i).putCsvFileInfo(listFormatObj)
			listFormatObj.putCsvMerginLine()
		End If
	End Sub

	''' <summary>フォルダー直下に存在するすべてのファイルのリストを返します。</summary>
	Public Function getFileNameList() As String()
		' Direct file names only, returned as an empty array when the folder has none.
		Dim rValue As New System.Collections.Generic.List(Of String)()
		Dim fObj As TargetFileInfo

		If Me.fileInfoList Is Nothing Then
			Return rValue.ToArray()
		End If

		For Each fObj In Me.fileInfoList
			rValue.Add(fObj.getName())
		Next

		Return rValue.ToArray()
	End Function


#Region "推奨される Dispose パターン。False を指定して Dispose(ByVal disposing As Boolean) を呼び出すのは、アンマネージ コードのみが解放されるファイナライザーの中だけにしてください。"
	' IDisposable
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		' Releases child folders and files recursively, and drops references so the tree can be
		' collected.
		If Not Me.disposedValue Then
			If disposing Then
				Me.myFolderInfo = Nothing
				If Not Me.subfolderInfoList Is Nothing Then
					For idx As Integer = 0 To Me.subfolderInfoList.Length - 1
						Me.subfolderInfoList(idx).Dispose()
					Next
					Me.subfolderInfoList = Nothing
				End If
				If Not Me.fileInfoList Is Nothing Then
					For idx As Integer = 0 To Me.fileInfoList.Length - 1
						Me.fileInfoList(idx).Dispose()
					Next
					Me.fileInfoList = Nothing
				End If

				Me.myTreeElements = Nothing
			End If
		End If
		Me.disposedValue = True
	End Sub

#Region " IDisposable Support "
	' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
	Public Sub Dispose() Implements IDisposable.Dispose
		' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
#End Region
#End Region

	''' <summary>オブジェクトの並び順をセットする。</summary>
	Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
		' Ordering follows settings. Name order may fold case with ToUpper, and descending order
		' swaps the operands. Creation-date order breaks ties by ascending name whatever
		' ListOrderAscending says. With no order chosen, folders sort by name ascending.
		Dim rtnValue As Integer

		If My.Settings.ListOrderFileName = True Then
			If My.Settings.ListOrderCaseInsensitive = True Then
				' 大文字小文字を区別しない
				If My.Settings.ListOrderAscending = True Then
					rtnValue = Me.getName.ToUpper.CompareTo(DirectCast(obj, TargetFolderInfo).getName.ToUpper)
				Else
					rtnValue = DirectCast(obj, TargetFolderInfo).getName.ToUpper.CompareTo(Me.getName.ToUpper)
				End If
			Else
				' 大文字小文字を区別する
				If My.Settings.ListOrderAscending = True Then
					rtnValue = Me.getName.CompareTo(DirectCast(obj, TargetFolderInfo).getName)
				Else
					rtnValue = DirectCast(obj, TargetFolderInfo).getName.CompareTo(Me.getName)
				End If
			End If

		ElseIf My.Settings.ListOrderCreateDate = True Then
			If My.Settings.ListOrderAscending = True Then
				' getCreateDateTime returns year-first text, so comparing strings follows time order.
				rtnValue = Me.getCreateDateTime.CompareTo(DirectCast(obj, TargetFolderInfo).getCreateDateTime)
			Else
				rtnValue = DirectCast(obj, TargetFolderInfo).getCreateDateTime.CompareTo(Me.getCreateDateTime)
			End If
			' Two folders created in the same second compare equal as text, so the name decides
			' their order.
			If rtnValue = 0 Then
				' ファイル作成日時が同じたったならファイル名で比較
				If My.Settings.ListOrderCaseInsensitive = True Then
					rtnValue = Me.getName.ToUpper.CompareTo(DirectCast(obj, TargetFolderInfo).getName.ToUpper)
				Else
					rtnValue = Me.getName.CompareTo(DirectCast(obj, TargetFolderInfo).getName)
				End If
			End If
		Else
			' ファイル名がソート対象にチェックが入っていない場合にはファイル名でソート
			If My.Settings.ListOrderCaseInsensitive = True Then
				' 大文字小文字を区別しない
				rtnValue = Me.getName.ToUpper.CompareTo(DirectCast(obj, TargetFolderInfo).getName.ToUpper)
			Else
				' 大文字小文字を区別する
				rtnValue = Me.getName.CompareTo(DirectCast(obj, TargetFolderInfo).getName)
			End If
		End If

		Return rtnValue
	End Function

End Class

''' <summary>
''' Equality and hash both come from getName, so they stay consistent, and a HashSet treats two
''' entries with the same file name as one even when their paths differ.
''' </summary>
Public Class FileInfoEqualityComparer
	Implements IEqualityComparer(Of TargetFileInfo)

	Public Overloads Function Equals(ByVal obj1 As TargetFileInfo, ByVal obj2 As TargetFileInfo) As Boolean Implements IEqualityComparer(Of TargetFileInfo).Equals
		Return obj1.getName = obj2.getName
	End Function

	Public Overloads Function GetHashCode(ByVal obj As TargetFileInfo) As Integer Implements IEqualityComparer(Of TargetFileInfo).GetHashCode
		Return obj.getName.GetHashCode
	End Function
End Class
