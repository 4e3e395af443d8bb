' Handles the settings-tab feature switches, the R&D debug memory viewer, saving and restoring tab
' selections, and the check for a newer release. Registry DWORD flags decide which optional
' multi-phase, DC-coupling and Select.live controls stay visible. The debug viewer shares its
' state through module flags: DebugReadMemory queues one read through TXBuffer and sets
' RAndDDebugReadIsActive, and UpdateDebugDisplay renders the words it is given and then clears
' that flag so the next read can be queued. GetLatestBuildFromWeb fills LatestWebBuild,
' LatestWebRecommendation and LatestWebChanges, and CompareLatestWebBuild reads them to decide
' whether to offer the update dialog.
Option Explicit On

Imports System.IO
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Win32

Partial Class fclsMain
    Inherits System.Windows.Forms.Form

#Region "Settings Tab Button Handlers"
    ''' <summary>
    ''' Each Allow flag is ORed with its registry value, so the registry can only turn a feature on
    ''' and never clears a flag that is already True; only a stored value of 1 enables it.
    ''' </summary>
    Sub ShowOrHideUnreleasedAMPFeatures()
        'only show advanced funtionality until we get AMP 2.0 validated
        AllowPhaseFollowers = AllowPhaseFollowers Or (mRegistry.GetRegistryValueDWord("AllowAMPPhaseFollowers", 0) = 1)

        ' The converter and Select.live flags follow the same OR rule as the follower flag above.
        AllowPhaseConverter = AllowPhaseConverter Or (mRegistry.GetRegistryValueDWord("AllowAMPPhaseConverter", 0) = 1)
        AllowSelectLive = AllowSelectLive Or (mRegistry.GetRegistryValueDWord("AllowSelectLive", 0) = 1)

        If AllowPhaseFollowers = True Then
            lblMultiPhaseControllers.Visible = True
            lblMultiPhaseFollowers.Visible = True
            ListBoxSlaveL1.Visible = True
            ListBoxSlaveL2.Visible = True
            ListBoxSlaveL3.Visible = True
            ListBoxSlaveL4.Visible = True
            cbAdvancedMultiPhaseStructure.InsertItem("Multi Single Phase", 1)
            acismMultiPhaseACISM = New clsACISM_Display(16)
            cbAdvancedMultiPhasePhase_L1.Items.AddRange(New Object() {"Replica 2 L1", "Replica 3 L1"})
            cbAdvancedMultiPhasePhase_L2.Items.AddRange(New Object() {"Replica 2 L2", "Replica 3 L2"})
            cbAdvancedMultiPhasePhase_L3.Items.AddRange(New Object() {"Replica 2 L3", "Replica 3 L3"})
            cbAdvancedMultiPhasePhase_L4.Items.AddRange(New Object() {"Replica 2 Split", "Replica 3 Split"})
            pnlPhaseDisplay.Size = New System.Drawing.Size(294, 21)
            pnlMultiLegend.Location = New System.Drawing.Point(312, 154)
            lblMultiPhaseError.Location = New System.Drawing.Point(309, 188)
        Else
            ' Without follower support the phase panel is narrower and the slave selector is
            ' hidden.
            pnlPhaseDisplay.Size = New System.Drawing.Size(178, 21)
            cbSelectSlave.Visible = False
            ' The legend and error label sit 27 pixels above their base positions, at y 135 and
            ' 169, in place of the row the follower controls would use.
            pnlMultiLegend.Location = New System.Drawing.Point(312, (162 - 27))
            lblMultiPhaseError.Location = New System.Drawing.Point(309, (196 - 27))
        End If
        ' The per-phase master and slave menu items are hidden whichever branch ran above.
        mnuL1Master.Visible = False
        mnuL1Slave1.Visible = False
        mnuL1Slave2.Visible = False
        mnuL1Slave3.Visible = False

        mnuL2Master.Visible = False
        mnuL2Slave1.Visible = False
        mnuL2Slave2.Visible = False
        mnuL2Slave3.Visible = False

        mnuL3Master.Visible = False
        mnuL3Slave1.Visible = False
        mnuL3Slave2.Visible = False
        mnuL3Slave3.Visible = False

        mnuL4Master.Visible = False
        mnuL4Slave1.Visible = False
        mnuL4Slave2.Visible = False
        mnuL4Slave3.Visible = False


        If AllowPhaseConverter = True Then
            ' The index passed is Count - 1, the position of the current last entry.
            cbAdvancedMultiPhaseStructure.InsertItem("Three Phase + Split",
                                                     cbAdvancedMultiPhaseStructure.Items.Count - 1)
        End If
        ' Unlike the Allow flags, Include_MPPT is assigned outright, so the registry value alone
        ' decides it on every call.
        Include_MPPT = (mRegistry.GetRegistryValueDWord("AllowManagedDcCoupling", 0) = 1)
        If Include_MPPT = False Then
            gbMpptID.Visible = False
            gbNow_DcSolar.Visible = False

            ' Move the kaco mode option to the correct location as there is no DC coupling options
            If Not RAndDModeEnabled Then
                ' In R&D mode the DC coupling group stays visible, so the Kaco mode group is only
                ' moved into its place when that group is hidden.
                gbDcCoupling.Visible = False
                gbKacoMode.Location = gbDcCoupling.Location
            End If
        End If
        If mGLOBALS.AllowSelectLive = False Then
            cbConnectionType.RemoveItem("Select.live")
            lblSelectLiveUsername.Visible = False
            lblSelectLiveUsernameAsterisk.Visible = False
            tbSelectLiveUsername.Visible = False
            lblSelectLivePassword.Visible = False
            lblSelectLivePasswordAsterisk.Visible = False
            tbSelectLivePassword.Visible = False
        End If
    End Sub

    Private Sub btnCommsSystemPerformanceLaunch_Click(sender As System.Object, e As System.EventArgs) Handles btnCommsSystemPerformanceLaunch.Click
        fclsCommunicationsSystemPerformance.Show()
    End Sub

    Private Sub btnEnablePowerControlMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnablePowerControlMode.Click
        mFactory.EnablePowerControlMode()
    End Sub

    Private Sub btnDisablePowerControlMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDisablePowerControlMode.Click
        mFactory.DisablePowerControlMode()
    End Sub

    ''' <summary>
    ''' The handler takes no arguments, so one method can serve both the checkbox and the numeric
    ''' control. The ProgramHasStarted check skips the passcode call for value changes made while
    ''' the form is still being set up.
    ''' </summary>
    Private Sub chkFactoryPasscode_CheckedChanged() Handles chkFactoryPasscode.CheckedChanged, nudFactoryPasscode.ValueChanged
        If ProgramHasStarted = True Then
            mFactory.SetFactoryPasscode()
        End If
    End Sub
#End Region

#Region "RandD Debug Read"

    ''' <summary>
    ''' Parses an address typed as decimal or with a 0x/0X prefix. For hex text the first two
    ''' characters are dropped and "&amp;H" is added so CInt reads it as hex. For example "0x1E0000"
    ''' becomes "&amp;H1E0000", which gives 1966080. Empty text shows a warning and returns 0. A
    ''' bare "0x" is treated as "0x0", and text CInt cannot parse shows a message and also returns
    ''' 0.
    ''' </summary>
    Public Function ConvertAddresstoInteger(ByVal str As String) As Integer
        Dim temp As Integer = 0
        Dim tempstring As String = ""
        Dim IsHex As Boolean = False
        If str.Length < 1 Then
            str = "0x0"
            IsHex = True
            MsgBox("Please do NOT leave fields blank, as a ZERO will be substituted !!!!")
        ElseIf (str.Contains("0X") Or str.Contains("0x")) = True Then
            If str.Length <= 2 Then
                str = "0x0"
            End If
            IsHex = True
        End If
        Dim temparray(3) As Byte
        Try
            If IsHex = True Then
                tempstring = "&H" & str.Remove(0, 2)
            Else
                tempstring = str
            End If
            temp = CInt(tempstring)

        Catch ex As Exception
            MsgBox("ConvertAddresstoInteger: Decimal or Hex Value is Required: " & str)
            str = "0x0"
        End Try


        Return (temp)
    End Function

    ''' <summary>
    ''' Runs the same parse as ConvertAddresstoInteger but shows no message and only reports
    ''' success. Callers use it as a guard so the conversion's message boxes are not reached for
    ''' text that cannot be parsed.
    ''' </summary>
    Public Function CheckIfCanConvertAddresstoInteger(ByVal str As String) As Boolean
        Dim temp As Integer = 0
        Dim tempstring As String = ""
        Dim IsHex As Boolean = False
        If str.Length < 1 Then
            str = "0x0"
            IsHex = True
            Return False
        End If
        If (str.Contains("0X") Or str.Contains("0x")) = True Then
            If str.Length <= 2 Then
                str = "0x0"
            End If
            IsHex = True
        End If
        Dim temparray(3) As Byte
        Try
            If IsHex = True Then
                tempstring = "&H" & str.Remove(0, 2)
            Else
                tempstring = str
            End If
            temp = CInt(tempstring)

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Unchecking clears RAndDDebugReadIsEnabled, and DebugReadMemory then stops queuing reads.
    ''' </summary>
    Private Sub cbUseDebugMemory_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbUseDebugMemory.CheckedChanged

        btnDebugWrite.Enabled = cbUseDebugMemory.Checked
        If cbUseDebugMemory.Checked Then
            mFactory.StartMemView()
        Else
            RAndDDebugReadIsEnabled = False
        End If

    End Sub
    Private Sub btnDebugWrite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDebugWrite.Click
        If cbUseDebugMemory.Checked = True Then
            ' Clearing the active flag and setting the enabled flag leaves the read loop free to
            ' queue its next request after this write.
            RAndDDebugReadIsActive = False 'stop write
            RAndDDebugReadIsEnabled = True
            Dim tempstring As String
            Dim tempToWrite(0) As UShort
            Try
                tempstring = tbWriteData.Text
                ' A minus sign sends the text through CShort and a 16-bit signed-to-unsigned
                ' conversion, and hex text gets the "&H" prefix. Storing the CUInt result into the
                ' UShort array raises an overflow for values above 65535, and the Catch below
                ' handles it.
                If tbWriteData.Text.Contains("-") Then
                    tempstring = CStr(fnConvert16bitSignedToUnsigned(CShort(tempstring)))
                ElseIf (tbWriteData.Text.Contains("0X") Or tbWriteData.Text.Contains("0x")) = True Then
                    tempstring = "&H" & tempstring.Remove(0, 2)
                End If
                tempToWrite(0) = CUInt(tempstring)
                ' If the address text cannot be parsed, nothing is queued and no message is shown.
                If CheckIfCanConvertAddresstoInteger(tbWriteAddress.Text) Then
                    Dim tempaddress As Integer = ConvertAddresstoInteger(tbWriteAddress.Text)
                    TXBuffer.AddWriteRequestToEnd(tempaddress, tempToWrite, enFrom.Write_EnableRandDReadDebug)
                End If
            Catch ex As Exception
                MsgBox("Please Enter Value in Format : 0x" & vbNewLine & ex.ToString)
                ' Any failure, including a bad data value, resets the address box to its default.
                tbWriteAddress.Text = "0x1E0000"
            End Try
        End If
    End Sub
#End Region
#Region " Tab change and Memory "

    Private Sub nudDecimalPlacesInRDMode_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDecimalPlacesInRDMode.ValueChanged
        DecimalPlacesInRDMode = CInt(nudDecimalPlacesInRDMode.Value)
        ' The registry is only written once ProgramHasStarted is set, so values loaded into the
        ' control at startup are not written back.
        If ProgramHasStarted Then
            mRegistry.SetRegistryDWORD("DisplayDecimalsForPowerReadings", DecimalPlacesInRDMode)
        End If
    End Sub

    Private Sub nudFactoryIOSS_Run_Hours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudFactoryIOSS_Run_Hours.ValueChanged
        InverterRunHoursForInstallerOnlyServiceSettings = CSng(nudFactoryIOSS_Run_Hours.Value)
    End Sub

    ''' <summary>
    ''' Any edit unchecks cbUseDebugMemory, which stops further debug reads. DebugAddressString only
    ''' takes text that parses, so after an invalid edit the last valid address is kept. Setting
    ''' Checked to False when it is already False raises no CheckedChanged event.
    ''' </summary>
    Private Sub tbStartAddress_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStartAddress.TextChanged
        If CheckIfCanConvertAddresstoInteger(CStr(tbStartAddress.Text)) Then
            DebugAddressString = tbStartAddress.Text
        Else
            cbUseDebugMemory.Checked = False
        End If
        cbUseDebugMemory.Checked = False 'reset debug read
    End Sub


    Private Sub DebugReadMemory()
        ' A read is queued only when reads are enabled and none is outstanding. Setting the active
        ' flag at once blocks further requests until UpdateDebugDisplay clears it.
        If (RAndDDebugReadIsActive = False) And (RAndDDebugReadIsEnabled = True) Then
            RAndDDebugReadIsActive = True
            ' The count passed to TXBuffer is one less than the number of words. For example, 4
            ' blocks of 16 pass 63 and record 64 locations. The product must be between 1 and 256
            ' for CByte to accept the value, and this conversion runs before the Try.
            Dim tempnumberofaddresses As Byte = CByte((nudNumberOfBlocks.Value * (nudAddressPerBlock.Value)) - 1)
            RAndDNumberOfLocationsRead = tempnumberofaddresses + 1
            Dim tempstring As String
            Try
                tempstring = DebugAddressString
                ' With 16 words per block, the start is aligned to a 16-word row. For hex text the
                ' last character is replaced by 0, for example 0x1E0005 becomes 0x1E0000. Decimal
                ' text is rounded down to a multiple of 16. The text box is updated to match.
                If nudAddressPerBlock.Value = 16 Then
                    If (tempstring.Contains("0X") Or tempstring.Contains("0x")) = True Then
                        tempstring = tempstring.Remove(tempstring.Length - 1)
                        tempstring += "0"
                    ElseIf CheckIfCanConvertAddresstoInteger(tempstring) Then
                        tempstring = CStr(ConvertAddresstoInteger(tempstring) And (Not 15))
                    End If
                    ' Writing the text box fires tbStartAddress_TextChanged. That handler stores
                    ' the aligned text in DebugAddressString, which UpdateDebugDisplay later uses
                    ' for row addresses, and it also unchecks cbUseDebugMemory.
                    tbStartAddress.Text = tempstring.ToString
                End If
                If CheckIfCanConvertAddresstoInteger(tempstring) Then
                    Dim tempaddress As Integer = ConvertAddresstoInteger(tempstring)
                    TXBuffer.AddReadRequestToEnd(tempaddress, tempnumberofaddresses, enFrom.Read_RandDReadDebug)
                    ' Re-checking after the request is queued restores the checkbox that the text
                    ' change cleared, which runs its CheckedChanged handler again.
                    cbUseDebugMemory.Checked = True
                End If

            Catch ex As Exception
                MsgBox("Please Enter Value in Format : 0x" & vbNewLine & ex.ToString)
                tbStartAddress.Text = "0x1E0000"
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Builds the memory grid as tab-separated text. A header row shows the low hex digit of each
    ''' column, and each data row starts with its hex address. DataIn must hold at least
    ''' RAndDNumberOfLocationsRead words. Clearing RAndDDebugReadIsActive at the end lets
    ''' DebugReadMemory queue the next read.
    ''' </summary>
    Public Sub UpdateDebugDisplay(ByRef DataIn() As UShort)
        Dim tempstring As String = ""


        Dim StartAddres As Integer
        Try
            If CheckIfCanConvertAddresstoInteger(DebugAddressString) Then
                StartAddres = ConvertAddresstoInteger(DebugAddressString)
            End If
        Catch ex As Exception
            ' If the address cannot be used, rows are numbered from 0.
            StartAddres = 0
        End Try
        ' Keeps only the last hex digit of the start address, a value from 0 to 15.
        Dim AddressEndDigit As Integer = CInt("&H" & Microsoft.VisualBasic.Right(Hex(StartAddres), 1))

        For i As Integer = 0 To CInt(nudAddressPerBlock.Value - 1)

            ' Column labels count on from that digit and wrap. For example, a start ending in 5
            ' with 16 columns gives 5 to F, then 0 to 4, because Right(Hex(16), 1) is "0".
            tempstring += vbTab & Microsoft.VisualBasic.Right(Hex(AddressEndDigit + i), 1)
        Next
        tempstring += vbNewLine
        ' Hex view and single-word reads always show 16-bit words, so the operand-length choice is
        ' locked to word.
        If rbDiaplayDebugInHex.Checked Or (RAndDNumberOfLocationsRead <= 1) Then
            gbOpLength.Enabled = False
            rbDebugWord.Checked = True
        Else
            gbOpLength.Enabled = True
        End If
        For i As Integer = 0 To RAndDNumberOfLocationsRead - 1 Step 1

            ' A new row with its hex address begins every nudAddressPerBlock words.
            If (i Mod nudAddressPerBlock.Value = 0) Then
                tempstring += vbNewLine & Hex(StartAddres + i) & vbTab
            End If
            If rbDiaplayDebugInHex.Checked Then
                tempstring += Hex(DataIn(i)) & vbTab
            End If
            If rbDebugWord.Checked Then
                If rbDiaplayDebugInDecimal.Checked Then
                    tempstring += DataIn(i).ToString & vbTab
                End If
                If rbDisplayDebugInDecimalSigned.Checked Then
                    tempstring += CStr(fnConvert16bitUnsignedToSigned(DataIn(i))) & vbTab
                End If
            End If
            ' Even mode combines words i and i+1 at each even index into one 32-bit value, and odd
            ' slots get only a tab. A tab is added after values shorter than 8 characters so
            ' longer numbers do not push the columns out of line.
            If rbDebugDWordEven.Checked And (RAndDNumberOfLocationsRead > 1) Then
                If ((i Mod 2) = 0) And (i <= (DataIn.Length - 2)) Then
                    Dim tempuint As UInteger = fnConvert2UShortsInto1Uint(DataIn(i), DataIn(i + 1))
                    Dim tempstring2 As String = ""
                    If rbDiaplayDebugInDecimal.Checked Then
                        tempstring2 = tempuint.ToString
                    End If
                    If rbDisplayDebugInDecimalSigned.Checked Then
                        tempstring2 = fnConvertUintegerTointeger(tempuint).ToString
                    End If
                    tempstring += tempstring2
                    If tempstring2.Length < 8 Then
                        tempstring += vbTab
                    End If
                Else
                    tempstring += vbTab
                End If
            End If
            ' Odd mode pairs words starting at odd indexes, so index 0 and every even index get a
            ' tab in place of a value. The last word is left unpaired when no following word
            ' exists.
            If rbDebugDwordOdd.Checked And (RAndDNumberOfLocationsRead > 1) Then
                If (i = 0) Then
                    tempstring += vbTab
                ElseIf ((i Mod 2) = 0) Then
                    tempstring += vbTab

                ElseIf (i <= (DataIn.Length - 2)) Then
                    Dim tempuint As UInteger = CUInt(fnConvert2UShortsInto1Uint(DataIn(i), DataIn(i + 1)).ToString)
                    Dim tempstring2 As String = ""
                    If rbDiaplayDebugInDecimal.Checked Then
                        tempstring2 = tempuint.ToString
                    End If
                    If rbDisplayDebugInDecimalSigned.Checked Then
                        tempstring2 = fnConvertUintegerTointeger(tempuint).ToString
                    End If
                    tempstring += tempstring2
                    If tempstring2.Length < 8 Then
                        tempstring += vbTab
                    End If
                Else
                    tempstring += vbTab
                End If
            End If

        Next

        rtbDebugDataWindow.Text = tempstring
        RAndDDebugReadIsActive = False
    End Sub

#End Region

    ''' <summary>
    ''' Restores the tab selections saved by SaveLastOpenTabToRegistry from the user registry key.
    ''' The default of 100 marks a value that has never been stored.
    ''' </summary>
    Sub CheckLastOpenTabRegKey()
        Try
            Dim regKey As RegistryKey
            regKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser, True)


            If Not regKey Is Nothing Then

                Dim intLastOpenTab = CInt(regKey.GetValue("LastOpenTab", 100))

                ' A stored index beyond the tab count selects the first tab. On the first run 0 is
                ' written so that later starts find a stored value.
                If intLastOpenTab > MainTabControl.TabCount - 1 Then
                    Me.MainTabControl.SelectedIndex = 0
                    If intLastOpenTab = 100 Then
                        'First time running program no stored value, so write in 0.
                        regKey.SetValue("LastOpenTab", 0)
                    End If
                ElseIf ((tabConfig.Parent Is Nothing) Or (tabConfig.Parent IsNot Nothing AndAlso MainTabControl.TabPages("tabConfig").Enabled = False And intLastOpenTab = 1)) Then
                    Me.MainTabControl.SelectTab("tabSite")
                Else
                    Me.MainTabControl.SelectedIndex = intLastOpenTab
                End If

                ' Sub-tabs are fully restored only in R&D mode, when the last site is to be
                ' loaded, or on a non-normal start. Otherwise the Site and main tabs go back to
                ' their first page, which overrides the choice made above, while the other
                ' sub-tabs are still restored. In both branches a failing index ends the Try, so
                ' the remaining controls keep their current tab.
                If (RAndDModeEnabled = True) Or (LoadLastSiteOnStartup = True) Or (NormalSpLinkStart = False) Then
                    Try
                        Me.SiteTabControl.SelectedIndex = CInt(regKey.GetValue("LastSiteTab", 0))
                        Me.tabcontSettings.SelectedIndex = CInt(regKey.GetValue("LastContSettingsTab", 0))
                        Me.tabcontrolACSource.SelectedIndex = CInt(regKey.GetValue("LastControlACSourceTab", 0))
                        Me.tabcontrolSystemSchedule.SelectedIndex = CInt(regKey.GetValue("LastControlSystemScheduleTab", 0))
                        Me.tabcontIO.SelectedIndex = CInt(regKey.GetValue("LastControlIOTab", 0))
                        Me.DataViewTabControl.SelectedIndex = CInt(regKey.GetValue("LastDataViewTab", 0))

                    Catch
                    End Try
                Else
                    Try
                        Me.SiteTabControl.SelectTab(0)
                        Me.MainTabControl.SelectTab(0)
                        Me.tabcontSettings.SelectedIndex = CInt(regKey.GetValue("LastContSettingsTab", 0))
                        Me.tabcontrolACSource.SelectedIndex = CInt(regKey.GetValue("LastControlACSourceTab", 0))
                        Me.tabcontrolSystemSchedule.SelectedIndex = CInt(regKey.GetValue("LastControlSystemScheduleTab", 0))
                        Me.tabcontIO.SelectedIndex = CInt(regKey.GetValue("LastControlIOTab", 0))
                        Me.DataViewTabControl.SelectedIndex = CInt(regKey.GetValue("LastDataViewTab", 0))

                    Catch
                    End Try
                End If
            End If

            If Not regKey Is Nothing Then
                regKey.Close()
            End If
        Catch ex As Exception
            'If we can't do the simple check it's quite likely the Windows user doesn't have permission.
        End Try
    End Sub

    Sub SaveLastOpenTabToRegistry()

        ' Errors are swallowed, so a failure part-way leaves earlier values written and later ones
        ' unchanged.
        Try
            Dim regKey As RegistryKey
            regKey = My.Computer.Registry.CurrentUser.OpenSubKey(RegistryPathUser, True)

            If Not regKey Is Nothing Then

                ' Each tab control's index is stored under the name that CheckLastOpenTabRegKey
                ' reads back.
                regKey.SetValue("LastOpenTab", MainTabControl.SelectedIndex)
                regKey.SetValue("LastSiteTab", SiteTabControl.SelectedIndex)
                regKey.SetValue("LastContSettingsTab", tabcontSettings.SelectedIndex)
                regKey.SetValue("LastControlACSourceTab", tabcontrolACSource.SelectedIndex)
                regKey.SetValue("LastControlSystemScheduleTab", tabcontrolSystemSchedule.SelectedIndex)
                regKey.SetValue("LastControlIOTab", tabcontIO.SelectedIndex)
                regKey.SetValue("LastDataViewTab", DataViewTabControl.SelectedIndex)

                regKey.SetValue("LastACSourceUnits", cbPrimaryMaxPowerUnits.SelectedIndex)
            End If
            regKey.Close()
        Catch ex As Exception

        End Try

    End Sub
#Region "Software Updates"
    Private Sub mnuHelpCheckUpdates_Click(sender As Object, e As EventArgs) Handles mnuHelpCheckUpdates.Click
        ' A manual check fetches the version with a timeout argument of 5000 in place of the
        ' default 2000.
        CompareLatestWebBuild(True)
    End Sub


    Public Sub GetLatestBuildFromWeb(Optional ByVal Timeout As Int16 = 2000)
        ' In R&D mode nothing is fetched, and the stored version fields keep whatever they already
        ' hold.
        If RAndDModeEnabled Then Return
        Dim s As Stream
        Dim wc As WebClient
        Dim sr As StreamReader
        Dim sURL As String
        Dim Result As String
        Dim DotIndex As Short
        Try
            'create the client
            wc = New WebClient(Timeout)
            'access the stream
            sURL = "http://www.vendor.example/software/splink_version.txt?SPLINK=V" & WebCompareSoftwareVersion
            ' The request carries WebCompareSoftwareVersion as a query value. In the reply, the
            ' first line is the version, an optional second line is the rating, and the rest is
            ' change notes.
            s = wc.OpenRead(sURL)
            'put the stream into a streamreader
            sr = New StreamReader(s)
            LatestWebBuild = UnknownVersion
            LatestWebRecommendation = ""
            LatestWebChanges = ""
            If Not sr.EndOfStream Then
                'Read the next line from the StreamReader 
                Try
                    ' Text that System.Version cannot parse leaves the build as UnknownVersion.
                    LatestWebBuild = New Version(sr.ReadLine)
                Catch ex As Exception
                    LatestWebBuild = UnknownVersion
                End Try
                Try
                    LatestWebRecommendation = sr.ReadLine
                    ' The first word of the second line is checked against the five ratings. For
                    ' example, "Critical security fix" keeps the whole line as the rating, while
                    ' "Fixed export bug" becomes the first change line. A line with no space gives
                    ' an empty first word, so even a lone "critical" becomes change text. If the
                    ' reply has only one line, ReadLine returns Nothing, IndexOf throws, and the
                    ' rating stays empty.
                    DotIndex = CShort(LatestWebRecommendation.IndexOf(" "))
                    If DotIndex < 0 Then DotIndex = 0
                    Result = VB.Left(LatestWebRecommendation, DotIndex)
                    Select Case Result.ToLower
                        Case "suggested"
                        Case "optional"
                        Case "recommended"
                        Case "important"
                        Case "critical"
                        Case Else
                            If LatestWebRecommendation <> "" Then
                                LatestWebChanges = LatestWebRecommendation & vbNewLine
                            End If
                            LatestWebRecommendation = ""
                    End Select
                Catch ex As Exception
                    LatestWebRecommendation = ""
                End Try
                Try
                    LatestWebChanges = LatestWebChanges & sr.ReadToEnd
                Catch ex As Exception
                    LatestWebChanges = ""
                End Try
            End If
            'close
            s.Close()
            s.Dispose()
            wc.Dispose()
        Catch ex As Exception
            ' Any failure resets all three fields, which CompareLatestWebBuild treats as an
            ' unreachable server.
            LatestWebBuild = UnknownVersion
            LatestWebRecommendation = ""
            LatestWebChanges = ""
        End Try
    End Sub

    'This sub compares the local version with that retrieved from the web version
    Public Sub CompareLatestWebBuild(ByVal IsManualCheck As Boolean)
        Dim MaxWaitSec As Int16
        ' An automatic check uses whatever the last GetLatestBuildFromWeb call stored. When
        ' FoundCLI_Download_SiteFile is set, an automatic check does nothing.
        If IsManualCheck Then GetLatestBuildFromWeb(5000)
        If FoundCLI_Download_SiteFile = True And IsManualCheck = False Then Exit Sub
        ' Set up the message box
        Dim fWebCheck As New splashShowProgress
        fWebCheck.btnOk.Visible = True
        fWebCheck.btnCancel.Visible = True
        fWebCheck.lblHeadingText.Visible = True
        fWebCheck.lblSmallText.Visible = True
        fWebCheck.chkbCheckbox.Visible = True
        fWebCheck.AcceptButton = fWebCheck.btnOk
        fWebCheck.CancelButton = fWebCheck.btnCancel
        fWebCheck.tbPassword.Visible = False
        fWebCheck.pbProgressBar.Visible = False
        fWebCheck.btnOpenDwnldFolder.Visible = False
        fWebCheck.btnLaunchPerformanceViewer.Visible = False

        Dim UpdateText As String = ""
        Dim NoUpdateText As String = "There are no updates available."
        Try
            'Check to see if user set "disable automatic update check" setting.
            If GetRegistryValueDWord("DisableAutomaticUpdateCheck", 0) = 1 Then
                fWebCheck.chkbCheckbox.Checked = True
                If IsManualCheck = False Then
                    fWebCheck.Dispose()
                    Exit Sub
                End If
            End If

            ' With an unknown version nothing is shown on an automatic check. A manual check
            ' raises an error so that the Catch below reports the failure.
            If LatestWebBuild <> UnknownVersion Then
                ' The server build is compared with the assembly version, and only a strictly
                ' newer build offers the update.
                If LatestWebBuild > My.Application.Info.Version Then
                    'set the timeout waiting for response
                    Try
                        ' The dialog wait is the number of CR-separated change lines plus 2
                        ' seconds, capped at 10. For example, 4 CRs make 5 lines, so 7
                        ' s, or 126 ticks.
                        MaxWaitSec = CShort(LatestWebChanges.Split(Chr(13)).Length + 2)
                        If MaxWaitSec > 10 Then MaxWaitSec = 10
                    Catch ex As Exception
                        MaxWaitSec = 2
                    End Try
                    UpdateText = "Installed version: " & WebCompareSoftwareVersion & ",   Latest version: " & LatestWebBuild.ToString & vbNewLine

                    If LatestWebRecommendation <> "" Then
                        UpdateText = UpdateText & "This update is rated as " & LatestWebRecommendation & "." & vbNewLine
                    End If
                    UpdateText = UpdateText & vbNewLine
                    UpdateText = UpdateText & "Would you like to close SP LINK now and go to our website to " & vbNewLine & "download the latest version?" & vbNewLine
                    If LatestWebChanges <> "" Then
                        UpdateText = UpdateText & vbNewLine & LatestWebChanges
                    End If
                    fWebCheck.Show(Me)
                    fWebCheck.ReportWebCheck("There is an updated version of SP LINK available.", UpdateText, "Stop automatic update check", CShort(MaxWaitSec * 18))    '18 = 1000 ms / 55 ms ticks
                    ' The checkbox result is written back each time the dialog is shown, so a
                    ' manual check can also turn automatic checks back on.
                    If fWebCheck.CheckBoxIsTicked Then
                        SetRegistryValue("DisableAutomaticUpdateCheck", 1)
                    Else
                        SetRegistryValue("DisableAutomaticUpdateCheck", 0)
                    End If

                    ' Accepting opens the download page in the browser and closes the main form.
                    If fWebCheck.OkButtonWasPushed Then
                        'Get Client to Check for Updates
                        System.Diagnostics.Process.Start("http://www.vendor.example/splink?SPLINK=V" & WebCompareSoftwareVersion)
                        Me.Close()
                    End If
                ElseIf IsManualCheck = True Then
                    fWebCheck.Show(Me)
                    fWebCheck.ReportWebCheckWithOnlyCancel("Check for updates:", NoUpdateText, "Stop automatic update check")
                    If fWebCheck.CheckBoxIsTicked Then
                        SetRegistryValue("DisableAutomaticUpdateCheck", 1)
                    Else
                        SetRegistryValue("DisableAutomaticUpdateCheck", 0)
                    End If
                End If
            ElseIf IsManualCheck Then
                Throw New Exception("Unable to contact update server.")
            End If
            fWebCheck.Dispose()
        Catch ex As Exception
            If IsManualCheck Then
                ' The checkbox is removed before the failure message is shown. An automatic check
                ' fails silently.
                fWebCheck.chkbCheckbox.Dispose()
                If Not fWebCheck.Visible Then fWebCheck.Show(Me)
                fWebCheck.ReportWebCheckWithOnlyCancel("Unable to contact update server.", "", "Stop automatic update check")
            End If
        End Try
    End Sub
#End Region 'Software updates 

    Private Sub tabcontSettings_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabcontSettings.SelectedIndexChanged
        ' Picking the expansion card sub-tab refreshes its port designation display. The 120V
        ' button check runs on every sub-tab change.
        If tabcontSettings.SelectedTab.Name = tabConfigExpansionCard.Name Then
            subDisplayData_PortDesignationSubTabFromSPLINKConfig()
        End If

        HideChangeExpansionCardButtonFor120VModels()
    End Sub
End Class
