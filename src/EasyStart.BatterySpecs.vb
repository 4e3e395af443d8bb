' Supplies fixed per-model battery settings to the setup form, links some wizard controls to
' recalculation handlers, and keeps a list of recent site files in the current user's registry.
' GetBatterySpecs matches the model text in cbMyGridModel against known model constants and
' returns seven values through ByRef parameters. ESGMRUManager drives a panel of controls named
' SiteFile<n> and SiteFriendly<n>. Its constructor sets the registry path and then fills the
' panel. The refresh reads each "path;title" value and shows the entries whose file still exists.
' For a missing file it calls RemoveRecentFile, which deletes that value and renumbers the rest,
' and then it rereads the list.
Imports System.IO.File
Imports System.IO.Directory
Imports Microsoft.Win32
Imports System.IO
Partial Public Class EasyStart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Byte-backed, so each kit fits in one byte; None = 0 is also the default value of an unset
    ''' BatteryKit.
    ''' </summary>
    Enum BatteryKit As Byte
        None = 0
        myGrid = 1
        LG_RESU = 2
        LG_Rackmount = 3
        BYD = 4
        Sonnenschein = 5
        ZCell = 6
        Pylontech = 7
        GenZ = 8
    End Enum

    'Battery Models


    Public Sub GetBatterySpecs(ByRef Voltage As Decimal, ByRef Capacity As Single, ByRef ChargeKW As Decimal, ByRef ChargePct As Integer, ByRef BattkW As Decimal, ByRef SupportkW As Decimal, ByRef OverrideKW As Decimal)
        ' The match uses the combo box's displayed text, so blank or hand-typed text that equals
        ' no model constant falls to Case Else.
        Dim BatterySelected As String = cbMyGridModel.Text

        ' Every value is a fixed literal, not a calculation. Adding a model needs a constant and a
        ' Case that sets all seven outputs, because an output that is not set keeps the caller's
        ' old value. Among the 6 kW RESU entries a larger Capacity goes with a lower ChargePct,
        ' for example 378 gives 33 and 504 gives 25.
        Select Case BatterySelected
            Case RESU3
                Voltage = 51.8
                Capacity = 63
                ChargeKW = 3.5
                ChargePct = 100
                BattkW = 3.5
                SupportkW = 2.5
                OverrideKW = 1
            Case RESU6
                Voltage = 51.8
                Capacity = 126
                ChargeKW = 5
                ChargePct = 80
                BattkW = 5
                SupportkW = 3.5
                OverrideKW = 2
            Case RESU10
                Voltage = 51.8
                Capacity = 189
                ChargeKW = 6
                ChargePct = 65
                BattkW = 6
                SupportkW = 4.2
                OverrideKW = 3
            Case RESU13
                Voltage = 51.8
                Capacity = 252
                ChargeKW = 6
                ChargePct = 50
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU3_3
                Voltage = 51.8
                Capacity = 126
                ChargeKW = 6
                ChargePct = 100
                BattkW = 6
                SupportkW = 5
                OverrideKW = 2
            Case RESU6_6
                Voltage = 51.8
                Capacity = 252
                ChargeKW = 6
                ChargePct = 50
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU10_10
                Voltage = 51.8
                Capacity = 378
                ChargeKW = 6
                ChargePct = 33
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU13_13
                Voltage = 51.8
                Capacity = 504
                ChargeKW = 6
                ChargePct = 25
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU6_3
                Voltage = 51.8
                Capacity = 189
                ChargeKW = 6
                ChargePct = 65
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU10_3
                Voltage = 51.8
                Capacity = 252
                ChargeKW = 6
                ChargePct = 50
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case RESU10_6
                Voltage = 51.8
                Capacity = 315
                ChargeKW = 6
                ChargePct = 40
                BattkW = 6
                SupportkW = 5
                OverrideKW = 3
            Case M4863P3S4
                Voltage = 51.8
                Capacity = 63
                ChargeKW = 3.3
                ChargePct = 100
                BattkW = 3.3
                SupportkW = 3
                OverrideKW = 1
            Case M4863P3S5
                Voltage = 51.8
                Capacity = 63
                ChargeKW = 3.3
                ChargePct = 100
                BattkW = 3.3
                SupportkW = 3
                OverrideKW = 1
            Case M48126P3S7
                Voltage = 51.8
                Capacity = 126
                ChargeKW = 3.3
                ChargePct = 55
                BattkW = 3.3
                SupportkW = 3
                OverrideKW = 1
            Case BBOX025
                Voltage = 51.2
                Capacity = 50
                ChargeKW = 1.8
                ChargePct = 80
                BattkW = 1.8
                SupportkW = 1.8
                OverrideKW = 0.8
            Case BBOX035
                Voltage = 51.2
                Capacity = 70
                ChargeKW = 3
                ChargePct = 87
                BattkW = 3
                SupportkW = 3
                OverrideKW = 1.3
            Case BBOX050
                Voltage = 51.2
                Capacity = 100
                ChargeKW = 3.6
                ChargePct = 80
                BattkW = 3.6
                SupportkW = 3.6
                OverrideKW = 1.6
            Case BBOX075
                Voltage = 51.2
                Capacity = 150
                ChargeKW = 5.4
                ChargePct = 80
                BattkW = 5.4
                SupportkW = 5.4
                OverrideKW = 2.4
            Case BBOX100
                Voltage = 51.2
                Capacity = 200
                ChargeKW = 7.2
                ChargePct = 80
                BattkW = 7.2
                SupportkW = 7.2
                OverrideKW = 3.2
            Case BBOX125
                Voltage = 51.2
                Capacity = 250
                ChargeKW = 9
                ChargePct = 80
                BattkW = 9
                SupportkW = 9
                OverrideKW = 4
            Case BBOX138
                Voltage = 51.2
                Capacity = 270
                ChargeKW = 11
                ChargePct = 80
                BattkW = 11
                SupportkW = 11
                OverrideKW = 4.4
            Case BBOX165
                Voltage = 51.2
                Capacity = 325
                ChargeKW = 13.2
                ChargePct = 80
                BattkW = 13.2
                SupportkW = 13.2
                OverrideKW = 5.3
            Case SONNEN_6
                Voltage = 55.5
                Capacity = 121
                ChargeKW = 5.5
                ChargePct = 80
                BattkW = 8
                SupportkW = 8
                OverrideKW = 1.5
            Case SONNEN_9
                Voltage = 55.5
                Capacity = 156
                ChargeKW = 5.5
                ChargePct = 61
                BattkW = 8
                SupportkW = 8
                OverrideKW = 1.5
            Case ZBM2
                Voltage = 51
                Capacity = 200
                ChargeKW = 2.6
                ChargePct = 25
                BattkW = 2.6
                SupportkW = 2.6
                OverrideKW = 1
            Case Pylon_US2000
                Voltage = 48
                Capacity = 50
                ChargeKW = 1.5
                ChargePct = 60
                BattkW = 2.5
                SupportkW = 2.5
                OverrideKW = 0.6
            Case Pylon_US3000
                Voltage = 48
                Capacity = 74
                ChargeKW = 2.2
                ChargePct = 60
                BattkW = 3.6
                SupportkW = 3.6
                OverrideKW = 0.9
            Case GenZ_040
                Voltage = 51.2
                ' Capacity is a Single, so fractional capacities such as 38.4 here keep their
                ' fraction.
                Capacity = 38.4
                ChargeKW = 0.98
                ChargePct = 50
                BattkW = 2
                SupportkW = 0.78
                OverrideKW = 0.5
            Case GenZ_060
                Voltage = 51.2
                Capacity = 57.6
                ChargeKW = 1.45
                ChargePct = 50
                BattkW = 3
                SupportkW = 1.18
                OverrideKW = 1
            Case Else
                ' No ByRef parameter is written on this path, so the caller keeps whatever values
                ' its variables held before the call.
                MsgBox("Error: The Battery type selected is unknown")
        End Select
    End Sub
    ''' <summary>
    ''' Only has an effect when RAndDModeEnabled is set. It fills in step one and clicks through
    ''' several wizard steps.
    ''' </summary>
    Private Sub Step1_shortcut_Click(sender As Object, e As EventArgs) Handles lblStep1.Click
        If RAndDModeEnabled Then
            tbSiteName.Text = "Nothing"
            rbManualConfig.Checked = True
            cbInverterModels.Text = "SPMC482"
            ' Lets pending window messages, such as handlers raised by the text and radio changes
            ' above, run before Next is clicked.
            Application.DoEvents()
            btnNext.PerformClick()
            rbCustom.PerformClick()
            Application.DoEvents()
            ' Each PerformClick runs Next's click handler, so the number of clicks decides which
            ' step the shortcut lands on. Reordering the wizard's steps moves that landing point.
            btnNext.PerformClick()
            btnNext.PerformClick()
            btnNext.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Clicking any of the three battery-type radio buttons reruns the same configuration routine.
    ''' </summary>
    Private Sub BatterylessCfg(sender As Object, e As EventArgs) Handles rbFlooded.Click, rbSealed.Click, rbLithium.Click
        BatterylessConfigs()
    End Sub
    ''' <summary>
    ''' A change to any of these four numeric inputs recomputes the charge current, so each stays in
    ''' step with the others.
    ''' </summary>
    Private Sub MaxAmpCfg(sender As Object, e As EventArgs) Handles nudChargePercent.ValueChanged, nudBattCapacity.ValueChanged, nudShutdownSoC.ValueChanged, nudSupportSoC.ValueChanged
        AdjustChargeCurrent()
    End Sub
End Class

''' <summary>
''' Keeps up to five recent sites as registry values named "0" to "4". Each value holds
''' "path;title", and each is shown in a matching SiteFile/SiteFriendly control pair on the given
''' panel.
''' </summary>
Public Class ESGMRUManager
    Private SubKeyName As String
    Private ParentPanelItem As Panel
    Private OnRecentFileClick As EventHandler
    ''' <summary>
    ''' The highest value index kept. With 4, the panel uses SiteFile0 to SiteFile4, which is five
    ''' entries.
    ''' </summary>
    Private MaximumFileHistory As Integer = 4
    ''' <summary>
    ''' Counted once in the constructor, before the first refresh. The refresh in this class does
    ''' not update it.
    ''' </summary>
    Private InitialSitesVisibleCount As Integer = 0

    ''' <summary>
    ''' Clears the panel and then fills it from the registry. The rules are: slots are filled in
    ''' order from 0, only files that exist are shown, and any stale value is purged before the list
    ''' is reread from the start.
    ''' </summary>
    Sub _refreshRecentFilesMenu()
        Dim FilePath As String
        Dim FileTitle As String

        ' cleaning
        Dim blRefresh As Boolean = True
        'Retriving data
        Dim OpenKeyInstance As RegistryKey
        Dim RegKeyText As String
        Dim RegKeyPosition As Short
        Dim KeyValues() As String
        Dim KeyPosition As String

        ' Blanks both Text and Tag, so a slot left over from an earlier, longer list does not keep
        ' showing an old path.
        For Each objControl As Control In ParentPanelItem.Controls
            If (Left(objControl.Name.ToString, 8) = "SiteFile" Or Left(objControl.Name.ToString, 12) = "SiteFriendly") Then
                objControl.Text = ""
                objControl.Tag = ""
            End If
        Next

        Try
            ' Opened writable. OpenSubKey returns Nothing rather than throwing when the key is
            ' missing, and that case is handled just below.
            OpenKeyInstance = Registry.CurrentUser.OpenSubKey(SubKeyName, True)
            If OpenKeyInstance Is Nothing Then
                ParentPanelItem.Controls("SiteFriendly0").Text = "No recent sites"
                Return
            End If
        Catch Err1 As Exception
            Console.WriteLine("Cannot open recent files registry key:\n" & Err1.ToString)
            Return
        End Try

        Try
            ' Runs again after any removal, because RemoveRecentFile renumbers the values and the
            ' positions read so far no longer match the registry.
            Do While blRefresh
                blRefresh = False
                KeyValues = OpenKeyInstance.GetValueNames
                RegKeyPosition = 0
                ' Walks a snapshot of the value names. After a removal, later names in this pass
                ' may point at renumbered values, but the next pass starts again from slot 0 and
                ' overwrites them.
                For Each KeyPosition In KeyValues
                    RegKeyText = OpenKeyInstance.GetValue(KeyPosition, Nothing)
                    If RegKeyText Is Nothing Then Continue For

                    ' For "C:\a.cfg;Site A", IndexOf gives 8, so the path is "C:\a.cfg" and the
                    ' title is "Site A".
                    FilePath = fnRemoveFileMenuText(RegKeyText)
                    FileTitle = fnRemoveFileNameAndPath(RegKeyText)

                    If File.Exists(FilePath) Then
                        ParentPanelItem.Controls("SiteFile" & RegKeyPosition).Text = GetTruncatedFilename(FilePath, EasyStart.MaxFilenameDisplayLength, False)
                        ' Tag keeps the full path, while Text may be shortened for display.
                        ParentPanelItem.Controls("SiteFile" & RegKeyPosition).Tag = FilePath
                        ParentPanelItem.Controls("SiteFriendly" & RegKeyPosition).Text = Mid(FileTitle, 1, EasyStart.MaxFilenameDisplayLength)
                        RegKeyPosition += 1

                        ' After slot 4 is filled, the position becomes 5, which is greater than 4,
                        ' so no SiteFile5 control is ever addressed.
                        If RegKeyPosition > MaximumFileHistory Then Exit For

                        'Else if the File doesn't exist, trigger it's removal
                    Else
                        ' A value with no ";" yields an empty path, which File.Exists reports as
                        ' missing, so that value is purged here too.
                        RemoveRecentFile(KeyPosition)
                        blRefresh = True
                    End If
                Next
                ' Reached when no stored file exists, including when every value was purged in
                ' earlier passes.
                If RegKeyPosition = 0 Then
                    ParentPanelItem.Controls("SiteFile0").Text = "There are no recent sites to display."
                End If
            Loop
        Catch
            'Suppress Risky Exceptions
        Finally
            ' Closes the key on every path after a successful open, including when the Catch above
            ' suppresses an exception.
            OpenKeyInstance.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the value list without the named entry. Only values "0", "1", ... read in order up
    ''' to the first gap are kept, and every other value under the key is deleted.
    ''' </summary>
    Sub RemoveRecentFile(RegKeyPosition As String)
        'Removes the specified keys and re-alphabetizes the remaining
        Dim CurrentValue As String
        Dim KeyPosition As String
        Dim LooperCounter As Integer

        Try
            ' CreateSubKey opens the key, or creates it if it is absent, with write access.
            Dim OpenKeyInstance = Registry.CurrentUser.CreateSubKey(SubKeyName, RegistryKeyPermissionCheck.ReadWriteSubTree)
            Dim ValidTrackedKeys As Integer = 0
            Dim CurrentKeyPosition As Integer = 0
            Dim MaxLooper As Integer = 0
            ' Holds up to seven entries. At most five are filled, because reading covers indexes 0
            ' to MaximumFileHistory.
            Dim TrackedKeys(MaximumFileHistory + 2) As String
            'Save off each key that is not flagged for deletion (the caller will delete)

            For LooperCounter = 0 To MaximumFileHistory
                CurrentValue = OpenKeyInstance.GetValue(LooperCounter.ToString)
                If CurrentValue Is Nothing Then Exit For 'This is the terminating key with no remaining value
                ' The entry to drop is compared by its value name, as a string.
                If LooperCounter.ToString <> RegKeyPosition Then
                    TrackedKeys(ValidTrackedKeys) = OpenKeyInstance.GetValue(LooperCounter.ToString)
                    ValidTrackedKeys += 1
                    MaxLooper = ValidTrackedKeys
                End If
            Next
            Try
                'Delete the current registry key values (open sites and friendly names)
                If Not OpenKeyInstance Is Nothing Then
                    ' Every value is deleted, including ones the copy loop never read, before the
                    ' compacted list is written back.
                    Dim KeyValues() As String = OpenKeyInstance.GetValueNames
                    For Each KeyPosition In KeyValues
                        OpenKeyInstance.DeleteValue(KeyPosition, True)
                    Next
                End If

            Catch err1 As Exception
                Console.WriteLine(err1.ToString)
            End Try

            'Save off the updated registry key values (open sites and friendly names)
            For LooperCounter = 0 To MaxLooper - 1
                OpenKeyInstance.SetValue(LooperCounter.ToString, TrackedKeys(LooperCounter))
            Next
            OpenKeyInstance.Close()

        Catch err1 As Exception
            Console.WriteLine(err1.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The panel must be stored before the refresh runs, because the refresh reads and writes its
    ''' controls.
    ''' </summary>
    Public Sub New(ByVal ParentPanel As Panel, ByVal RegKey As String)
        ParentPanelItem = ParentPanel
        InitialSitesVisibleCount = 0
        ' Counts the SiteFile controls that were visible with text before this manager touched the
        ' panel.
        For Each objControl As Control In ParentPanel.Controls
            If ((Left(objControl.Name.ToString, 8) = "SiteFile") AndAlso ((objControl.Text <> "") And objControl.Visible = True)) Then InitialSitesVisibleCount += 1
        Next

        OnRecentFileClick = OnRecentFileClick
        SubKeyName = RegKey & "\\MRU"
        ' Fills the panel straight away, so a new instance already shows the current list.
        _refreshRecentFilesMenu()
    End Sub

    ''' <summary>
    ''' Returns the text after the first ";". Mid is 1-based, so IndexOf + 2 is the first character
    ''' after the separator. With no ";", IndexOf is -1 and the whole string is returned. A Nothing
    ''' input throws and returns "".
    ''' </summary>
    Friend Function fnRemoveFileNameAndPath(ByVal RegKeyText As String) As String
        Dim TempSeperatorPos As Integer
        Try
            TempSeperatorPos = RegKeyText.IndexOf(";")
            fnRemoveFileNameAndPath = Mid(RegKeyText, TempSeperatorPos + 2)
        Catch
            Return ("")
        End Try
        Return (fnRemoveFileNameAndPath)
    End Function

    ''' <summary>
    ''' Returns the text before the first ";". With no ";", Mid is given a length of -1 and throws,
    ''' so the result is "". A Nothing input also returns "".
    ''' </summary>
    Friend Function fnRemoveFileMenuText(ByVal RegKeyText As String) As String
        Dim TempSeperatorPos As Integer
        Try
            TempSeperatorPos = RegKeyText.IndexOf(";")
            fnRemoveFileMenuText = Mid(RegKeyText, 1, TempSeperatorPos)
        Catch
            Return ("")
        End Try
        Return (fnRemoveFileMenuText)
    End Function

    ''' <summary>
    ''' Takes the second character of FileMenuText as the slot digit, so "L3" reads value "3". A
    ''' non-digit there makes Convert throw, and the function returns "".
    ''' </summary>
    Function fnGetFileNameAndPathFromRegistry(ByVal FileMenuText As String) As String
        Dim RegkeyValueNum As Integer
        Dim OpenKeyInstance As RegistryKey
        Dim RegKeyText As String

        'Proposed alg on how to identify the filenames
        'Array for file history
        'X,y(empty value)
        '0,activefile path
        '1,1 file ago path
        '2,2 files ago path

        'FileMenuText store the number of the previous file in filename button ex: lastsave0 contains 0 previous file ago

        'remove the last save string and only return 0,1 or 2 save ago

        Try
            'Need to be converted to numeric otherwise RegkeyValueNum pass as string ex: "0"
            'in registry the 0 file is stored as number 0.
            RegkeyValueNum = Convert.ToInt16(Mid(FileMenuText, 2, 1))
            ' Opened read-only. A missing key returns "".
            OpenKeyInstance = Registry.CurrentUser.OpenSubKey(SubKeyName, False)
            If OpenKeyInstance Is Nothing Then Return ("")
        Catch Err1 As Exception
            Console.WriteLine("Cannot open recent files registry key:\n" & Err1.ToString)
            Return ("")
        End Try

        Try
            ' A value name with no stored entry gives Nothing, which fnRemoveFileMenuText turns
            ' into "".
            RegKeyText = fnRemoveFileMenuText(OpenKeyInstance.GetValue(CStr(RegkeyValueNum), Nothing))
        Catch
            Return ("")
        Finally
            ' The key is closed whether the lookup succeeds or fails.
            OpenKeyInstance.Close()
        End Try

        Return (RegKeyText)
    End Function
End Class
