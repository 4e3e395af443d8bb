' String helpers that cut paths apart by scanning back from the end for a backslash or the system
' separator, plus copy, shortcut and display routines built on them. fnLastNameOfPath supplies the
' name used when copying files and folders and when naming a shortcut, with fnRemoveFileExtension
' stripping the extension. The selective copy routine copies only config files and image folders,
' then rewrites the main form's config path text to point at the copy. GetTruncatedFilename
' shortens a path for display by putting "..." after the first folder or before the file name.
Imports System.IO

Module mFileAndFolderFunctions

    '****************************************************************************************************

    Public Function fnRemoveLastNameFromPath(ByVal FileOrFolderPath As String) As String

        'To remove the last name from a path just pass in a 

        If FileOrFolderPath <> "" Then

            ' The path must contain a backslash (or the system's own separator), or the index runs below zero. Everything from the
            ' last backslash on is removed. Example: "C:\a\b.txt" gives "C:\a", and "C:\a\" gives
            ' "C:\a".
            Dim passByVal As Integer = FileOrFolderPath.Length - 1

            Do Until FileOrFolderPath(passByVal) = "\"c Or FileOrFolderPath(passByVal) = IO.Path.DirectorySeparatorChar

                FileOrFolderPath = FileOrFolderPath.Remove(passByVal)

                passByVal = passByVal - 1

            Loop

            FileOrFolderPath = FileOrFolderPath.Remove(passByVal)

        End If

        Return FileOrFolderPath

    End Function

    Public Function fnRemove2LastNamesFromPath(ByVal FileOrFolderPath As String) As String

        ' The first call drops the file name and the second drops its folder. For example,
        ' "C:\a\b\c.txt" gives "C:\a\b" and then "C:\a".
        Dim CVBuffer As String = fnRemoveLastNameFromPath(FileOrFolderPath)
        Dim ReturnPath As String = fnRemoveLastNameFromPath(CVBuffer)

        Return ReturnPath

    End Function

    Friend Function fnRemoveFileExtension(ByVal FileOrFolderName As String) As String

        If FileOrFolderName <> "" Then

            Dim LCtr As Integer = FileOrFolderName.Length - 1

            ' Removes characters from the end up to and including the last dot, so only the final
            ' extension goes. For example, "log.txt.bak" gives "log.txt".
            Do Until FileOrFolderName(LCtr) = "."c

                FileOrFolderName = FileOrFolderName.Remove(LCtr)
                LCtr = LCtr - 1

            Loop

            FileOrFolderName = FileOrFolderName.Remove(LCtr)

        End If

        Return FileOrFolderName

    End Function

    Friend Function fnLastNameOfPath(ByVal FileOrFolderPath As String) As String


        Dim ReturnString As String = ""

        If FileOrFolderPath <> "" Then

            Dim LCtr As Integer = FileOrFolderPath.Length - 1

            ' Each character is prepended while walking back, so the result is everything after
            ' the last separator. "C:\a\b.txt" gives "b.txt", and a path ending in a separator
            ' gives "".
            Do Until FileOrFolderPath(LCtr) = "\"c Or FileOrFolderPath(LCtr) = IO.Path.DirectorySeparatorChar
                'Build the the file name to return.

                ReturnString = ReturnString.PadLeft(ReturnString.Length + 1, FileOrFolderPath(LCtr))

                LCtr = LCtr - 1

            Loop

        End If

        Return ReturnString

    End Function

    Public Function fnReturnSiteFile(ByVal PathAndNameOfSiteFolder As String) As String

        Dim FullPathOfSiteFile As String = ""

        If PathAndNameOfSiteFolder <> "" Then

            ' Only files directly in the folder are checked. If several match, the last one listed
            ' wins, and none gives "". The match is case-sensitive, so only the upper-case
            ' extension counts.
            Dim FileArray() As String = IO.Directory.GetFiles(PathAndNameOfSiteFolder)

            For Ctr As Integer = 0 To FileArray.Length - 1

                If fnGetFileExt(FileArray(Ctr)) = "SPLS" Then
                    FullPathOfSiteFile = FileArray(Ctr)
                End If

            Next

        End If

        Return FullPathOfSiteFile

    End Function

    Public Function fnGetFileExt(ByVal FileNameAndPath As String) As String

        'This will return the file extension.
        'If a file name is passed in without an extension nothing will be returned.

        Dim FileExt As String = ""

        If FileNameAndPath <> "" Then

            Dim LCtr As Integer = FileNameAndPath.Length - 1

            Do Until FileNameAndPath(LCtr) = "."c

                ' Reaching a separator or the start before any dot gives "", so a dot in a folder
                ' name is not taken for an extension. "C:\v1.2\file" gives "", and "a.b.txt" gives
                ' "txt".
                If FileNameAndPath(LCtr) = "\"c Or FileNameAndPath(LCtr) = IO.Path.DirectorySeparatorChar Then Return ""

                'Build the the file name to return.
                FileExt = FileExt.PadLeft(FileExt.Length + 1, FileNameAndPath(LCtr))

                LCtr = LCtr - 1

                If LCtr < 0 Then Return ""

            Loop

        End If

        Return FileExt

    End Function

    Friend Sub subCopyDirectorieAndItsContents(ByVal DirectoryToCopy As String, ByVal NameAndLocToCopyTo As String)

        'Create the new directory
        Directory.CreateDirectory(NameAndLocToCopyTo)

        Dim Files() As String = Directory.GetFiles(DirectoryToCopy)

        For Ctr1 As Integer = 0 To Files.Length - 1

            ' File.Copy without the overwrite flag throws if the target file already exists.
            ' Destination parts are always joined with a backslash.
            File.Copy(Files(Ctr1), (NameAndLocToCopyTo & "\" & fnLastNameOfPath(Files(Ctr1))))
        Next

        Dim Dirs() As String = Directory.GetDirectories(DirectoryToCopy)

        For Ctr2 As Integer = 0 To Dirs.Length - 1

            ' Recursion copies the whole tree, subfolders after the files at each level.
            subCopyDirectorieAndItsContents(Dirs(Ctr2), (NameAndLocToCopyTo & "\" & fnLastNameOfPath(Dirs(Ctr2))))

        Next

    End Sub

    Friend Sub subCopySPLINKFiles(ByVal DirectoryToCopy As String, ByVal NameAndLocToCopyTo As String)

        'Create the new directory
        Directory.CreateDirectory(NameAndLocToCopyTo)

        Dim Files() As String = Directory.GetFiles(DirectoryToCopy)

        For Ctr1 As Integer = 0 To Files.Length - 1

            ' This tests the whole path, case-sensitively, so ".SPLC" anywhere in it matches,
            ' including in a file name with a later extension.
            If Files(Ctr1).ToString.Contains(".SPLC") Then

                File.Copy(Files(Ctr1), (NameAndLocToCopyTo & "\" & fnLastNameOfPath(Files(Ctr1))))

            End If

        Next

        Dim Dirs() As String = Directory.GetDirectories(DirectoryToCopy)

        For Ctr2 As Integer = 0 To Dirs.Length - 1

            ' This is a prefix match on the source path, so "images" matches and so does any
            ' sibling whose name starts with "images". GetDirectories joins the names on with the
            ' system's separator.
            If Dirs(Ctr2).ToString.Contains(DirectoryToCopy.ToString & IO.Path.DirectorySeparatorChar & "images") Then

                subCopyDirectorieAndItsContents(Dirs(Ctr2), (NameAndLocToCopyTo & "\" & fnLastNameOfPath(Dirs(Ctr2))))
            End If
        Next

        ' If the config path text lies under the source folder, that part is replaced by the
        ' destination, so the text then names the copied file.
        If fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text.Contains(DirectoryToCopy) Then

            fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text = fclsMain.tbConfigFileWhichIsAssociatedToCurrentSite.Text.Replace(DirectoryToCopy, NameAndLocToCopyTo)

        End If

    End Sub

    Friend Function CreateShortCut(ByVal TargetFolder As String, ByVal TargetFile As String) As Boolean

        Dim shortcut As Object
        ' Late-bound COM calls, so the members below are only checked at run time. The shortcut is
        ' put in TargetFolder and named after the target without its extension, and any failure
        ' throws rather than returning False.
        Dim sh As Object = CreateObject("WScript.Shell")
        sh = CreateObject("WScript.Shell")
        Dim shortcutFile As String = TargetFolder & "\" & fnRemoveFileExtension(fnLastNameOfPath(TargetFile)) & ".lnk"
        shortcut = sh.CreateShortcut(shortcutFile)
        shortcut.TargetPath = TargetFile
        shortcut.WorkingDirectory = TargetFolder
        shortcut.WindowStyle = 1
        shortcut.Save()
        Return True

    End Function

    Public Sub CopyPerformanceViewerToMyDocuments()

        Try

            Dim ExcelCheck As Microsoft.Win32.RegistryKey
            ' The class key for the Excel automation object is used to check that Excel is
            ' installed. The method exits silently if the key or the workbook is missing.
            ExcelCheck = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("excel.application")
            If ExcelCheck Is Nothing = True Then
                Exit Sub
            Else
                If IO.File.Exists(ResourceFolderPath & "SPPRO Performance Data Viewer.xls") = False Then
                    ExcelCheck.Close()
                    Exit Sub
                End If
            End If
            ExcelCheck.Close()

            Dim File As String = ResourceFolderPath & "SPPRO Performance Data Viewer.xls"
            Dim FileFinalLoc As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\" & "SPPRO Performance Data Viewer.xls"

            If IO.File.Exists(File) = True Then

                ' Overwrites any earlier copy in the Documents folder, then opens it with its
                ' associated program.
                IO.File.Copy(File, FileFinalLoc, True)
                Diagnostics.Process.Start(FileFinalLoc)
            Else
                Diagnostics.Process.Start(DownloadFolder)
            End If

        Catch
        End Try

    End Sub

    Function GetTruncatedFilename(ByVal FileName As String, ByVal MaxLength As Integer, Optional ByVal PrioritiseEndInsteadOfStart As Boolean = False) As String

        ' Paths that already fit, and limits outside 1 to 255, come back unchanged.
        If Len(FileName) <= MaxLength Then
            Return FileName

        Else

            If MaxLength > 255 Or MaxLength < 1 Then Return FileName

            Dim OriginalPosition As Short
            Dim CurrentPosition As Short
            Dim Filename2 As String = ""
            Dim LengthOfFileName As Short
            Dim ReturnFilename As String = ""
            Dim FirstBackslash As Short

            FirstBackslash = 0
            CurrentPosition = 0

            ' Skips a leading "\" or "\\" so that the first separator searched for lies after that
            ' prefix.
            If Left(FileName, 1) = "\" Then
                CurrentPosition = 2
            End If

            If Left(FileName, 2) = "\\" Then
                CurrentPosition = 3
            End If

            ' A path with no backslash is searched for the system's own separator instead.
            Dim Separator As String = If(InStr(FileName, "\") > 0, "\", IO.Path.DirectorySeparatorChar)

            FirstBackslash = InStr((CurrentPosition + 1), FileName, Separator, CompareMethod.Text)

            ' Ends with CurrentPosition at the last separator. Filename2 then starts at that
            ' separator and includes it.
            Do
                OriginalPosition = InStr((CurrentPosition + 1), FileName, Separator, CompareMethod.Text)
                If OriginalPosition = 0 Then Exit Do
                CurrentPosition = OriginalPosition
            Loop

            Filename2 = Mid(FileName, CurrentPosition)
            LengthOfFileName = Len(Filename2)

            ' For "C:\folder\sub\longname.txt" with a limit of 20, Filename2 is "\longname.txt"
            ' (13 characters). This branch gives "C:\f...\longname.txt", and the other gives
            ' "C:\...b\longname.txt". Math.Max keeps negative counts at zero, so a long name can
            ' still exceed the limit.
            If PrioritiseEndInsteadOfStart = True Then
                ReturnFilename = Left(FileName, Math.Max(0, MaxLength - LengthOfFileName - 3)) & "..." & Filename2
            Else
                ReturnFilename = Left(FileName, FirstBackslash) & "..." & Right(FileName, Math.Max(0, MaxLength - 3 - FirstBackslash))
            End If

            Return ReturnFilename

        End If

    End Function

End Module
