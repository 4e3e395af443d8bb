#Region " Imports "

Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Management

#End Region

Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form

#Region " EventHandler, Threads and BackgroundWorkers "

#Region " Commnuications "

#Region " Thread Subs "


#End Region

#End Region

#End Region


#Region " ENUMs "

    ''' <summary>
    ''' Enum for return values of ConnectToDevice.
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum ConnectionAttemptResult
        ''' <summary>
        ''' SP PRO connection established.
        ''' </summary>
        ''' <remarks></remarks>
        ConnectionEstablished

        ''' <summary>
        ''' Connection not established, incompatible firmware is too old.
        ''' </summary>
        ''' <remarks></remarks>
        IncompatibleFirmwareIsTooOld

        ''' <summary>
        ''' Connection not established, incompatible software is too old.
        ''' </summary>
        ''' <remarks></remarks>
        IncompatibleSPLINKIsTooOld

        ''' <summary>
        ''' Connection not established, intentionally cancelled by user.
        ''' </summary>
        ''' <remarks></remarks>
        UserCancelled

        ''' <summary>
        ''' Connection not established, either comms port unavailable or no radio connection.
        ''' </summary>
        ''' <remarks></remarks>
        ConnectionFailure


        PasswordFailure
    End Enum

    Enum enAutoConnectAction
        FindSPPRO
        Connect
    End Enum


#End Region


#Region " UI (Designer)"


#Region " Form Drawing via Windows APIs"

    ''' <summary>
    ''' Each value is a separate bit so they can be combined with Or, e.g. PRF_CLIENT Or
    ''' PRF_CHILDREN = 20.
    ''' </summary>
    Private Enum EDrawingOptions
        PRF_CHECKVISIBLE = 1 ' Draws only if the window is visible
        PRF_NONCLIENT = 2 '    Draws the window frame
        PRF_CLIENT = 4 '    Draws the client area
        PRF_ERASEBKGND = 8 '    Erases the background
        PRF_CHILDREN = 16 '    Draws all visible children
        PRF_OWNED = 32 '    Draws all owned windows
    End Enum

#End Region

#End Region

End Class


#Region "Recent file routines"

    ''' <summary>
    ''' Keeps recent files under HKCU\SubKeyName as values named "0", "1", ... each holding
    ''' "path;site name", with "0" the most recent. They are shown in the parent menu after the
    ''' items that existed when this object was built.
    ''' </summary>
    Public Class MRUManager
        ' Holds the name of the key in the registry.
        Private SubKeyName As String

        ' Holds a reference to the parent menu item.
        Private mParentMenuItem As ToolStripMenuItem

        ' Holds a reference to the click event of the menu item.
        Private mOnRecentFileClick As EventHandler

        ' The maximum number of files to display
        Private MaximumFileHistory As Integer = 9

        ' The number of menu items already initialized. This is used to keep
        ' track of the menu items already drawn on the File menu when the
        ' program started. It depends on the menu designed to have menu
        ' items before the Recent Files part of the menu.
        Private InitialParentMenuLength As Integer = 0


        ''' <summary>
        ''' Rebuilds the recent-files part of the menu from the registry. Entries whose file no
        ''' longer exists are removed, which renumbers the values, so the whole pass repeats until
        ''' every listed file exists.
        ''' </summary>
        Public Sub _refreshRecentFilesMenu()
            ' Variables used to keep track of the current menu added to the
            ' parent menu item.
            Dim fileNameKey As String
            Dim filepath As String
            Dim fileMenuText As String

            ' Flags
            Dim keepGoing = True

            ' Holds the registry key.
            Dim rkey As Microsoft.Win32.RegistryKey

            ' Holds a reference to the current menu added.
            Dim currentToolStripMenuItem As ToolStripItem
            Dim correctedFileName As String

            ' Get the registry key.
            Try
                rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(SubKeyName, True)
                ' With no key, the menu is left as it is.
                If rkey Is Nothing Then Exit Sub
            Catch ex As Exception
                Console.WriteLine("Cannot open recent files registry key:\n" & ex.ToString)
                Exit Sub
            End Try

            ' Loop through the registry file until no reference was found in the
            ' registry. This mean that all files exist.
            While keepGoing

                ' Break the loop.
                keepGoing = False

                ' Remove all the recent files from the menu.
                ' Note that the count is decremented on purpose to keep 1 item
                ' on the parent menu
                For menuIndex = mParentMenuItem.DropDownItems.Count - 1 To InitialParentMenuLength Step -1
                    ' Runs backwards so each RemoveAt leaves the lower indexes still to be removed
                    ' unchanged. Items below InitialParentMenuLength are kept.
                    mParentMenuItem.DropDownItems.RemoveAt(menuIndex)
                Next

                ' Readd a separator to be used as a header for the recent files menu.
                mParentMenuItem.DropDownItems.Add("-")

                ' Retrieve the list of files to add to the menu.
                For Each fileNameKey In rkey.GetValueNames()
                    ' A failing entry is skipped without stopping the others.
                    Try
                        ' Retrieve a file from the menu.
                        ' On some account, this retrieval will generate an error
                        ' that cannot be ignored using the normal try catch.
                        ' if it ever happens. This exception is silently
                        ' ignored.
                        filepath = CType(rkey.GetValue(fileNameKey, Nothing), String)
                        ' A value deleted since GetValueNames was read comes back as Nothing.
                        If filepath Is Nothing Then Continue For

                        ' Remove the path part from the menu name.
                        ' Convert to a "short" name if too long
                        fileMenuText = fnRemoveFileMenuText(filepath)
                        ' "&" plus the value name gives the access key, and
                        ' fnGetFileNameAndPathFromRegistry reads that name back from the second
                        ' character. With value "3" = "C:\a.spl;Main St", the text ends in ": Main
                        ' St".
                        correctedFileName = "&" & fileNameKey & ": " & _
                            fnLastNameOfPath(fileMenuText) & _
                            ": " & fnRemoveFileNameAndPath(filepath)

                        ' Test if the file exist.
                        If IO.File.Exists(fileMenuText) Then
                            ' Add the file to the menu.
                            currentToolStripMenuItem = mParentMenuItem.DropDownItems.Add(correctedFileName, Nothing, mOnRecentFileClick)
                        Else
                            ' Remove the file from the registry
                            RemoveRecentFile(fileNameKey)

                            ' Continue to loop after this file is found to weed out nonexisting files
                            keepGoing = True
                        End If
                    Catch
                        ' Exceptions are ignored and not handled.
                    End Try
                Next

            End While

            ' Flush and Close the Registry
            rkey.Close()

            ' Readd a separator to be used as a header for the recent files menu.
            mParentMenuItem.DropDownItems.Add("-")

            ' The handler clears the registry values and removes this whole section, including the
            ' separators.
            currentToolStripMenuItem = mParentMenuItem.DropDownItems.Add("Clear list", Nothing, AddressOf _onClearRecentFilesClick)

        End Sub

        ''' <summary>
        ''' Adds a file to the list of recently opened files.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub AddRecentFile(ByVal fileNameWithFullPath As String, ByVal SiteName As String)
            ' Moves the entry "path;site" to "0" and shifts the rest down. The same path with
            ' another site is a separate entry. With A,B,C stored, adding B gives B,A,C, and
            ' adding D gives D,A,B,C.
            Dim newMRU As String
            Dim curMRU As String
            Try
                ' Open or create the key in the registry.
                Dim rkey As Microsoft.Win32.RegistryKey = _
                    Microsoft.Win32.Registry.CurrentUser.CreateSubKey( _
                    SubKeyName, _
                    Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)

                ' Not found
                Dim RegKeyPosition As Integer = -1
                Dim i As Integer = 0


                ' Test if the file already exists on the list. If it does,
                ' then the list is rearranged at the start position.
                newMRU = fileNameWithFullPath & ";" & SiteName

                ' Afterwards i is the position of a matching entry. It is MaximumFileHistory + 1
                ' (10 when 9) when there is no match, whether a gap was hit or every slot was
                ' read.
                For i = 0 To MaximumFileHistory
                    curMRU = rkey.GetValue(i.ToString())
                    If curMRU Is Nothing Then
                        i = MaximumFileHistory + 1
                        Exit For
                    End If
                    If curMRU = newMRU Then
                        Exit For
                    End If
                Next i

                ' An empty list gives i = 10, not 0, so the first file is still written.
                If i = 0 Then
                    ' The item is already the latest item. Exit.
                Else
                    ' The array has MaximumFileHistory + 3 slots (12 when 9), room for the new
                    ' entry plus every entry read at names 0 to MaximumFileHistory.
                    Dim RegKeyStop As Integer = 0
                    Dim RegKeyCounter As Integer = 0
                    Dim RegKeyIndex As Integer = 1

                    ' Keep all registry entries here.
                    Dim MRUArray(MaximumFileHistory + 2) As String

                    ' Set the most recent item as the one the user just clicked on
                    MRUArray(RegKeyStop) = newMRU
                    RegKeyStop += 1

                    ' Rearrange the list
                    For RegKeyCounter = 0 To MaximumFileHistory
                        curMRU = rkey.GetValue(RegKeyCounter.ToString())
                        If curMRU Is Nothing Then
                            Exit For
                        End If
                        If RegKeyCounter <> i Then
                            MRUArray(RegKeyStop) = rkey.GetValue(RegKeyCounter.ToString())
                            RegKeyStop += 1
                            RegKeyIndex = RegKeyStop
                        End If
                    Next

                    ' Delete all the keys in the registry
                    Try
                        ' All values are deleted before the rewrite, so no name from the old order
                        ' is left behind.
                        If Not rkey Is Nothing Then
                            For Each name In rkey.GetValueNames
                                rkey.DeleteValue(name, True)
                            Next
                        End If
                    Catch ex As Exception
                        Console.WriteLine(ex.ToString)
                    End Try


                    ' Udate all the items in the registry.
                    For RegKeyCounter = 0 To Math.Min(RegKeyIndex, MaximumFileHistory + 1) - 1
                        rkey.SetValue(RegKeyCounter.ToString(), MRUArray(RegKeyCounter))
                    Next
                End If

                ' Flush and Close the Registry
                rkey.Close()
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

            ' Update the display in the menu.
            _refreshRecentFilesMenu()
        End Sub

        ''' <summary>
        ''' Removes a file from the list of recently opened files.
        ''' </summary>
        ''' <remarks></remarks>
        Public Sub RemoveRecentFile(ByVal RegKeyPosition As String)
            ' RegKeyPosition is a value name such as "3". The remaining entries are compacted to
            ' 0..n-1 in their old order: A,B,C,D with "1" removed becomes A,C,D. Reading stops at
            ' the first missing name. A name that doesn't match leaves the list unchanged, and an
            ' empty list leaves no values.
            Dim RegKeyCounter As Integer
            Dim RegKeyStop As Integer
            Dim MRUArray() As String
            Dim curMRU As String

            Try
                ' Open or create the key in the registry.
                Dim rkey As Microsoft.Win32.RegistryKey = _
                    Microsoft.Win32.Registry.CurrentUser.CreateSubKey( _
                    SubKeyName, _
                    Microsoft.Win32.RegistryKeyPermissionCheck.ReadWriteSubTree)

                RegKeyStop = 0
                RegKeyCounter = 0
                Dim RegKeyIndex As Integer = 0

                ' Keep all registry entries here.
                ReDim MRUArray(MaximumFileHistory + 2)

                ' Get the list of most recently used items from the registry and rearrange them in an array
                For RegKeyCounter = 0 To MaximumFileHistory
                    curMRU = rkey.GetValue(RegKeyCounter.ToString())
                    If curMRU Is Nothing Then
                        Exit For
                    End If
                    If RegKeyCounter.ToString <> RegKeyPosition Then
                        MRUArray(RegKeyStop) = rkey.GetValue(RegKeyCounter.ToString())
                        RegKeyStop += 1
                        RegKeyIndex = RegKeyStop
                    End If
                Next

                ' Delete all the keys in the registry
                Try
                    If Not rkey Is Nothing Then
                        For Each name In rkey.GetValueNames
                            rkey.DeleteValue(name, True)
                        Next
                    End If
                Catch ex As Exception
                    Console.WriteLine(ex.ToString)
                End Try

                ' Update all the items in the registry.
                For RegKeyCounter = 0 To RegKeyIndex - 1
                    rkey.SetValue(RegKeyCounter.ToString(), MRUArray(RegKeyCounter))
                Next

                ' Flush and Close the Registry
                rkey.Close()
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Public constructor for this class with following arguments:
        ''' </summary>
        ''' <param name="parentMenuItem">To be used to add the recent files.</param>
        ''' <param name="RegKey">Is the subkey name to save in the registry.</param>
        ''' <param name="onRecentFileClick">Is the menu's handler to be called when a recent file is clicked.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal parentMenuItem As ToolStripMenuItem, ByVal RegKey As String, ByVal onRecentFileClick As EventHandler)
            mParentMenuItem = parentMenuItem
            ' Everything already in the menu at this point is treated as fixed and is never
            ' removed or disabled by this class. The object must therefore be built after those
            ' items are added.
            InitialParentMenuLength = parentMenuItem.DropDownItems.Count
            mOnRecentFileClick = onRecentFileClick
            SubKeyName = RegKey & "\\MRU"
            _refreshRecentFilesMenu()
        End Sub

        ''' <summary>
        ''' Event handler used to clear the list of recent files.
        ''' </summary>
        ''' <param name="sender"></param>
        ''' <param name="e"></param>
        ''' <remarks></remarks>
        Public Sub _onClearRecentFilesClick(ByVal sender As Object, ByVal e As EventArgs)
            Try
                ' Open the key in the registry.
                Dim rkey As Microsoft.Win32.RegistryKey = _
                    Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                    SubKeyName, _
                    True)

                ' The key itself is kept and only its values are deleted, so a later AddRecentFile
                ' reuses it.
                If rkey IsNot Nothing Then
                    ' Delete all the keys in the registry
                    For Each name In rkey.GetValueNames
                        rkey.DeleteValue(name, True)
                    Next

                    ' Flush and Close the Registry
                    rkey.Close()

                    ' Update menu
                    ' Remove all the recent files from the menu.
                    For menuIndex = mParentMenuItem.DropDownItems.Count - 1 To InitialParentMenuLength Step -1
                        mParentMenuItem.DropDownItems.RemoveAt(menuIndex)
                    Next

                End If
            Catch ex As Exception
                Console.WriteLine(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Extract the text from the MenuText.
        ''' </summary>
        ''' <param name="RegKeyText"></param>
        ''' <returns></returns>
        ''' <remarks>
        ''' This is usually used to store the full file path in the menu
        ''' and to show only the file name in the recent files menu.
        ''' </remarks>
        Friend Function fnRemoveFileNameAndPath(ByVal RegKeyText As String) As String
            ' IndexOf is 0-based and Mid is 1-based, so +2 starts just after ';'. "C:\a.spl;Main
            ' St" has ';' at 8, giving Mid(..., 10) = "Main St". Without ';' the whole text is
            ' returned.
            Dim intSemiColon As Integer
            Try
                intSemiColon = RegKeyText.IndexOf(";")
                Return Mid(RegKeyText, intSemiColon + 2)
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Extract the Pathname from the MenuText.
        ''' </summary>
        ''' <param name="RegKeyText"></param>
        ''' <returns></returns>
        ''' <remarks>
        ''' This is usually used to store the full file path in the menu
        ''' and to extract file path from the recent files menu.
        ''' </remarks>
        Friend Function fnRemoveFileMenuText(ByVal RegKeyText As String) As String
            ' For "C:\a.spl;Main St" this gives Mid(..., 1, 8) = "C:\a.spl". Without ';' the
            ' length is -1, Mid throws, and "" is returned, so such an entry fails File.Exists and
            ' is removed on refresh.
            Dim intSemiColon As Integer
            Try
                intSemiColon = RegKeyText.IndexOf(";")
                Return Mid(RegKeyText, 1, intSemiColon)
            Catch
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Gets the file name stored in the registry based on the position of the file
        ''' from the menu item recently clicked.
        ''' </summary>
        ''' <param name="FileMenuText"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function fnGetFileNameAndPathFromRegistry(ByVal FileMenuText As String) As String
            ' Only the single character after '&' is read, so this relies on the value names being
            ' one digit. A non-digit makes Convert.ToInt16 throw, and "" is returned.
            Dim MenuIndex As Integer
            Dim rkey As Microsoft.Win32.RegistryKey

            Try
                ' Open the key in the registry.
                ' Extract the menu index from the filemenutext.  It is the character after the ampersand
                MenuIndex = Convert.ToInt16(Mid(FileMenuText, 2, 1))
                rkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                                      SubKeyName, _
                                      False)
                If rkey Is Nothing Then Return ""

            Catch ex As Exception
                Console.WriteLine("Cannot open recent files registry key:\n" & ex.ToString)
                Return ""
            End Try

            Try
                ' A missing value gives Nothing, which fnRemoveFileMenuText turns into "".
                Return fnRemoveFileMenuText(CType(rkey.GetValue(MenuIndex, Nothing), String))
            Catch
                Return ""
            Finally
                rkey.Close()
            End Try
        End Function

        ''' <summary>
        ''' Enable or disable all the MRU items
        ''' </summary>
        ''' <param name="enabled">True to enable, False to disable</param>
        ''' <remarks></remarks>
        Public Sub EnableMRUItems(enabled As Boolean)
            Dim i As Integer
            ' Only items from InitialParentMenuLength on are changed, so the fixed menu items keep
            ' their state.
            For i = mParentMenuItem.DropDownItems.Count - 1 To InitialParentMenuLength Step -1
                mParentMenuItem.DropDownItems(i).Enabled = enabled
            Next
        End Sub
    End Class

#End Region
