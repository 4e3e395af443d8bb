''' <summary>
''' Reads and writes registry values that decide whether an extended mode is on, and shows extra
''' form controls and settings once it is; several actions are stubs that only show a message box.
''' CheckRAndDModeRegKey sets the shared RAndDModeEnabled flag from one registry value and otherwise
''' falls back to a one-time value, which the About-icon click handler writes or deletes.
''' EnableFactoryExtraFeatures changes controls on fclsMain and loads the passcode that
''' SetFactoryPasscode saves. StartMemView queues a write request unless the connection type rules
''' it out. CheckForEntirelyFFFF counts received payloads made only of 0xFFFF words.
''' </summary>
Module mFactory

    Friend AttackingACC As Boolean = False

    ''' <summary>
    ''' Registry value names. Each is passed to the registry helpers with an empty string as the
    ''' last argument.
    ''' </summary>
    Private Const RegRDMode As String = "AlexAndSamCuttingCode"
    Private Const RegOneTimeRAndDMode As String = "OneTimeRAndDMode"
    Private Const RegFactoryPasscode As String = "AlwaysUsePasscode"
    Friend Const RegArvioDebugMode As String = "DebugModeOverArvio"

    Friend Sub CheckRAndDModeRegKey()
        ' Starts off, so any path below that sets nothing leaves the mode disabled.
        RAndDModeEnabled = False
        ' A missing value reads as the default 2 and falls into Case Else. A stored 0 forces the
        ' mode off and a stored 1 forces it on, and either way the one-time value is then ignored.
        Select Case GetRegistryValueDWord(RegRDMode, 2, "") 'this string is just whats used, may be some significance, may not be
            Case 0
                RAndDModeEnabled = False
            Case 1
                RAndDModeEnabled = True
            Case Else
                ' The one-time value counts only when no site, config or quick-view file was found
                ' on the command line, so a launch with any of those ignores it.
                If (FoundCLI_SiteFile = False And FoundCLI_ConfigFile = False And FoundCLI_QuickView = False) Then
                    Dim TempInt As Integer = GetRegistryValueDWord(RegOneTimeRAndDMode, 0, "")
                    If TempInt = 1 Then
                        RAndDModeEnabled = True
                        OneTimeRAndDMode = True
                    End If
                End If
        End Select

    End Sub

    Friend Sub EnablePowerControlMode()
        MsgBox("This function is not compiled in!")
    End Sub

    Friend Sub DisablePowerControlMode()
        MsgBox("This function is not compiled in!")
    End Sub

    Friend Sub StartMemView()

        Dim PerformMemoryDump As Boolean = True

        ' Only these two connection types depend on the debug registry value being exactly 1. All
        ' other types go ahead.
        Select Case GetCurrentConnectionType()
            Case enConnectionType.SelectLive, enConnectionType.Arvio
                If GetRegistryValueDWord(RegArvioDebugMode, 0, "") <> 1 Then
                    PerformMemoryDump = False
                End If
        End Select

        If PerformMemoryDump = False Then
            ' The checkbox is unticked so the form does not show the refused feature as on.
            fclsMain.cbUseDebugMemory.Checked = False
            msgboxOnNewThread.show("This feature is not avaiable for this connection type.", MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        RAndDDebugReadIsActive = False

        ' Appends one write request holding a single 16-bit word to the end of the shared TXBuffer
        ' queue. It is not sent at once.
        TXBuffer.AddWriteRequestToEnd(&HA003, New System.UInt16() {&HF00D}, enFrom.Write_EnableRandDReadDebug)

    End Sub

    Friend Sub EnableFactoryExtraFeatures()

        With fclsMain

            ' Replaces the shared list of rates offered for direct or USB connections with these
            ' ten values.
            ValidBaudRatesForDirectOrUSB = {57600, &H1C200, &H1F400, &H38400,
                 &H2580, &H960, &H4B0, &H12C0, &H4B00, &H9600}

            ' A missing value gives 2. Setting a NumericUpDown Value outside its Minimum and
            ' Maximum throws, so a stored value out of the control's range fails here.
            DecimalPlacesInRDMode = GetRegistryValueDWord("DisplayDecimalsForPowerReadings", 2, "")
            .nudDecimalPlacesInRDMode.Value = DecimalPlacesInRDMode

            ' Keep the label text in step if this range changes.
            .nudResyncDelay.Minimum = 1
            .nudResyncDelay.Maximum = 600
            .lblResyncDelayRange.Text = "[1 - 600 s]"

            ' Items.AddRange appends, so calling this method twice lists both entries twice in
            ' each combo box.
            .cbKacoPort_L2.Items.AddRange(New Object() {"Fronius Symo", "SelectSun"})
            .cbKacoPort_L3.Items.AddRange(New Object() {"Fronius Symo", "SelectSun"})


            .chkDoNotLogin.Visible = True

            fclsMain.gbSiteMultiFactory.Visible = True

            ' Runs after the controls are set up so that a saved passcode fills the passcode
            ' checkbox and number box.
            GetFactoryPasscode()

            .lblAcSourcePower.Visible = True
            .tbAcSourcePower.Visible = True
            .lblAcSourceReactivePower.Visible = True
            .tbAcSourceReactivePower.Visible = True

            .lblCapacitorLifeConsumedFilter.Visible = True
            .tbCapacitorLifeConsumedFilter.Visible = True

            .lblLoadVoltsHighFrequencyRipple.Visible = True
            .tbLoadVoltsHighFrequencyRipple.Visible = True

            .lblACInverterRmsVolts_Tech.Visible = True
            .tbACInverterRmsVolts_Tech.Visible = True
            .lblCpuLoad.Visible = True
            .tbCpuLoad.Visible = True

        End With

    End Sub


    'These functions both relate to the one time entering of a password which makes disabled layouts available 
    Friend Sub picbAboutProgIcon_Click(ByVal form As Form, ByVal lblVersion As Label, ByVal sender As Object, ByVal e As System.EventArgs)

        ' All three of Shift, Ctrl and Alt must be held and nothing more. Ctrl+Alt alone, or Shift
        ' alone, takes the Else branch and removes the one-time value.
        If Control.ModifierKeys = (Keys.Shift Or Keys.Control Or Keys.Alt) Then

            ' The trailing period in the title is the only visible sign that the one-time mode was
            ' armed.
            form.Text = "About SP LINK."
            EnableOneTimeRandDMode()

        Else

            form.Text = "About SP LINK"
            DisbleOneTimeRandDMode()
            DoNotDeleteOneTimeRAndDMode = False

        End If

    End Sub

    Friend Sub EnableOneTimeRandDMode()

        ' Also sets the help-on-startup flag, and marks the one-time value as one to keep.
        SetRegistryValue(RegOneTimeRAndDMode, 1, "")
        SetRegistryValue("DisplayHelpOnStartUp", 1, "")
        DoNotDeleteOneTimeRAndDMode = True

    End Sub

    Friend Sub DisbleOneTimeRandDMode()

        DeleteRegistryValue(RegOneTimeRAndDMode, "")

    End Sub

    Friend Function CheckOneTimeRandDModePassword(ByVal password As String) As Boolean

        ' The input is lower-cased, so letter case does not matter. A Nothing password throws on
        ' ToLower.
        If password.ToLower = "showtheunreleasedfeatures" Then
            Return True
        Else
            Return False
        End If

    End Function

    Friend Sub GetFactoryPasscode()

        ' A missing value gives 0. Only positive values are loaded, so 0 or a negative value
        ' leaves the controls unchanged.
        Dim passcode As Integer = GetRegistryValueDWord(RegFactoryPasscode, 0, "")
        If passcode > 0 Then
            fclsMain.chkFactoryPasscode.Checked = True
            fclsMain.nudFactoryPasscode.Value = passcode
        End If

    End Sub

    Friend Sub SetFactoryPasscode()

        ' An unticked box deletes the value, so a later GetFactoryPasscode reads the default 0 and
        ' loads nothing.
        If fclsMain.chkFactoryPasscode.Checked Then
            SetRegistryDWORD(RegFactoryPasscode, CInt(fclsMain.nudFactoryPasscode.Value), "")
        Else
            DeleteRegistryValue(RegFactoryPasscode, "")
        End If

    End Sub

    Friend Sub YapThatFool()

        MsgBox("This function is not compiled in!")

    End Sub

    Friend Sub ResetACC()

        MsgBox("This function is not compiled in!")

    End Sub

    Friend Sub ReturnACCtoZero()

        MsgBox("This function is not compiled in!")

    End Sub

    Friend Sub CheckForEntirelyFFFF(ByVal ValueArray() As UShort, Optional ByVal Source As String = "")

        ' Nothing, or fewer than two words, returns without counting.
        If ValueArray Is Nothing Then Exit Sub

        If ValueArray.Length < 2 Then Exit Sub

        ' Checks the first two words first so that most payloads skip the full scan.
        If ValueArray(0) = &HFFFFUS And ValueArray(1) = &HFFFFUS Then

            Dim FFFF As Boolean = True
            For Ctr As Integer = 0 To ValueArray.Length - 1
                If ValueArray(Ctr) <> &HFFFFUS Then
                    FFFF = False
                End If
            Next

            If FFFF = True Then
                Dim Txt As String = "DataReceived: Payload is all FFFF"
                If Source <> "" Then Txt &= ", Source = " & Source
                fclsCommunicationsSystemPerformance.AddMessage(Txt)
                ' The counter text is parsed with CInt, incremented and written back, so it must
                ' hold a number. For example, "4" becomes "5".
                fclsCommunicationsSystemPerformance.tbPacketsFF.Text = CInt(fclsCommunicationsSystemPerformance.tbPacketsFF.Text) + 1
            End If

        End If

    End Sub

End Module
