''' <summary>
''' Reads, writes and deletes per-user settings under the HKEY_CURRENT_USER key named by
''' RegistryPathUser, optionally in a child subkey, and defines the value names the rest of the
''' program passes in. Each routine opens the key afresh and swallows every exception. Reads
''' therefore fall back to the caller's default, and a failed write or delete leaves the registry as
''' it was without telling the caller. The write routines create the key when it is absent, while
''' the read and delete routines do nothing in that case.
''' </summary>
Module mRegistry


    ''' <summary>
    ''' These are the value names stored under the settings key. Several constants differ from the
    ''' text they store, such as RegPowerDecimals writing DisplayDecimalsForPowerReadings, so search
    ''' by the string when tracing an existing registry entry.
    ''' </summary>
    Friend Const RegDisplayHelpOnStartUp As String = "DisplayHelpOnStartUp"
    Friend Const RegDoNotDisplayHelpReminder As String = "DoNotDisplayHelpReminder"

    Friend Const RegDisableAutomaticUpdateCheck As String = "DisableAutomaticUpdateCheck"
    Friend Const RegCurrentSite As String = "CurrentSite"
    Friend Const RegCurrentRoot As String = "CurrentRoot"
    Friend Const RegSiteRoot As String = "SiteRoot"
    Friend Const RegCurrentConfig As String = "CurrentConfig"
    Friend Const RegAutoDisconnect As String = "AutoDisconnect"
    Friend Const RegDisableEasyStartGuide As String = "DisableEasyStartGuide"
    Friend Const RegDisconectOnDownloadCompletion As String = "DisconectOnDownloadCompletion"
    Friend Const RegDisplayDataInAmperes As String = "DisplayDataInAmperes"
    Friend Const RegPowerDecimals As String = "DisplayDecimalsForPowerReadings"
    Friend Const RegDisplayUnreleasedBatteries As String = "DisplayUnreleasedBatteries"

    Friend Const RegAllowPhaseFollowers As String = "AllowAMPPhaseFollowers"
    Friend Const RegAllowPhaseConverter As String = "AllowAMPPhaseConverter"
    Friend Const RegAllowAMPModelDiversity As String = "AllowAMPModelDiversity"
    Friend Const RegAllowMPPT As String = "AllowManagedDcCoupling"
    Friend Const RegAllowSelectLive As String = "AllowSelectLive"

    Friend Const RegConvertConfigBackwards As String = "ConvertConfigBackwards"

    Friend Const RegAlwaysAllowSystemScheduler As String = "AlwaysAllowSystemScheduler"
    Friend Const RegLastPasscodeTimeout As String = "LastPasscodeTimeout"
    Friend Const RegIPScanDelay As String = "IPScanWaitTime"

    Friend Const RegLoadLastSiteOnStartup As String = "LoadLastSiteOnStartup"
    Friend Const RegDisableHighlight As String = "DisableConfigHighlights"

    Friend Const RegMaxRoundTripWaitDirect As String = "MaxRoundTripWaitDirect"
    Friend Const RegMaxRoundTripWaitUSB As String = "MaxRoundTripWaitUSB"
    Friend Const RegMaxRoundTripWaitModem As String = "MaxRoundTripWaitModem"
    Friend Const RegMaxRoundTripWaitNetwork As String = "MaxRoundTripWaitNetwork"
    Friend Const RegMaxRoundTripWaitSelectLive As String = "MaxRoundTripWaitSelectLive"
    Friend Const RegMaxRoundTripWaitWireless As String = "MaxRoundTripWaitWireless"
    Friend Const RegMaxRoundTripWaitProxy As String = "MaxRoundTripWaitArvioProxy"

    Friend Const RegAllowNativeUSB As String = "AllowNativeUSB"
    Friend Const RegAllowArvioProxy As String = "AllowArvioProxy"
    Friend Const RegArvioProxyAddress As String = "ArvioProxyAddress"
    Friend Const RegArvioProxyPort As String = "ArvioProxyPort"
    Friend Const RegArvioDownloadConfiguration As String = "ArvioDownloadConfiguration"

    Friend Const RegSubkeyWindowState As String = "WindowState"
    Friend Const RegAllowHighSpeedComms As String = "EnableFastComms"
    Friend Const RegNoPing As String = "DoNotPing"

    Friend Const RegRefreshRate As String = "RefreshRate"

    Friend Const RegDisplayCommsPerformanceWindow As String = "DisplayCommsPerformanceWindow"
    Friend Const RegSampleReadingsByWallTime As String = "SampleReadingsByWallTime"


#Region "Registry Functions"

    ''' <summary>
    ''' GetValue yields DefaultRegValue when the value is missing, and CInt converts whatever is
    ''' stored. If the stored data cannot convert, for example the string "abc", CInt throws and the
    ''' catch leaves result at the default.
    ''' </summary>
    Friend Function GetRegistryValueDWord(ByVal RegName As String, ByVal DefaultRegValue As Integer, Optional ByVal Subkey As String = "") As Integer
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey
        Dim result As Integer

        result = DefaultRegValue
        ' Visual Basic strings have no escapes, so this joins the subkey with two backslash
        ' characters. Every routine except DeleteRegistrySubkey repeats the same join, so reads
        ' and writes given the same Subkey reach the same key.
        If Subkey <> "" Then Subkey = "\\" & Subkey
        Try
            ' The key is opened read-only, so a missing key returns Nothing rather than being
            ' created, and the default is returned.
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey)

            If CurrentUserKey IsNot Nothing Then
                result = CInt(CurrentUserKey.GetValue(RegName, DefaultRegValue))
                CurrentUserKey.Close()
            End If

            CurrentUserKey = Nothing

        Catch ex As Exception
            ' If anything goes wrong with accessing the registry then just return
            ' the default value
        End Try

        Return result

    End Function

    ''' <summary>
    ''' This does the same lookup as GetRegistryValueDWord, but CStr turns a stored number into its
    ''' text, so a DWORD 5 comes back as "5".
    ''' </summary>
    Friend Function GetRegistryValueString(ByVal RegName As String, ByVal DefaultRegValue As String, Optional ByVal Subkey As String = "") As String
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey
        Dim Result As String

        Result = DefaultRegValue
        If Subkey <> "" Then Subkey = "\\" & Subkey

        Try
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey)

            If CurrentUserKey IsNot Nothing Then
                Result = CStr(CurrentUserKey.GetValue(RegName, DefaultRegValue))
                CurrentUserKey.Close()
            End If

            CurrentUserKey = Nothing

        Catch ex As Exception
            ' If anything goes wrong with accessing the registry then just return
            ' the default value
        End Try

        Return Result

    End Function

    ''' <summary>
    ''' Opens the key writable, or creates it with any missing parents when absent. SetValue given
    ''' an Integer stores a DWORD, so the value reads back through GetRegistryValueDWord.
    ''' </summary>
    Friend Sub SetRegistryDWORD(ByVal RegName As String, ByVal RegValue As Integer, Optional ByVal Subkey As String = "")
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey

        If Subkey <> "" Then Subkey = "\\" & Subkey

        Try
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey, True)

            If CurrentUserKey Is Nothing Then
                CurrentUserKey = My.Computer.Registry.CurrentUser.CreateSubKey(RegistryPathUser & Subkey)
            End If

            If CurrentUserKey IsNot Nothing Then
                CurrentUserKey.SetValue(RegName, RegValue)
            End If

            CurrentUserKey.Close()

        Catch ex As Exception
            ' Do not set a registry value if an error occurs
        End Try

    End Sub

    ''' <summary>
    ''' Works like SetRegistryDWORD but takes any object, and the registry value kind is inferred
    ''' from its runtime type, so a String is stored as text and an Integer as a DWORD.
    ''' </summary>
    Friend Sub SetRegistryValue(ByVal RegName As String, ByVal RegValue As Object, Optional ByVal Subkey As String = "")
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey

        If Subkey <> "" Then Subkey = "\\" & Subkey

        Try
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey, True)

            If CurrentUserKey Is Nothing Then
                CurrentUserKey = My.Computer.Registry.CurrentUser.CreateSubKey(RegistryPathUser & Subkey)
            End If

            If CurrentUserKey IsNot Nothing Then
                CurrentUserKey.SetValue(RegName, RegValue)
            End If

            CurrentUserKey.Close()

        Catch ex As Exception
            ' Do not set a registry value if an error occurs
        End Try

    End Sub

    ''' <summary>
    ''' DeleteValue is called with throwOnMissingValue False, so deleting a name that does not exist
    ''' is not an error. If the key itself is missing, nothing is deleted.
    ''' </summary>
    Friend Sub DeleteRegistryValue(ByVal RegName As String, Optional ByVal Subkey As String = "")
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey

        If Subkey <> "" Then Subkey = "\\" & Subkey

        Try
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey, True)

            If CurrentUserKey IsNot Nothing Then
                CurrentUserKey.DeleteValue(RegName, False)
            End If

            CurrentUserKey.Close()

        Catch ex As Exception
            ' Do not delete a registry value if an error occurs
        End Try

    End Sub

    ''' <summary>
    ''' Subkey is appended here without the separator the other routines add, so a caller naming a
    ''' parent must supply its own leading separator. DeleteSubKey only removes a subkey with no
    ''' child subkeys; otherwise it throws and the catch leaves it in place. A missing subkey is
    ''' ignored because throwOnMissingSubKey is False.
    ''' </summary>
    Friend Sub DeleteRegistrySubkey(ByVal SubkeyToDelete As String, Optional ByVal Subkey As String = "")
        Dim CurrentUserKey As Microsoft.Win32.RegistryKey

        Try
            CurrentUserKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser & Subkey, True)

            If CurrentUserKey IsNot Nothing Then
                CurrentUserKey.DeleteSubKey(SubkeyToDelete, False)
            End If

            CurrentUserKey.Close()

        Catch ex As Exception
            ' Do not delete a registry subkey if an error occurs
        End Try

    End Sub

#End Region


End Module
