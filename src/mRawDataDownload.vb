Option Explicit On

Imports System.IO
Module mRawDataDownload
    Private Const AddTabsToHeaderOfLogFIles As Boolean = False

    ''' <summary>
    ''' Selects which record class subUnPackMainData builds from each block of received words:
    ''' clsEventRecord for the two event kinds (tagged Operational or Alert), clsShortTermRecord for
    ''' DetailedData and clsLongTermRecord for DailySummaryData.
    ''' </summary>
    Enum enLoggedDataType


        OperationalEvents

        AlertEvents

        DetailedData

        DailySummaryData

    End Enum

    ''' <summary>
    ''' Each member other than None is a single distinct bit, so several datasets can be combined
    ''' with Or into one Byte and tested with And.
    ''' </summary>
    Friend Enum enDownloadDataset As Byte
        None = &H0

        OperationalEvents = &H1

        AlertEvents = &H2

        DetailedData = &H4

        SummaryData = &H8
    End Enum

    ''' <summary>
    ''' Phase mask tested with And in subDownloadRawDataOfType. All is &amp;HF, the Or of L1 to L4
    ''' (1 + 2 + 4 + 8 = 15), and None leaves every phase out. For example L1 Or L3 gives 5, and 5
    ''' And L2 is 0, so L2 is skipped.
    ''' </summary>
    Friend Enum enDownloadPhase As Byte
        None = &H0

        L1 = &H1

        L2 = &H2

        L3 = &H4

        L4 = &H8

        All = &HF
    End Enum

    ''' <summary>
    ''' Chooses which of fnDownloadEventData, fnDownloadDetailedData and fnDownloadDailySummaryData
    ''' run for each unit, and how the progress bar is shared between them. ShortTerm stands for
    ''' detailed data and LongTerm for daily summary data, also when these values are passed to
    ''' fnCreateLoggedDataCSVFile to pick a file name.
    ''' </summary>
    Friend Enum enDownloadType As Integer
        Events

        ShortTerm

        LongTerm

        EventsAndShortTerm

        EventsAndLongTerm

        ShortTermAndLongTerm

        All

        AllPhases

        Today
    End Enum

    ''' <summary>
    ''' Restores the disconnect-on-completion menu tick from the registry. The DWORD is read with a
    ''' default of 0 and ticks the item only when the stored value is exactly 1, so a missing value
    ''' or any other number leaves it unticked.
    ''' </summary>
    Friend Sub InitialiseMenu()
        If mRegistry.GetRegistryValueDWord("DisconectOnDownloadCompletion", 0, "") = 1 Then
            fclsMain.mnuDisconectOnDownloadCompletion.Checked = True
        Else
            fclsMain.mnuDisconectOnDownloadCompletion.Checked = False
        End If
    End Sub

    'saves settings that downloadadata will need in the future
    Friend Sub subCloseRawDataDownload()
        ' Stored as 1 or 0, the only values InitialiseMenu tells apart, so the tick carries over
        ' to the next InitialiseMenu call.
        If fclsMain.mnuDisconectOnDownloadCompletion.Checked = True Then
            SetRegistryValue("DisconectOnDownloadCompletion", 1, "")
        Else
            SetRegistryValue("DisconectOnDownloadCompletion", 0, "")
        End If
    End Sub

    ''' <summary>
    ''' Downloads the records chosen by Downloadtype between StartDate and EndDate from every unit
    ''' selected by PhasesToInclude and IncludeSlaves, one unit at a time. It then fetches the
    ''' configuration, zips the folder and reports the outcome on a progress splash owned by
    ''' OwnerForm. DownloadSuccess starts True and is only ever cleared. Once it is False, the unit
    ''' and phase loops stop, the configuration and zip steps are skipped and no auto-disconnect
    ''' happens.
    ''' </summary>
    Friend Sub subDownloadRawDataOfType(ByRef OwnerForm As System.Windows.Forms.IWin32Window, ByVal Downloadtype As enDownloadType, ByVal StartDate As Date, ByVal EndDate As Date, ByVal PhasesToInclude As enDownloadPhase, ByVal IncludeSlaves As Boolean)
        Dim DownloadSuccess As Boolean
        Dim OperationalEventsToDownload, AlertEventsToDownload, DetailedDataToDownload, DailySummaryDataToDownload As Boolean
        Dim StrDateStamp As String
        Dim StoredMultiPhaseSplinkGatewayID As UShort

        ' The form stays disabled while the wait loops below call Application.DoEvents, so the
        ' user cannot start another action from it meanwhile. It is re-enabled on the early exit
        ' and again at the end.
        fclsMain.Enabled = False

        'we are doign something with the inverter so we better make sure we have a token
        If fnTakeToken("Download Cancelled") = False Then
            ' Without the token nothing has been changed yet, so only the form needs re-enabling
            ' before leaving.
            fclsMain.Enabled = True
            Exit Sub
        End If

        ' Every wait loop in this module stops and reports failure once ConnectionStatus is no
        ' longer Connected_BusyDownloading, so this status must be set before any request is
        ' queued. The checks at the end test the same value to tell whether the connection held.
        fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected_BusyDownloading)

        ' One splash is shared by every step of the run; each helper writes its progress text, bar
        ' value and final report into it.
        Dim Splash As New splashShowProgress
        DownloadSuccess = True
        Dim TempDateVariable As Date

        ' These four flags start True and are passed ByRef to the download functions, which clear
        ' one when its record array comes back empty. Nothing sets them True again, so a type that
        ' was empty for any visited unit stays flagged for the final message, while types not
        ' requested by Downloadtype keep True.
        OperationalEventsToDownload = True
        AlertEventsToDownload = True
        DetailedDataToDownload = True
        DailySummaryDataToDownload = True

        Splash.Show(OwnerForm)

        ' The start and span values passed to the download functions in the Select below add up to
        ' 100 for every download type, and the bar is reset here once before the first unit.
        Splash.pbProgressBar.Value = 0
        Splash.ReportRawDataDownloadProgress("")

        Dim FileDescriptor As String = ""

        ' FileDescriptor is the site file's name without its folder or extension and prefixes
        ' every file name. It stays empty when no site file is set, in which case
        ' CreateDownloadFolder reports the failure.
        If CurrentSiteFileNameAndLoc <> "" Then
            FileDescriptor = fnRemoveFileExtension(fnLastNameOfPath(CurrentSiteFileNameAndLoc))
        End If

        'set selected phases active
        UpdateWhichPhasesAreInUse(ActualSP_PROMultiPhaseStructure)

        'store to current SplinkGatewayID in case of multiphase reinstate later
        StoredMultiPhaseSplinkGatewayID = CurrentMultiPhaseSplinkGatewayID

        'create string DateStamp for use in CSV file names
        TempDateVariable = Now()
        ' One timestamp in the form yyyy-MM-dd_HH-mm-ss. It is taken once so that the folder,
        ' every CSV, the configuration file and the zip of this run all carry the same stamp.
        StrDateStamp = TempDateVariable.ToString("yyyy-MM-dd") + "_" + TempDateVariable.ToString("HH-mm-ss")

        ' CreateDownloadFolder fills the module-level DownloadFolder through its ByRef parameter,
        ' naming the folder after the site file's directory and StrDateStamp.
        DownloadFolder = ""
        CreateDownloadFolder(Splash, FileDescriptor, DownloadFolder, StrDateStamp)

        Dim Phase As UShort
        Dim i As UShort
        Dim CurrentPhaseString As String = ""

        ' In the outer loop, Phase 0 to 3 stand for L1, L2, L3 and the fourth phase, labelled
        ' Split. In the inner loop, i = 0 is the phase master from its master list box, and i = 1
        ' to 3 are replicas taken from item i - 1 of the phase's slave list box. An Exit For
        ' inside the inner loop only leaves that loop, so skipping a unit moves on to the next
        ' phase; only the DownloadSuccess test after the inner loop leaves both loops.
        For Phase = 0 To 3
            For i = 0 To 3
                'change to correct inverter here
                If Phase = 0 Then
                    ' A phase whose bit is clear in PhasesToInclude is skipped together with all
                    ' its units. L1 is the only phase tested without a MultiPhase_..InUse flag.
                    If (PhasesToInclude And enDownloadPhase.L1) = 0 Then Exit For
                    ' Single-phase structures get an empty label, so their file names carry no
                    ' phase part and their progress messages get no " for ..." suffix.
                    If ActualSP_PROMultiPhaseStructure > 0 Then
                        CurrentPhaseString = "L1"
                    Else
                        CurrentPhaseString = ""
                    End If

                    'deal with master
                    If i = 0 Then
                        ' An empty L1 master list skips the destination change, and the download
                        ' then runs against whichever unit is currently selected. L2 to L4 instead
                        ' skip the whole phase when their master list is empty.
                        If fclsMain.ListBoxMasterL1.Items.Count > 0 Then
                            If ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL1.Items(0).ToString) = False Then
                                DownloadSuccess = False
                            End If
                            ' A negative CurrentMultiPhaseSplinkGatewayID after the change is
                            ' treated as a failed switch, just like a False return.
                            If CurrentMultiPhaseSplinkGatewayID < 0 Then
                                DownloadSuccess = False
                            End If
                        End If

                    Else
                        'deal with any replicas
                        If IncludeSlaves = False Then Exit For
                        Dim ListBoxTempSlaveL1 As ListBox = fclsMain.ListBoxSlaveL1

                        ' Replica i exists only when the slave list has at least i items and item
                        ' i - 1 is not blank. For example, with two replicas listed, i = 3 leaves
                        ' the loop.
                        If ListBoxTempSlaveL1.Items.Count < i Then Exit For
                        If ListBoxTempSlaveL1.Items(i - 1).ToString = "" Then Exit For

                        ' The base label was reassigned earlier in this same pass, so the suffix
                        ' never accumulates. The second L1 replica is labelled L1-Replica2, and in
                        ' single-phase mode the label is just -Replica2.
                        CurrentPhaseString &= "-Replica" & i.ToString

                        If ChangeDestinationSPProBySerial(ListBoxTempSlaveL1.Items(i - 1).ToString) = False Then
                            DownloadSuccess = False
                        End If
                        If CurrentMultiPhaseSplinkGatewayID < 0 Then
                            DownloadSuccess = False
                        End If
                    End If
                End If

                If Phase = 1 Then
                    ' L2 to L4 each need both their in-use flag and their bit in PhasesToInclude
                    ' before any of their units is visited.
                    If MultiPhase_L2InUse = False Then Exit For
                    If (PhasesToInclude And enDownloadPhase.L2) = 0 Then Exit For
                    CurrentPhaseString = "L2"

                    'deal with master
                    If i = 0 Then
                        ' No L2 master means no L2 unit at all, so the replicas of this phase are
                        ' not visited either.
                        If fclsMain.ListBoxMasterL2.Items.Count = 0 Then Exit For
                        If ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL2.Items(0).ToString) = False Then
                            DownloadSuccess = False
                        End If
                    Else
                        'deal with any replicas
                        If IncludeSlaves = False Then Exit For
                        Dim ListBoxTempSlaveL2 As ListBox = fclsMain.ListBoxSlaveL2

                        If ListBoxTempSlaveL2.Items.Count < i Then Exit For
                        If ListBoxTempSlaveL2.Items(i - 1).ToString = "" Then Exit For

                        CurrentPhaseString &= "-Replica" & i.ToString

                        If ChangeDestinationSPProBySerial(ListBoxTempSlaveL2.Items(i - 1).ToString) = False Then
                            DownloadSuccess = False
                        End If
                        If CurrentMultiPhaseSplinkGatewayID < 0 Then
                            DownloadSuccess = False
                        End If
                    End If
                End If

                If Phase = 2 Then
                    If MultiPhase_L3InUse = False Then Exit For
                    If (PhasesToInclude And enDownloadPhase.L3) = 0 Then Exit For
                    CurrentPhaseString = "L3"
                    'deal with master
                    If i = 0 Then
                        If fclsMain.ListBoxMasterL3.Items.Count = 0 Then Exit For
                        If ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL3.Items(0).ToString) = False Then
                            DownloadSuccess = False
                        End If
                    Else
                        'deal with any replicas
                        If IncludeSlaves = False Then Exit For
                        Dim ListBoxTempSlaveL3 As ListBox = fclsMain.ListBoxSlaveL3

                        If ListBoxTempSlaveL3.Items.Count < i Then Exit For
                        If ListBoxTempSlaveL3.Items(i - 1).ToString = "" Then Exit For

                        CurrentPhaseString &= "-Replica" & i.ToString

                        If ChangeDestinationSPProBySerial(ListBoxTempSlaveL3.Items(i - 1).ToString) = False Then
                            DownloadSuccess = False
                        End If
                        If CurrentMultiPhaseSplinkGatewayID < 0 Then
                            DownloadSuccess = False
                        End If
                    End If
                End If

                If Phase = 3 Then
                    If MultiPhase_L4InUse = False Then Exit For
                    If (PhasesToInclude And enDownloadPhase.L4) = 0 Then Exit For
                    ' The fourth phase is labelled Split rather than L4 in file names and progress
                    ' messages.
                    CurrentPhaseString = "Split"
                    'deal with master
                    If i = 0 Then
                        If fclsMain.ListBoxMasterL4.Items.Count = 0 Then Exit For
                        If ChangeDestinationSPProBySerial(fclsMain.ListBoxMasterL4.Items(0).ToString) = False Then
                            DownloadSuccess = False
                        End If
                    Else
                        'deal with any replicas
                        If IncludeSlaves = False Then Exit For
                        Dim ListBoxTempSlaveL4 As ListBox = fclsMain.ListBoxSlaveL4

                        If ListBoxTempSlaveL4.Items.Count < i Then Exit For
                        If ListBoxTempSlaveL4.Items(i - 1).ToString = "" Then Exit For

                        CurrentPhaseString &= "-Replica" & i.ToString

                        If ChangeDestinationSPProBySerial(ListBoxTempSlaveL4.Items(i - 1).ToString) = False Then
                            DownloadSuccess = False
                        End If
                        If CurrentMultiPhaseSplinkGatewayID < 0 Then
                            DownloadSuccess = False
                        End If
                    End If
                End If

                ' Stops before any request is queued for a unit that could not be selected.
                If DownloadSuccess = False Then Exit For

                ' Empties the record arrays, zeroes the logging-info fields and drops queued
                ' main-data reads before each unit. Without it, this unit's CSV files and the
                ' length-versus-target waits would include the previous unit's records.
                ReInitialiseRawDataDownloadSystem()

                ' The second and third arguments are the progress bar start and span for each
                ' stage. EventsAndShortTerm gives events 0 to 18 and detailed data 18 to 100,
                ' while All gives 0–16, 16–92 and 92–100. Each stage runs only if the one before
                ' it succeeded. The CSV writer receives the module record arrays for the stages
                ' that ran and Nothing for the others.
                Select Case Downloadtype
                    Case enDownloadType.Events
                        If fnDownloadEventData(Splash, 0, 100, StartDate, EndDate, OperationalEventsToDownload, AlertEventsToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, OperationalEvent_ArrayOfLogedDataRecords, AlertEvent_ArrayOfLogedDataRecords, Nothing, Nothing, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                        End If

                    Case enDownloadType.ShortTerm
                        If fnDownloadDetailedData(Splash, 0, 100, StartDate, EndDate, DetailedDataToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, Nothing, Nothing, ShortTerm_ArrayOfLoggedDataRecords, Nothing, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                        End If

                    Case enDownloadType.LongTerm
                        If fnDownloadDailySummaryData(Splash, 0, 100, StartDate, EndDate, DailySummaryDataToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, Nothing, Nothing, Nothing, LongTerm_ArrayOfLoggedDataRecords, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                        End If

                    Case enDownloadType.EventsAndShortTerm
                        If fnDownloadEventData(Splash, 0, 18, StartDate, EndDate, OperationalEventsToDownload, AlertEventsToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            If fnDownloadDetailedData(Splash, 18, 82, StartDate, EndDate, DetailedDataToDownload, CurrentPhaseString) = False Then
                                DownloadSuccess = False
                            Else
                                DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, OperationalEvent_ArrayOfLogedDataRecords, AlertEvent_ArrayOfLogedDataRecords, ShortTerm_ArrayOfLoggedDataRecords, Nothing, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                            End If
                        End If

                    Case enDownloadType.EventsAndLongTerm
                        If fnDownloadEventData(Splash, 0, 66, StartDate, EndDate, OperationalEventsToDownload, AlertEventsToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            If fnDownloadDailySummaryData(Splash, 66, 34, StartDate, EndDate, DailySummaryDataToDownload, CurrentPhaseString) = False Then
                                DownloadSuccess = False
                            Else
                                DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, OperationalEvent_ArrayOfLogedDataRecords, AlertEvent_ArrayOfLogedDataRecords, Nothing, LongTerm_ArrayOfLoggedDataRecords, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                            End If
                        End If

                    Case enDownloadType.ShortTermAndLongTerm
                        If fnDownloadDetailedData(Splash, 0, 90, StartDate, EndDate, DetailedDataToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            If fnDownloadDailySummaryData(Splash, 90, 10, StartDate, EndDate, DailySummaryDataToDownload, CurrentPhaseString) = False Then
                                DownloadSuccess = False
                            Else
                                DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, Nothing, Nothing, ShortTerm_ArrayOfLoggedDataRecords, LongTerm_ArrayOfLoggedDataRecords, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                            End If
                        End If

                    ' Today is All limited to the dates its caller passes.
                    Case enDownloadType.All, enDownloadType.Today
                        If fnDownloadEventData(Splash, 0, 16, StartDate, EndDate, OperationalEventsToDownload, AlertEventsToDownload, CurrentPhaseString) = False Then
                            DownloadSuccess = False
                        Else
                            If fnDownloadDetailedData(Splash, 16, 76, StartDate, EndDate, DetailedDataToDownload, CurrentPhaseString) = False Then
                                DownloadSuccess = False
                            Else
                                If fnDownloadDailySummaryData(Splash, 92, 8, StartDate, EndDate, DailySummaryDataToDownload, CurrentPhaseString) = False Then
                                    DownloadSuccess = False
                                Else
                                    DownloadSuccess = fnCreateLoggedDataCSVFilesWithinAFolder(Splash, OperationalEvent_ArrayOfLogedDataRecords, AlertEvent_ArrayOfLogedDataRecords, ShortTerm_ArrayOfLoggedDataRecords, LongTerm_ArrayOfLoggedDataRecords, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp)
                                End If
                            End If
                        End If

                    ' An unhandled value downloads nothing and leaves DownloadSuccess unchanged,
                    ' so the loops still visit every unit. The message is shown only when
                    ' RAndDModeEnabled is True.
                    Case Else
                        If RAndDModeEnabled = True Then
                            MsgBox("Error: An invalid Value has been passed into the method with name: subDownloadAllRawDataOfType")
                        End If
                End Select

                ' Leaves the replica loop; the test after its Next then leaves the phase loop too.
                If DownloadSuccess = False Then Exit For
            Next

            If DownloadSuccess = False Then Exit For
        Next

        'get the config
        If DownloadSuccess = True Then
            ' The configuration is read once, after the loops, from whichever unit they left
            ' selected, and only when every unit succeeded.
            If GetConfig(Splash, FileDescriptor, DownloadFolder, CurrentPhaseString, StrDateStamp) = False Then
                DownloadSuccess = False
            End If
        End If

        ' A status that is still busy means the connection held. In that case the unit selected
        ' before the loops is restored and TXBuffer.Open is set True again; any other status means
        ' a wait loop gave up.
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            'set the inverter back to the original phase
            ChangeDestinationSPProByID(StoredMultiPhaseSplinkGatewayID, False)

            TXBuffer.Open = True
        Else
            Splash.ReportRawDataDownloadFailure("Download failed", "Communications interrupted while downloading")
        End If

        If DownloadSuccess = True Then 'if there is a configuration file available to zip

            ' The zip is named like <folder>\<site>_PerformanceDataArchive_<stamp>.zip and is
            ' written inside the folder it archives.
            Dim ZipFileNameANdPath As String = DownloadFolder & "\" & FileDescriptor & "_PerformanceDataArchive_" & StrDateStamp & ".zip"
            ' ZipDownloadedFiles starts the archiver and returns at once without a result, so the
            ' messages below do not depend on the zip.
            ZipDownloadedFiles(ZipFileNameANdPath, DownloadFolder)

            'let the user know if there has not been a file created because there is no data to include
            If OperationalEventsToDownload = False And AlertEventsToDownload = False And DetailedDataToDownload = False And DailySummaryDataToDownload = False Then
                ' All four flags can be cleared only when All or Today ran, since the other
                ' download types leave the flags of unrequested types True.
                Splash.ReportRawDataDownloadSuccess("No performance data available for download", False)

            ElseIf OperationalEventsToDownload = True And AlertEventsToDownload = True And DetailedDataToDownload = True And DailySummaryDataToDownload = True Then
                ' Empty text with True is the report used when every type returned data.
                Splash.ReportRawDataDownloadSuccess("", True)

            Else 'at least one group of data has returned no data - so notify the user
                Dim MessageBoxString As String
                Dim CommaPosition As Integer

                ' Builds a comma-separated list of the empty types, then turns the last comma into
                ' " or". For example, Operational Events and Detailed Data give "Operational
                ' Events, Detailed Data"; removing the comma at its index and inserting " or"
                ' there gives "Operational Events or Detailed Data". Three names become "A, B or
                ' C".
                MessageBoxString = ""
                If OperationalEventsToDownload = False Then
                    If MessageBoxString = "" Then
                        MessageBoxString &= "Operational Events"
                    Else
                        MessageBoxString &= ", Operational Events"
                    End If

                End If

                If AlertEventsToDownload = False Then
                    If MessageBoxString = "" Then
                        MessageBoxString &= "Alert Events"
                    Else
                        MessageBoxString &= ", Alert Events"
                    End If
                End If

                If DetailedDataToDownload = False Then
                    If MessageBoxString = "" Then
                        MessageBoxString &= "Detailed Data"
                    Else
                        MessageBoxString &= ", Detailed Data"
                    End If
                End If

                If DailySummaryDataToDownload = False Then
                    If MessageBoxString = "" Then
                        MessageBoxString &= "Daily Summary Data"
                    Else
                        MessageBoxString &= ", Daily Summary Data"
                    End If
                End If

                If MessageBoxString.Contains(",") = True Then
                    CommaPosition = MessageBoxString.LastIndexOf(",")
                    MessageBoxString = MessageBoxString.Remove(CommaPosition, 1)
                    MessageBoxString = MessageBoxString.Insert(CommaPosition, " or")
                End If

                Splash.ReportRawDataDownloadSuccess("No Performance Data available for:" & vbNewLine & MessageBoxString, True)

            End If
        End If

        ' The splash is disposed here only when FoundCLI_Download_SiteFile is True; otherwise it
        ' stays open showing the final report.
        If FoundCLI_Download_SiteFile = True Then
            Splash.Dispose()
        End If

        ' Empties the record arrays again and drops any main-data reads still queued, now that the
        ' run is over.
        ReInitialiseRawDataDownloadSystem()

        ' Reached on every path after fnTakeToken succeeded, because this sub has no other exit
        ' after that point.
        fnReturnToken()

        fclsMain.Enabled = True

        ' Only a connection that held is set back to Connected; a status that changed during the
        ' run is left as it is.
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
        End If

        ' Auto-disconnect happens only after a fully successful run with the menu option ticked.
        If DownloadSuccess = True Then
            If fclsMain.mnuDisconectOnDownloadCompletion.Checked = True Then

                fclsMain.subDisConnect(False, True)

            End If
        End If
    End Sub


    ''' <summary>
    ''' Starts the archiver from ResourceFolderPath with a hidden window, asking it to add every
    ''' file in DownloadFolder to a zip at ZipFileNameANdPath. Both paths are quoted so that spaces
    ''' in them survive. Process.Start returns without waiting for the archive to finish, and any
    ''' exception, such as a missing executable, is swallowed here.
    ''' </summary>
    Private Sub ZipDownloadedFiles(ZipFileNameANdPath As String, DownloadFolder As String)

        Try


            Dim command As String
            Dim commandPath As String
            commandPath = ResourceFolderPath & "7za.exe"
            command = " a -tzip """ & ZipFileNameANdPath & """ """ & DownloadFolder & "\*.*"""

            Dim commandLineInfo As New ProcessStartInfo(commandPath, command)
            'default is ProcessWindowStyle.Normal
            commandLineInfo.WindowStyle = ProcessWindowStyle.Hidden


            Process.Start(commandLineInfo)

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Downloads operational events and then alert events for the current unit, giving each half of
    ''' the progress span, and clears the matching ByRef flag when a type returns no records.
    ''' Returns False as soon as either fnDoActualDownloadingOfLoggedData call fails or the
    ''' connection status changes while waiting.
    ''' </summary>
    Private Function fnDownloadEventData(ByVal splash As splashShowProgress, ByVal ProgreesBarStartValue As Integer, ByVal ProgreesBarValueIncrease As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByRef OperationalEventsToDownload As Boolean, ByRef AlertEventsToDownload As Boolean, ByVal PhaseLabel As String) As Boolean
        Dim TargetNumberOfEntries As Integer
        Dim AlertEvents_TargetNumberOfEntries As Integer

        ' PhaseLabel is ByVal, so prefixing " for " only changes the progress text here, for
        ' example "Downloading Operational Events for L2".
        If PhaseLabel <> "" Then
            PhaseLabel = " for " & PhaseLabel
        End If
        splash.ReportRawDataDownloadProgress("Downloading Operational Events" & PhaseLabel)
        ' Fills TargetNumberOfEntries with the number of records requested. The numeric arguments
        ' are passed through unchanged as the addresses fnDoActualDownloadingOfLoggedData reads
        ' and writes. The OperationalEvents_ fields are passed ByRef, so the callee works on the
        ' module fields themselves.
        If fnDoActualDownloadingOfLoggedData(TargetNumberOfEntries, splash, 41639, enFrom.Read_OperationalEvents_InfoRegardingLogging, 41644, enFrom.Read_OperationalEvents_SectorAddresses, enFrom.Read_OperationalEvents_MainData, OperationalEvents_NumberOfSectorsUsed, OperationalEvents_SizeOfEachLogEntry, OperationalEvents_AddressOfCurrentLog, OperationalEvents_NumberOfEntries, OperationalEvents_SectorStartAndFinishAddresses, 41684, enFrom.Write_OperationalEvents_RequestedRange, 41688, enFrom.Read_OperationalEvents_SearchStatusAndFoundAddresses, OperationalEvents_SearchStatus, OperationalEvents_NumberOfFoundEntries, OperationalEvents_EndAddressOfFoundRange, StartDate, EndDate) = False Then
            Return False
        End If
        ' Waits until the record array holds exactly the requested number of records; the only
        ' other way out is a change of connection status. KeepComputerAwake is called on every
        ' pass, and DoEvents lets the UI and other handlers run between the 5 ms sleeps.
        While OperationalEvent_ArrayOfLogedDataRecords.Length <> TargetNumberOfEntries
            ' Operational events fill the first half of the span: start + span × (received /
            ' target / 2). For example, start 0, span 100 and 30 of 60 received give 0 + 100 ×
            ' 0.25 = 25.
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (OperationalEvent_ArrayOfLogedDataRecords.Length / TargetNumberOfEntries / 2))

            fclsMain.KeepComputerAwake()
            Application.DoEvents()
            Threading.Thread.Sleep(5)

            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportRawDataDownloadFailure("Download of Operational Events failed", "The Connection has been lost")
                Return False
            End If
        End While
        ' A target of zero skips the loop, since the reset array is already empty, and would
        ' divide by zero in the formula. The bar therefore jumps straight to the halfway point,
        ' for example 0 + 100 / 2 = 50.
        If TargetNumberOfEntries <> 0 Then
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (OperationalEvent_ArrayOfLogedDataRecords.Length / TargetNumberOfEntries / 2))
        Else
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease / 2)
        End If

        ' Empty means this unit had no operational events in range; the caller keeps the flag
        ' cleared for its final message.
        If OperationalEvent_ArrayOfLogedDataRecords.Length = 0 Then
            OperationalEventsToDownload = False
        End If

        splash.ReportRawDataDownloadProgress("Downloading Alert Events" & PhaseLabel)

        If fnDoActualDownloadingOfLoggedData(AlertEvents_TargetNumberOfEntries, splash, 41574, enFrom.Read_AlertEvents_InfoRegardingLogging, 41579, enFrom.Read_AlertEvents_SectorAddresses, enFrom.Read_AlertEvents_MainData, AlertEvents_NumberOfSectorsUsed, AlertEvents_SizeOfEachLogEntry, AlertEvents_AddressOfCurrentLog, AlertEvents_NumberOfEntries, AlertEvents_SectorStartAndFinishAddresses, 41619, enFrom.Write_AlertEvents_RequestedRange, 41623, enFrom.Read_AlertEvents_SearchStatusAndFoundAddresses, AlertEvents_SearchStatus, AlertEvents_NumberOfFoundEntries, AlertEvents_EndAddressOfFoundRange, StartDate, EndDate) = False Then
            Return False
        End If
        Dim TimerStartValue As Integer
        ' Alert events continue from wherever the bar now stands, normally start + span / 2, and
        ' add at most the other half of the span.
        TimerStartValue = splash.pbProgressBar.Value

        ' Same wait as for operational events, with 10 ms sleeps.
        While AlertEvent_ArrayOfLogedDataRecords.Length <> AlertEvents_TargetNumberOfEntries
            splash.pbProgressBar.Value = CInt(TimerStartValue + ProgreesBarValueIncrease * (AlertEvent_ArrayOfLogedDataRecords.Length / AlertEvents_TargetNumberOfEntries / 2))
            fclsMain.KeepComputerAwake()
            Application.DoEvents()
            Threading.Thread.Sleep(10)

            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportRawDataDownloadFailure("Download of Alert Events failed", "The Connection has been lost")
                Return False
            End If
        End While
        ' Same zero guard as for operational events, taking the bar to the end of the alert half.
        If AlertEvents_TargetNumberOfEntries <> 0 Then
            splash.pbProgressBar.Value = CInt(TimerStartValue + ProgreesBarValueIncrease * (AlertEvent_ArrayOfLogedDataRecords.Length / AlertEvents_TargetNumberOfEntries / 2))
        Else
            splash.pbProgressBar.Value = CInt(TimerStartValue + ProgreesBarValueIncrease / 2)
        End If

        ' True is returned even when both arrays are empty; emptiness is reported only through the
        ' two flags.
        If AlertEvent_ArrayOfLogedDataRecords.Length = 0 Then AlertEventsToDownload = False

        Return True
    End Function

    ''' <summary>
    ''' Downloads the current unit's detailed records into ShortTerm_ArrayOfLoggedDataRecords, using
    ''' the whole span for this one stage, and clears DetailedDataToDownload when none come back.
    ''' </summary>
    Private Function fnDownloadDetailedData(ByVal splash As splashShowProgress, ByVal ProgreesBarStartValue As Integer, ByVal ProgreesBarValueIncrease As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByRef DetailedDataToDownload As Boolean, ByVal PhaseLabel As String) As Boolean
        Dim TargetNumberOfEntries As Integer

        If PhaseLabel <> "" Then
            PhaseLabel = " for " & PhaseLabel
        End If
        splash.ReportRawDataDownloadProgress("Downloading Detailed Data" & PhaseLabel)

        If fnDoActualDownloadingOfLoggedData(TargetNumberOfEntries, splash, 41781, enFrom.Read_DetailedLoggedData_InfoRegardingLogging, 41786, enFrom.Read_DetailedLoggedData_SectorAddresses, enFrom.Read_DetailedLoggedData_MainData, DetailedLoggedData_NumberOfSectorsUsed, DetailedLoggedData_SizeOfEachLogEntry, DetailedLoggedData_AddressOfCurrentLog, DetailedLoggedData_NumberOfEntries, DetailedLoggedData_SectorStartAndFinishAddresses, 41844, enFrom.write_DetailedLoggedData_RequestedRange, 41848, enFrom.Read_DetailedLoggedData_SearchStatusAndFoundAddresses, DetailedLoggedData_SearchStatus, DetailedLoggedData_NumberOfFoundEntries, DetailedLoggedData_EndAddressOfFoundRange, StartDate, EndDate) = False Then
            Return False
        End If
        While ShortTerm_ArrayOfLoggedDataRecords.Length <> TargetNumberOfEntries
            ' Uses the full span here: start + span × received / target. For example, start 18,
            ' span 82 and 50 of 200 received give 18 + 20.5 = 38.5, which CInt rounds to the even
            ' value 38.
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (ShortTerm_ArrayOfLoggedDataRecords.Length / TargetNumberOfEntries))

            fclsMain.KeepComputerAwake()
            Application.DoEvents()
            Threading.Thread.Sleep(10)

            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportRawDataDownloadFailure("Download of Detailed Data failed", "The Connection has been lost")
                Return False
            End If
        End While

        ' A zero target skips the wait and sets the bar to the end of the span, avoiding the
        ' division by zero.
        If TargetNumberOfEntries <> 0 Then
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (ShortTerm_ArrayOfLoggedDataRecords.Length / TargetNumberOfEntries))
        Else
            splash.pbProgressBar.Value = ProgreesBarStartValue + ProgreesBarValueIncrease
        End If

        If ShortTerm_ArrayOfLoggedDataRecords.Length = 0 Then DetailedDataToDownload = False
        Return True
    End Function

    ''' <summary>
    ''' Same pattern as fnDownloadDetailedData, for daily summary records, which land in
    ''' LongTerm_ArrayOfLoggedDataRecords; with All, the span covers 92 to 100.
    ''' </summary>
    Private Function fnDownloadDailySummaryData(ByVal splash As splashShowProgress, ByVal ProgreesBarStartValue As Integer, ByVal ProgreesBarValueIncrease As Integer, ByVal StartDate As Date, ByVal EndDate As Date, ByRef DailySummaryDataToDownload As Boolean, ByVal PhaseLabel As String) As Boolean
        Dim TargetNumberOfEntries As Integer

        If PhaseLabel <> "" Then
            PhaseLabel = " for " & PhaseLabel
        End If
        splash.ReportRawDataDownloadProgress("Downloading Daily Summary Data" & PhaseLabel)

        If fnDoActualDownloadingOfLoggedData(TargetNumberOfEntries, splash, 41704, enFrom.Read_DailySummaryLoggedData_InfoRegardingLogging, 41709, enFrom.Read_DailySummaryLoggedData_SectorAddresses, enFrom.Read_DailySummaryLoggedData_MainData, DailySummaryLoggedData_NumberOfSectorsUsed, DailySummaryLoggedData_SizeOfEachLogEntry, DailySummaryLoggedData_AddressOfCurrentLog, DailySummaryLoggedData_NumberOfEntries, DailySummaryLoggedData_SectorStartAndFinishAddresses, 41761, enFrom.write_DailySummaryLoggedData_RequestedRange, 41765, enFrom.Read_DailySummaryLoggedData_SearchStatusAndFoundAddresses, DailySummaryLoggedData_SearchStatus, DailySummaryLoggedData_NumberOfFoundEntries, DailySummaryLoggedData_EndAddressOfFoundRange, StartDate, EndDate) = False Then
            Return False
        End If
        ' Ends only when the array length equals the target or the connection status changes.
        While LongTerm_ArrayOfLoggedDataRecords.Length <> TargetNumberOfEntries
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (LongTerm_ArrayOfLoggedDataRecords.Length / TargetNumberOfEntries))
            fclsMain.KeepComputerAwake()
            Application.DoEvents()
            Threading.Thread.Sleep(10)
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                splash.ReportRawDataDownloadFailure("Download of Daily Summary Data failed", "The Connection has been lost")
                Return False
            End If
        End While

        If TargetNumberOfEntries <> 0 Then
            splash.pbProgressBar.Value = CInt(ProgreesBarStartValue + ProgreesBarValueIncrease * (LongTerm_ArrayOfLoggedDataRecords.Length / TargetNumberOfEntries))
        Else
            splash.pbProgressBar.Value = ProgreesBarStartValue + ProgreesBarValueIncrease
        End If

        ' Clears the flag when the unit had no daily summary records; True is still returned.
        If LongTerm_ArrayOfLoggedDataRecords.Length = 0 Then DailySummaryDataToDownload = False
        Return True
    End Function

    '-----------https://code.google.com/p/vbsorting/wiki/SortingAlgorithms#References-------------------------------------------------------------------------------------------------------
    Public Function fnSortArrayOfLoggedDataRecordsByDateStampUsingBubbleSort(ByVal arrayOFRecords() As Object) As Object()


        '-----------Bubble Sort----------------------------------------------------------------------------------------------------------------------------------------------------
        'http://www.codeproject.com/Articles/15142/Sorting-Algorithms-in-BASIC-VB6-and-VB-NET
        Dim temp(1) As clsEventRecord
        ' Sorts the records in place into ascending DateTimeStamp order. For each position j it
        ' compares every later position i and swaps whenever j holds the later stamp, so after
        ' pass j, position j holds the earliest remaining record. That takes n(n-1)/2 comparisons,
        ' for example 499,500 for 1000 records, with DoEvents after each one. The array is passed
        ' as a reference, so the caller's array is reordered as well as returned, and the swap
        ' casts through clsEventRecord.
        Dim i As Integer
        Dim j As Integer
        Dim arraylastIndex As Integer

        ' An empty array gives -1 here, and both loops then run zero times.
        arraylastIndex = arrayOFRecords.Length - 1

        For j = 0 To arraylastIndex

            For i = j + 1 To arraylastIndex
                If arrayOFRecords(j).DateTimeStamp > arrayOFRecords(i).DateTimeStamp Then
                    'if first value is greater then swap
                    temp(0) = CType(arrayOFRecords(j), clsEventRecord)
                    arrayOFRecords(j) = arrayOFRecords(i)
                    arrayOFRecords(i) = temp(0)
                End If
                System.Windows.Forms.Application.DoEvents()
            Next i

            System.Windows.Forms.Application.DoEvents()

        Next j
        Return arrayOFRecords
    End Function

    ''' <summary>
    ''' Prepares the download of one log type and queues its record reads, returning the number of
    ''' records queued through NumberOfEntriesRequested. It reads the logging info and then the
    ''' sector address table, optionally has the unit search for the StartDate–EndDate range and
    ''' polls the result, and finally passes a start address and an entry limit to
    ''' subAddLoggedDatarequestsToTheTXBuffer. The ByRef field arguments are module fields, and VB
    ''' passes a field ByRef as the field itself, so values written elsewhere while DoEvents runs
    ''' are what these loops see. Every False return first sets NumberOfEntriesRequested to 0.
    ''' </summary>
    Private Function fnDoActualDownloadingOfLoggedData(ByRef NumberOfEntriesRequested As Integer, ByRef SplashScreen As splashShowProgress, ByVal Add_InfoRegardingLogging As UInteger, _
                                                       ByVal EnFrom_InfoRegardingLogging As enFrom, ByVal Add_SectorAddresses As UInteger, ByVal EnFrom_Read_SectorAddresses As enFrom, _
                                                       ByVal EnFrom_Read_MainData As enFrom, _
                                                       ByRef NumberOfSectorsUsed As Integer, ByRef SizeOfEachLogEntry As Integer, ByRef AddressOfCurrentLog As UInteger, _
                                                       ByRef NumberOfEntriesToDownloadFromInverter As Integer, ByRef SectorStartAndFinishAddresses() As UInteger, _
                                                       ByVal AddRequiredStartDateLowWord As UInteger, ByVal enfrom_Write_RequestedRange As enFrom, _
                                                       ByVal AddSearchStatus As UInteger, ByVal enfrom_Read_SearchStatusAndAddresses As enFrom, _
                                                       ByRef SearchStatus As UInteger, ByRef NumberOfFoundEntries As UInteger, ByRef EndAddressOfFoundRange As UInteger, ByVal StartDate As Date, ByVal EndDate As Date) As Boolean
        Dim RequiredStartDateArray(4) As UShort
        ' Zero means not yet received; the wait below ends when the logging-info reply makes it
        ' nonzero.
        NumberOfSectorsUsed = 0

        'download info regarding logging
        TXBuffer.AddReadRequestToEnd(Add_InfoRegardingLogging, 4, EnFrom_InfoRegardingLogging)
        ' Polls every 10 ms; only a change of ConnectionStatus ends the wait without a reply.
        While NumberOfSectorsUsed = 0
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)

            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                SplashScreen.ReportRawDataDownloadFailure("Download of Performance Data failed", "The Connection has been lost")
                NumberOfEntriesRequested = 0
                Return False
            End If
        End While

        'download start and stop addresses of each loggign sector
        SectorStartAndFinishAddresses = New UInteger() {}
        ' The read length is NumberOfSectorsUsed × 4 - 1, in the same minus-one form the record
        ' reads use with SizeOfEachLogEntry - 1; for example, 3 sectors give 11. The Byte
        ' conversion limits this to 64 sectors (64 × 4 - 1 = 255).
        TXBuffer.AddReadRequestToEnd(Add_SectorAddresses, CType(NumberOfSectorsUsed * 2 * 2 - 1, Byte), EnFrom_Read_SectorAddresses)
        ' The table was emptied just before this request, so a non-empty array means the reply has
        ' arrived.
        While SectorStartAndFinishAddresses.Length = 0
            System.Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(10)
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                SplashScreen.ReportRawDataDownloadFailure("Download of Performance Data failed", "The Connection has been lost")
                NumberOfEntriesRequested = 0
                Return False
            End If
        End While

        'if no log entries then no need to add data read requests, just end early
        If NumberOfEntriesToDownloadFromInverter = 0 Then
            ' A log with no entries needs no further requests, and a target of zero lets the
            ' caller skip its wait.
            NumberOfEntriesRequested = 0
            Return True
        End If

        'Do get only a specific range of data:
        If StartDate <> Nothing And EndDate <> Nothing Then
            'set up search parameters
            Array.Copy(fnConvert1UIntToAUShortArray(ConvertVBDateTimeToSecondsfromYear2000(StartDate)), RequiredStartDateArray, 2)
            ' The range search runs only when both StartDate and EndDate differ from Nothing, the
            ' default Date value; otherwise the whole log is read from AddressOfCurrentLog.
            ' RequiredStartDateArray holds five words: words 0–1 are the converted start time,
            ' words 2–3 the converted end time and word 4 is set to 1. All five are written in one
            ' request to the address passed as AddRequiredStartDateLowWord.
            Array.Copy(fnConvert1UIntToAUShortArray(ConvertVBDateTimeToSecondsfromYear2000(EndDate)), 0, RequiredStartDateArray, 2, 2)
            RequiredStartDateArray(4) = 1
            TXBuffer.AddWriteRequestToEnd(AddRequiredStartDateLowWord, RequiredStartDateArray, enfrom_Write_RequestedRange)

            ' Preset to 1, the in-progress value, so the loop keeps polling until a reply
            ' overwrites the module field it aliases.
            SearchStatus = &H1

            'wait for SP Pro to find start and end addresses
            While True
                ' The status read is queued again on every pass, roughly every 700 ms counting
                ' both sleeps.
                TXBuffer.AddReadRequestToEnd(AddSearchStatus, 5, enfrom_Read_SearchStatusAndAddresses)

                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(500)
                System.Windows.Forms.Application.DoEvents()

                ' Only status 3 continues to the record reads, and status 4 ends with zero records
                ' and True. Statuses 0, 1 and 2 and any other value keep polling; a message for 0
                ' or an unknown value appears only when RAndDModeEnabled is True.
                Select Case SearchStatus
                    Case 0
                        If RAndDModeEnabled = True Then
                            SplashScreen.ReportRawDataDownloadFailure("ERROR: A search status variable has a bad value.", "")
                        End If    'Not yet defined
                    Case 1 'in Progress
                        'do nothing just wait untill seaaarch complete or failed
                    Case 2 'completed
                        'do nothing
                    Case 3 'Completed Successfully
                        'means that the end address of the log file has been found
                        Exit While 'continue downloading
                    Case 4 'Completed - No Events found with date stamp range with records yet to be searched
                        NumberOfEntriesRequested = 0
                        Return True
                    Case Else
                        If RAndDModeEnabled = True Then
                            SplashScreen.ReportRawDataDownloadFailure("Data download failed", "Invalid search status value was reported.")
                        End If
                End Select

                System.Windows.Forms.Application.DoEvents()
                Threading.Thread.Sleep(200)
                System.Windows.Forms.Application.DoEvents()

                ' Checked once per pass, so a lost connection is noticed within one polling cycle.
                If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                    SplashScreen.ReportRawDataDownloadFailure("Download of Performance Data failed", "The Connection has been lost")
                    NumberOfEntriesRequested = 0
                    Return False
                End If
            End While

        End If

        'find actual start addresses
        If StartDate <> Nothing And EndDate <> Nothing Then
            ' After a range search, the reads start at EndAddressOfFoundRange and stop after
            ' NumberOfFoundEntries records. Otherwise they start at AddressOfCurrentLog and cover
            ' up to NumberOfEntriesToDownloadFromInverter records.
            If subAddLoggedDatarequestsToTheTXBuffer(NumberOfEntriesRequested, SplashScreen, EndAddressOfFoundRange, SectorStartAndFinishAddresses, SizeOfEachLogEntry, EnFrom_Read_MainData, CInt(NumberOfFoundEntries)) = True Then
                Return True
            Else : Return False
            End If
        Else
            If subAddLoggedDatarequestsToTheTXBuffer(NumberOfEntriesRequested, SplashScreen, AddressOfCurrentLog, SectorStartAndFinishAddresses, SizeOfEachLogEntry, EnFrom_Read_MainData, NumberOfEntriesToDownloadFromInverter) = True Then
                Return True
            Else : Return False
            End If

        End If
    End Function

    '---------------------------------------------------------------------
    Private Function subAddLoggedDatarequestsToTheTXBuffer(ByRef NumberOfEntriesRequested As Integer, ByRef SplashScreen As splashShowProgress, ByVal AddStartReadingHere As UInteger, ByVal SectorStartAndFinishAddresses() As UInteger, ByVal SizeOfEachLogEntry As Integer, ByVal TypeOfLogedDataToAdd As enFrom, ByVal MaxNumberOfEntriesToReadFromInverter As Integer) As Boolean
        ' Queues read requests that walk backwards through the log sectors as a ring, starting
        ' with the entry at AddStartReadingHere, and sets NumberOfEntriesRequested to the number
        ' of entries queued. SectorStartAndFinishAddresses holds each sector's start at index 2k
        ' and its finish at 2k + 1. The function finds the sector containing the start address,
        ' counts the whole entries all sectors hold to cap the limit, then queues one single-entry
        ' read followed by chunks of up to 256 \ SizeOfEachLogEntry entries. It returns False only
        ' when the start address lies in no sector or a sector's start is not below its finish.
        Dim ListOfAddressesBeingRequestedAny As Integer = 0
        Dim NumberOfSizeOfEachLogEntry As Integer
        Dim NumberOfLogEntriesInASector As Integer
        Dim ReadLengthAny As Integer
        Dim ReadFromSectorDescriptorAny As Integer
        Dim DontLoop As Boolean
        Dim NumberOfEntriesReadAlready As Integer
        Dim AddEndReadingHere As UInteger = 0
        Dim IndexNumberToStartReadingFrom, i As Integer

        ' Sectors are checked in table order; running past the last pair means the start address
        ' is in no sector.
        While True
            If ReadFromSectorDescriptorAny * 2 >= SectorStartAndFinishAddresses.Length Then
                If RAndDModeEnabled = True Then
                    SplashScreen.ReportRawDataDownloadFailure("Download failed.", "Address to start reading from is not within the sectors to read.")
                Else
                    SplashScreen.ReportRawDataDownloadFailure("Download failed", "")
                End If
                NumberOfEntriesRequested = 0
                Return False
            End If

            'check that the correct value in SectorStartAndFinishAddresses which is AddStartReadingHere is within the sector rangng
            If SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2) < SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2 + 1) Then
                ' Both bounds are inclusive. For example, with sector 0 spanning 1000 to 1255, a
                ' start address of 1080 selects sector 0, while 1300 moves on to the next pair.
                If SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2) <= AddStartReadingHere And AddStartReadingHere <= SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2 + 1) Then
                    IndexNumberToStartReadingFrom = ReadFromSectorDescriptorAny
                    Exit While 'stop looking

                End If
            Else
                If RAndDModeEnabled = True Then
                    SplashScreen.ReportRawDataDownloadFailure("Download failed", "Sector start and finish addresses are out of order.")
                Else
                    SplashScreen.ReportRawDataDownloadFailure("Download failed", "")
                End If
                NumberOfEntriesRequested = 0
                Return False
            End If

            ReadFromSectorDescriptorAny += 1
        End While

        'find the total number of entres remaining from the change over address to the end of the log
        NumberOfSizeOfEachLogEntry = CInt(256 \ SizeOfEachLogEntry)
        ReadFromSectorDescriptorAny = 0
        ReadLengthAny = 0
        DontLoop = False
        ' Counts the entries in every sector, not only from the start address; an entry offset k
        ' counts while start + k × size is below the finish. For 1000 to 1255 with size 8 that is
        ' k = 0 to 31, or 32 entries, and the totals of all sectors are summed into
        ' NumberOfEntriesReadAlready.
        While Not DontLoop
            If SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2) + (ReadLengthAny) * SizeOfEachLogEntry < SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2 + 1) Then 'if it is not in the same sector
                'go onto the next address to read from
                ReadLengthAny += 1
            Else
                If ReadFromSectorDescriptorAny < SectorStartAndFinishAddresses.Length / 2 - 1 Then
                    'jump to the next sector
                    ReadFromSectorDescriptorAny += 1
                    'record last entries read from the previous sector
                    NumberOfEntriesReadAlready += CInt(ReadLengthAny)
                    'strart reading new sector from the start
                    ReadLengthAny = 0
                Else
                    NumberOfEntriesReadAlready += CInt(ReadLengthAny)
                    DontLoop = True
                End If
            End If
        End While

        'adjust the max number of entries to read if it is greater than the number of log entries left 
        If MaxNumberOfEntriesToReadFromInverter > NumberOfEntriesReadAlready Then
            ' A limit larger than the log's total capacity is cut down to that capacity. The
            ' warning stays on the splash for 4 s before reading starts.
            MaxNumberOfEntriesToReadFromInverter = NumberOfEntriesReadAlready
            SplashScreen.ReportRawDataDownloadProgress("The SP PRO just reported an out of range value for the number of entries  to be downloaded." & vbNewLine & "The download will proceed, but you may find some entries which don't make sense in the download file.")
            System.Threading.Thread.Sleep(4000)
            System.Windows.Forms.Application.DoEvents()
        End If

        ' Resets the counters reused by the count above and returns the descriptor to the sector
        ' found in the first loop.
        AddEndReadingHere = AddStartReadingHere
        ReadLengthAny = 1
        ReadFromSectorDescriptorAny = IndexNumberToStartReadingFrom
        ListOfAddressesBeingRequestedAny = 0
        NumberOfEntriesReadAlready = 0

        'Start a read request for a single entry.
        'this will give the highest address to be read from and when it reaches a sector 
        'boundary with this initial DataLength of one then AddEndReadingHere is picked up at this point 
        'and the search for the next always larger address ends at this sector and takes into account the sector descriptors

        TXBuffer.AddReadRequestToEnd(AddEndReadingHere, CType(SizeOfEachLogEntry - 1, Byte), TypeOfLogedDataToAdd)

        ListOfAddressesBeingRequestedAny += 1
        NumberOfEntriesReadAlready += 1

        ' Each pass grows i until one more entry below AddEndReadingHere would fall under the
        ' sector start, pass the limit or exceed the chunk size. The i - 1 entries that fit are
        ' then queued as one request ending just below the previous one. For example, with size 8,
        ' sector 1000–1255, limit 20 and the first entry at 1080, i reaches 11 at 1080 - 88 = 992
        ' < 1000, so 10 entries are read from 1000, making 11.
        Do While True
            i = 1
            Do While True

                If (AddEndReadingHere - ((i) * SizeOfEachLogEntry) < SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2)) Or (NumberOfEntriesReadAlready + i > MaxNumberOfEntriesToReadFromInverter) Or (i = NumberOfSizeOfEachLogEntry + 1) Then
                    'if the next piecemmeal data read reaches the beginning of the log file sector or the max number of logs read is reached then...

                    'if the request is for the first entry then...
                    If i = 1 Then
                        ' i = 1 means not even one more entry fits here. If the limit is already
                        ' met, the count is returned; otherwise reading moves to the previous
                        ' sector.
                        If NumberOfEntriesReadAlready >= MaxNumberOfEntriesToReadFromInverter Then
                            NumberOfEntriesRequested = NumberOfEntriesReadAlready
                            Return True
                        End If

                        ' Sector 0 wraps to the last pair, so the walk goes back round the log as
                        ' a ring. Continuing the example: at 1000 no entry fits and only 11 of 20
                        ' are done, so the last sector becomes current.
                        If ReadFromSectorDescriptorAny = 0 Then
                            ReadFromSectorDescriptorAny = SectorStartAndFinishAddresses.Length \ 2 - 1
                        Else
                            ReadFromSectorDescriptorAny -= 1
                        End If

                        'calculate start length of files if this is the first entry to be read
                        NumberOfLogEntriesInASector = CInt(((SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2 + 1) - SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2)) + 1) \ SizeOfEachLogEntry)
                        ' The whole entries in the new sector number (finish - start + 1) \ size,
                        ' and the next single-entry read takes its highest whole entry. For 2000
                        ' to 2255 with size 8 that is 256 \ 8 = 32 entries, the last at 2000 + 31
                        ' × 8 = 2248.
                        AddEndReadingHere = CUInt(SectorStartAndFinishAddresses(ReadFromSectorDescriptorAny * 2) + ((NumberOfLogEntriesInASector - 1) * SizeOfEachLogEntry))
                        ReadLengthAny = 1

                    Else
                        'if it is the last entrty in the sector before changing over to a new sector of if it reaches the max number then...

                        If (i < NumberOfSizeOfEachLogEntry) Then
                            ' Moves down past the i - 1 entries that fit and reads them in one
                            ' request. Continuing the example: after the single read at 2248 (12
                            ' done), i = 9 trips the limit since 12 + 9 > 20, so 8 entries are
                            ' read from 2184, making 20, and the next pass returns 20.
                            AddEndReadingHere -= CUInt(((i - 1) * SizeOfEachLogEntry))
                            ReadLengthAny = i - 1
                        Else
                            AddEndReadingHere -= CUInt(((i - 1) * SizeOfEachLogEntry))
                            ReadLengthAny = i - 1
                        End If
                    End If
                    Exit Do
                End If
                i += 1
            Loop

            ' The read length is ReadLengthAny × SizeOfEachLogEntry - 1, at most 255 because
            ' ReadLengthAny never exceeds 256 \ SizeOfEachLogEntry.
            TXBuffer.AddReadRequestToEnd(AddEndReadingHere, CType(ReadLengthAny * SizeOfEachLogEntry - 1, Byte), TypeOfLogedDataToAdd)
            ListOfAddressesBeingRequestedAny += 1
            NumberOfEntriesReadAlready += ReadLengthAny
        Loop
    End Function

    ''' <summary>
    ''' Builds the download folder path beside the site file and creates the folder if needed. It
    ''' returns False with a splash message when there is no site file or the site file's folder is
    ''' missing. The path is the site file's directory, then the text of fclsMain.lblPhaseLabel for
    ''' single-phase structures (nothing for multi-phase ones), then PerformanceData_ and the date
    ''' stamp; an existing folder of that name is reused.
    ''' </summary>
    Private Function CreateDownloadFolder(ByVal Splash As splashShowProgress, ByVal SiteFileName As String, ByRef DownloadFolder As String, ByVal DateStamp As String) As Boolean
        'create the directory that the file will be created into, if needed
        'Change created folder name to more closely match format of the file names

        Dim CurrentPhaseName As String

        CurrentPhaseName = fclsMain.lblPhaseLabel.Text

        If ActualSP_PROMultiPhaseStructure > 0 Then
            CurrentPhaseName = ""
        End If


        If CurrentSiteFileNameAndLoc <> "" Then
            DownloadFolder = fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc) & "\" & CurrentPhaseName & "PerformanceData_" & DateStamp

            If Directory.Exists(DownloadFolder) = True Then
                If RAndDModeEnabled = True Then
                    Splash.ReportRawDataDownloadProgress("Reusing last file directory")
                End If
                System.Windows.Forms.Application.DoEvents()
            Else
                Splash.ReportRawDataDownloadProgress("Creating file directory")
                System.Windows.Forms.Application.DoEvents()
                System.Threading.Thread.Sleep(10)
                System.Windows.Forms.Application.DoEvents()

                ' The folder is created only when the site file's directory exists;
                ' Directory.CreateDirectory would otherwise also create the missing parent
                ' directories.
                If Directory.Exists(fnRemoveLastNameFromPath(CurrentSiteFileNameAndLoc)) = True Then
                    Directory.CreateDirectory(DownloadFolder)
                Else
                    Splash.ReportRawDataDownloadFailure("Download failed. Failed to create the download folder.", "The site folder could not be found.")
                    System.Windows.Forms.Application.DoEvents()
                    System.Threading.Thread.Sleep(10)
                    System.Windows.Forms.Application.DoEvents()
                    If RAndDModeEnabled = True Then
                        MsgBox("mSite.CurrentSiteFileNameAndLoc 0")
                    End If
                    Return False
                End If
            End If
        Else
            Splash.ReportRawDataDownloadFailure("Download failed. Failed to write data to CSV file.", "There is no site file saved!" & vbNewLine & "Try reinstalling SP LINK to resolve this problem.")
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
            If RAndDModeEnabled = True Then
                MsgBox("mSite.CurrentSiteFileNameAndLoc 1")
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reads the selected unit's configuration with fnDownloadConfigFromInverter and saves the four
    ''' TempBuffer setting arrays as &lt;folder&gt;\&lt;site&gt;_Config_&lt;stamp&gt;.SPLC. Returns
    ''' False when either step fails; after a cancel, no message box is shown.
    ''' </summary>
    Private Function GetConfig(ByVal Splash As splashShowProgress, ByVal SiteFileName As String, ByRef DownloadFolder As String, ByVal ThisPhase As String, ByVal DateStamp As String) As Boolean
        'dwonload the inverter configuration
        Splash.ReportRawDataDownloadProgress("Getting SP PRO configuration")
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(10)
        System.Windows.Forms.Application.DoEvents()
        If fnDownloadConfigFromInverter() = enGetConfigResult.OK Then
            'save the inverter configuration
            Splash.ReportRawDataDownloadProgress("Saving SP PRO configuration")
            System.Windows.Forms.Application.DoEvents()
            System.Threading.Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
            Dim configFilePathANdNameString As String = DownloadFolder & "\" & SiteFileName & "_" & "Config" & "_" & DateStamp & ".SPLC"
            If saveConfigSettingArraysToFile(TempBufferCommonConfigSettings, TempBufferApplicationConfigSettings, TempBufferBatteryConfigSettings, TempBuffeSystemSchedulerSettings, configFilePathANdNameString) = False Then
                If RAndDModeEnabled = True Then
                    MsgBox("saveConfigSettingArraysToFile failed")
                End If
                Return False
            End If
        Else
            If Splash.CancelButtonWasPushed = True Then
            ElseIf RAndDModeEnabled = True Then
                MsgBox("fnDownloadConfigFromInverter failed")
            End If
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Writes one unit's records as CSV files, merging operational and alert events into one
    ''' EventData file. It also writes a VersionInfo CSV built from the unit's firmware, model and
    ''' comms card details read over the connection. When every input is Nothing or empty, it
    ''' returns True at once and writes nothing, not even the version file.
    ''' </summary>
    Private Function fnCreateLoggedDataCSVFilesWithinAFolder(ByVal Splash As splashShowProgress, ByVal OperationalEvent_DownloadedData() As clsEventRecord, ByVal AlertEvent_DownloadedData() As clsEventRecord, ByVal ShortTerm_DownloadedData() As clsShortTermRecord, ByVal LongTerm_DownloadedData() As clsLongTermRecord, ByVal SiteFileName As String, ByRef DownloadFolder As String, ByVal ThisPhase As String, ByVal DateStamp As String) As Boolean
        Dim EventData() As clsEventRecord
        Dim ResultEventData, ResultDetailedData, ResultDailySummaryData As Boolean
        Dim StrPhaseNameExtension As String
        Dim StrPhaseName As String
        Dim StringVersionNumberFilename As String
        Dim ValuesNeedToBeWrittenToCSV As Boolean = False


        If Not OperationalEvent_DownloadedData Is Nothing AndAlso OperationalEvent_DownloadedData.Length <> 0 Then ValuesNeedToBeWrittenToCSV = True
        If Not AlertEvent_DownloadedData Is Nothing AndAlso AlertEvent_DownloadedData.Length <> 0 Then ValuesNeedToBeWrittenToCSV = True
        If Not ShortTerm_DownloadedData Is Nothing AndAlso ShortTerm_DownloadedData.Length <> 0 Then ValuesNeedToBeWrittenToCSV = True
        If Not LongTerm_DownloadedData Is Nothing AndAlso LongTerm_DownloadedData.Length <> 0 Then ValuesNeedToBeWrittenToCSV = True


        If ValuesNeedToBeWrittenToCSV = False Then Return True

        StrPhaseName = ThisPhase
        StrPhaseNameExtension = ThisPhase & "_"

        ' Multi-phase structures put the label into file names with a trailing underscore, for
        ' example L2-Replica1_, while single-phase structures use no phase part.
        If ActualSP_PROMultiPhaseStructure > 0 Then
            StrPhaseName = ""
        Else
            StrPhaseNameExtension = ""
        End If

        'get inverter version info before we can save it to a file
        InverterEmbededSoftwareVersion = 0 'set to zero so that after read request it can be tested if has been changed to some other number i.e. the read request has been successful
        TXBuffer.AddReadRequestToEnd(41010, 4, enFrom.Read_InverterEmbededSoftwareVersionInfo)
        ' Polled until the value differs from 0; otherwise only a change of connection status ends
        ' the wait.
        While InverterEmbededSoftwareVersion = 0
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                If RAndDModeEnabled = True Then
                    'for quick debug purpose - this error triggers if the comms queue is being used before a token is obtained in a method which is launced with the menu system. - there is probably another time when this may falsely trigger
                    MsgBox("InverterEmbededSoftwareVersion failed")
                End If
                Return False
            End If

            Threading.Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
        End While

        ' Cleared so the wait below can tell when the hardware-version reply has set it.
        UnitModelNumber = ""
        TXBuffer.AddReadRequestToEnd(41053, 16, enFrom.Read_InverterHardwareVersionInfo)

        'Wait for all info to be downloaded in the unit version datastructure.
        While UnitModelNumber = ""
            If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                If RAndDModeEnabled = True Then
                    'for quick debug purpose - this error triggers if the comms queue is being used before a token is obtained in a method which is launced with the menu system. - there is probably another time when this may falsely trigger
                    MsgBox("UnitModelNumber failed")
                End If
                Return False
            End If

            Threading.Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
        End While

        'set to blank so that if there is no comms card then ther will not be details saved from the previous file
        UnitCommsCardSerialNumber = ""
        UnitCommsCardRevNumber = ""
        UnitCommsCardModStatus = ""
        UnitCommsCardEmbededSoftwareVersion = ""
        UnitCommsCardEmbededSoftwareBuildDateAndTime = ""

        ' Only a unit reporting a comms card gets the extra read, and the wait ends when its
        ' serial number has been filled.
        If InverterCommsCardAttached >= 1 Then
            TXBuffer.AddReadRequestToEnd(40983, 8, enFrom.Read_CommsCardHardwareVersionInfo)

            'Wait for all info to be downloaded in the unit version datastructure.
            While UnitCommsCardSerialNumber = ""
                If ConnectionStatus <> enConnectionStatus.Connected_BusyDownloading Then
                    If RAndDModeEnabled = True Then
                        'for quick debug purpose - this error triggers if the comms queue is being used before a token is obtained in a method which is launced with the menu system. - there is probably another time when this may falsely trigger
                        MsgBox("UnitCommsCardSerialNumber failed")
                    End If
                    Return False
                End If

                Threading.Thread.Sleep(10)
                System.Windows.Forms.Application.DoEvents()
            End While
        Else
            UnitCommsCardSerialNumber = "Not Present" 'to indicate that the read has taken place
        End If

        'create arry of event data and save to csv file
        Splash.ReportRawDataDownloadProgress("Saving event data")
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(10)
        System.Windows.Forms.Application.DoEvents()

        ' Operational events come first and alert events are appended after them, unsorted, in one
        ' array written as a single EventData CSV. For example, 5 operational and 3 alert events
        ' fill indices 0–4 and 5–7.
        EventData = New clsEventRecord() {}
        If OperationalEvent_DownloadedData IsNot Nothing And AlertEvent_DownloadedData IsNot Nothing Then
            ReDim EventData(OperationalEvent_DownloadedData.Length + AlertEvent_DownloadedData.Length - 1)
        ElseIf OperationalEvent_DownloadedData IsNot Nothing Then
            ReDim EventData(OperationalEvent_DownloadedData.Length - 1)
        ElseIf AlertEvent_DownloadedData IsNot Nothing Then
            ReDim EventData(AlertEvent_DownloadedData.Length - 1)
        Else
            ReDim EventData(-1)
        End If

        If Not OperationalEvent_DownloadedData Is Nothing AndAlso OperationalEvent_DownloadedData.Length <> 0 Then
            For i As Integer = 0 To OperationalEvent_DownloadedData.Length - 1
                EventData(i) = OperationalEvent_DownloadedData(i)
            Next
        End If
        If Not AlertEvent_DownloadedData Is Nothing AndAlso AlertEvent_DownloadedData.Length <> 0 Then
            For i As Integer = 0 To AlertEvent_DownloadedData.Length - 1
                EventData(OperationalEvent_DownloadedData.Length + i) = AlertEvent_DownloadedData(i)
            Next
        End If

        If EventData.Length <> 0 Then
            ' Clone hands fnCreateLoggedDataCSVFile a separate array object rather than the
            ' default template itself.
            ResultEventData = fnCreateLoggedDataCSVFile(Splash, enDownloadType.Events, EventData, DownloadFolder, StrPhaseNameExtension, DateStamp, DefaultSettingsTemplate.EventDataTemplate.Clone)
            If ResultEventData = False Then
                If RAndDModeEnabled = True Then
                    MsgBox("Events data length = 0")
                End If
                Return False
            End If
        End If

        Splash.ReportRawDataDownloadProgress("Saving Detailed Data")
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(10)
        System.Windows.Forms.Application.DoEvents()

        If Not ShortTerm_DownloadedData Is Nothing AndAlso ShortTerm_DownloadedData.Length <> 0 Then
            ResultDetailedData = fnCreateLoggedDataCSVFile(Splash, enDownloadType.ShortTerm, ShortTerm_DownloadedData, DownloadFolder, StrPhaseNameExtension, DateStamp, DefaultSettingsTemplate.DetailedDataTemplate.Clone)
            If ResultDetailedData = False Then
                If RAndDModeEnabled = True Then
                    MsgBox("Short term data length = 0")
                End If
                Return False
            End If
        End If

        Splash.ReportRawDataDownloadProgress("Saving Daily Summary Data")
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(10)
        System.Windows.Forms.Application.DoEvents()

        If Not LongTerm_DownloadedData Is Nothing AndAlso LongTerm_DownloadedData.Length <> 0 Then
            ResultDailySummaryData = fnCreateLoggedDataCSVFile(Splash, enDownloadType.LongTerm, LongTerm_DownloadedData, DownloadFolder, StrPhaseNameExtension, DateStamp, DefaultSettingsTemplate.DailySummaryDataTemplate.Clone)
            If ResultDailySummaryData = False Then
                If RAndDModeEnabled = True Then
                    MsgBox("Long term data length = 0")
                End If
                Return False
            End If
        End If

        'save file containing info about SP PRO at the time of raw data download 
        StringVersionNumberFilename = DownloadFolder & "\" & SiteFileName & "_" & StrPhaseNameExtension & "VersionInfo_" & DateStamp & ".CSV"

        ' Twenty rows of label and value. Row 1 holds only a description, so its second cell stays
        ' Nothing. The file is written each time this function writes data for a unit.
        Dim inverterInfoArray(19, 1) As String

        inverterInfoArray(0, 0) = "File Created By:"
        inverterInfoArray(0, 1) = "SP LINK Ver. " & FullSoftwareVersion
        inverterInfoArray(1, 0) = "This file contains information relating to the state of the inverter at time of raw data download"
        inverterInfoArray(2, 0) = "SP PRO Firmware Version:"
        inverterInfoArray(2, 1) = "Build: " & InverterEmbededSoftwareVersion & " Date/Time: " & InverterEmbededSoftwareBuildDateAndTime
        inverterInfoArray(3, 0) = "Inverter Unit Model Number:"
        inverterInfoArray(3, 1) = UnitModelNumber
        inverterInfoArray(4, 0) = "Inverter Unit Serial Number:"
        inverterInfoArray(4, 1) = UnitSerialNumber
        inverterInfoArray(5, 0) = "Inverter Unit Revision Number:"
        inverterInfoArray(5, 1) = UnitRevNumber
        inverterInfoArray(6, 0) = "Inverter Unit Mod Status:"
        inverterInfoArray(6, 1) = UnitModStatus

        inverterInfoArray(7, 0) = "Inverter Control PCA Serial Number:"
        inverterInfoArray(7, 1) = ControlPCASerialNumber
        inverterInfoArray(8, 0) = "Inverter Control PCA Rev Number:"
        inverterInfoArray(8, 1) = ControlPCARevNumber
        inverterInfoArray(9, 0) = "Inverter Control PCA Mod Status:"
        inverterInfoArray(9, 1) = ControlPCAModStatus

        inverterInfoArray(10, 0) = "Inverter PM1 Serial Number:"
        inverterInfoArray(10, 1) = PM1SerialNumber
        inverterInfoArray(11, 0) = "Inverter PM1 Rev Number:"
        inverterInfoArray(11, 1) = PM1RevNumber
        inverterInfoArray(12, 0) = "Inverter PM1 Mod Status:"
        inverterInfoArray(12, 1) = PM1ModStatus

        inverterInfoArray(13, 0) = "Inverter PM2 Serial Number:"
        inverterInfoArray(13, 1) = PM2SerialNumber
        inverterInfoArray(14, 0) = "Inverter PM2 Rev Number:"
        inverterInfoArray(14, 1) = PM2RevNumber
        inverterInfoArray(15, 0) = "Inverter PM2 Mod Status:"
        inverterInfoArray(15, 1) = PM2ModStatus

        inverterInfoArray(16, 0) = "Inverter Comms Card Serial Number:"
        inverterInfoArray(16, 1) = UnitCommsCardSerialNumber
        inverterInfoArray(17, 0) = "Inverter Comms Card Revision Number:"
        inverterInfoArray(17, 1) = UnitCommsCardRevNumber
        inverterInfoArray(18, 0) = "Inverter Comms Card Mod Status:"
        inverterInfoArray(18, 1) = UnitCommsCardModStatus
        inverterInfoArray(19, 0) = "Inverter Comms Card Firmware Version:"
        inverterInfoArray(19, 1) = UnitCommsCardEmbededSoftwareVersion
        subCreateAndWriteToCSVFile(StringVersionNumberFilename, inverterInfoArray)



        Return True
    End Function

    'Returns false on failure
    Private Function fnCreateLoggedDataCSVFile(ByVal Splash As splashShowProgress, ByRef LoggedDataType As enDownloadType, ByRef LoggedDataRecords() As Object, ByVal PathOfDownloadFolder As String, ByVal PhaseLabel As String, ByVal DateStampToUseInFilename As String, ByVal DataTemplateArray(,) As String) As Boolean
        Dim Howmanyfields, loopa As Integer
        Dim EventDataFileName, EventDataForCSVFile, ContentsDescriptor As String
        Dim TheCSVFileFullPath As String
        Dim TwoDimStringArrayToBeWrittenToCSVFile(,) As String

        ' Maps the type to the file part and display name: Events to EventData, ShortTerm to
        ' DetailedData and LongTerm to DailySummaryData. Every other value fails with a splash
        ' message.
        Select Case LoggedDataType
            Case enDownloadType.All
                If RAndDModeEnabled = True Then
                    Splash.ReportRawDataDownloadFailure("Download failed. Failed to write data to CSV file.", "There was invalid data passed into: fnCreateLoggedDataCSVFile")
                Else
                    Splash.ReportRawDataDownloadFailure("Download failed. Failed to write data to CSV file.", "")
                End If

                Return False
            Case enDownloadType.Events
                ContentsDescriptor = "EventData"
                EventDataFileName = ContentsDescriptor
                EventDataForCSVFile = "Event Data"
            Case enDownloadType.LongTerm
                ContentsDescriptor = "DailySummaryData"
                EventDataFileName = ContentsDescriptor
                EventDataForCSVFile = "Daily Summary Data"
            Case enDownloadType.ShortTerm
                ContentsDescriptor = "DetailedData"
                EventDataFileName = ContentsDescriptor
                EventDataForCSVFile = "Detailed Data"
            Case Else
                If RAndDModeEnabled = True Then
                    Splash.ReportRawDataDownloadFailure("Download failed. Failed to write data to CSV file.", "There was invalid data passed into: fnCreateLoggedDataCSVFile")
                Else
                    Splash.ReportRawDataDownloadFailure("Download failed. Failed to write data to CSV file.", "")
                End If

                Return False
        End Select


        'Next test that both template array and DetailedDataArrayLength are the same number
        'if not then exit with error.
        If DataTemplateArray.GetLength(1) = LoggedDataRecords(0).LogDataAsStringArray.Length Then
            'all good then carry on
        Else
            ' A width mismatch between the template and the first record fails before anything is
            ' written.
            Splash.ReportRawDataDownloadFailure("Download Failed: Failed to write " & EventDataForCSVFile & " data to CSV file.", "The template file width is different to that of the logged data record." & vbNewLine & "Try reinstalling SP LINK to resolve this problem.")
            Return False
        End If

        'redimension the two dimensional string array ready to add contents
        ReDim TwoDimStringArrayToBeWrittenToCSVFile((LoggedDataRecords.Length + DataTemplateArray.GetUpperBound(0)), (LoggedDataRecords(0).LogDataAsStringArray.length - 1)) 'redimesion array ready to add contents

        'first add the header to the two dimmensional string array
        For loopa = 0 To DataTemplateArray.GetUpperBound(0)
            For Howmanyfields = 0 To (LoggedDataRecords(0).LogDataAsStringArray.length - 1)
                TwoDimStringArrayToBeWrittenToCSVFile(loopa, Howmanyfields) = DataTemplateArray(loopa, Howmanyfields) 'populate array
            Next Howmanyfields
        Next loopa

        'second add the data to be convered to CSV to the two dimensional string array
        For loopa = 0 To LoggedDataRecords.Length - 1
            ' Record loopa goes to row loopa + 1, directly below template row 0.
            For Howmanyfields = 0 To (LoggedDataRecords(0).LogDataAsStringArray.length - 1)
                TwoDimStringArrayToBeWrittenToCSVFile(loopa + 1, Howmanyfields) = LoggedDataRecords(loopa).LogDataAsStringArray(Howmanyfields) 'populate array
            Next Howmanyfields
        Next loopa

        'finally write data to the CSV file
        TheCSVFileFullPath = ""

        ' The site name is read again from CurrentSiteFileNameAndLoc. PhaseLabel already ends with
        ' an underscore or is empty, giving names like Site_L2_EventData_<stamp>.CSV.
        If CurrentSiteFileNameAndLoc <> "" Then
            Dim FileDescriptor As String
            FileDescriptor = fnRemoveFileExtension(fnLastNameOfPath(CurrentSiteFileNameAndLoc))
            TheCSVFileFullPath = PathOfDownloadFolder & "\" & FileDescriptor & "_" & PhaseLabel & EventDataFileName & "_" & DateStampToUseInFilename & ".CSV"
            subCreateAndWriteToCSVFile(TheCSVFileFullPath, TwoDimStringArrayToBeWrittenToCSVFile)
        Else
            Splash.ReportRawDataDownloadFailure("Download Failed: Failed to write data to CSV file.", "There is no site file saved!" & vbNewLine & "Try reinstalling SP LINK to resolve this problem.")
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Demonstration that fills five integers with random values from 1 to 6, since Int(6 × Rnd() +
    ''' 1) maps Rnd's 0 ≤ r &lt; 1 onto 1 to 6. It sorts them ascending with the same pairwise
    ''' exchange as fnSortArrayOfLoggedDataRecordsByDateStampUsingBubbleSort and then shows a
    ''' message box. The sorted values are neither returned nor displayed.
    ''' </summary>
    Friend Sub SortByBubble()
        Dim i, j, Temp As Integer
        Dim X(4) As Integer
        Dim z As Integer
        Randomize()
        z = CInt(Int((6 * Rnd()) + 1))

        For i = 0 To X.Length - 1 'Populate the array randomly
            z = CInt(Int((6 * Rnd()) + 1))
            X(i) = z
        Next i

        For k = 0 To X.Length - 1

        Next

        'Next Sort the array ...
        For j = 0 To X.Length - 1

            For i = j + 1 To X.Length - 1
                ' Swapping whenever position j holds the larger value leaves the smallest
                ' remaining value at j after each pass of j.
                If X(j) > X(i) Then
                    'just use a temp variable
                    Temp = X(j)
                    X(j) = X(i)
                    X(i) = Temp
                End If
            Next i

        Next j

        For k = 0 To X.Length - 1

        Next

        MsgBox("Sort by ...done")

    End Sub

    ''' <summary>
    ''' Demonstration insertion sort on a fixed seven-value array, ending with a message box. The
    ''' result, 3, 3, 4, 5, 7, 9, 12, is neither returned nor shown.
    ''' </summary>
    Friend Sub SortByInsertion()
        Dim X() As Integer = {7, 3, 5, 9, 4, 12, 3}
        Dim i, j, Temp As Integer


        Randomize()

        For j = 0 To X.Length - 1

        Next j

        'Next Sort the array ...
        For j = 1 To X.Length - 1

            ' Each pass lifts X(j) out and shifts larger values one place right until a smaller or
            ' equal value is found, so equal values keep their order. For example, j = 1 lifts 3,
            ' shifts 7 to index 1 and puts 3 at index 0, giving 3, 7, 5, 9, 4, 12, 3.
            Temp = X(j)

            i = j - 1
            Do While i >= 0 AndAlso X(i) > Temp 'when i becomes -1 the loop ends before X(i) is read
                X(i + 1) = X(i)
                i -= 1
            Loop

            X(i + 1) = Temp

        Next j

        For i = 0 To X.Length - 1

        Next

        MsgBox("Sort by ...done")
    End Sub

    ''' <summary>
    ''' Appends the records in one block of received words to ArrayOfLoggedDataRecords, one record
    ''' per SizeOfEachLogEntry words, building the class chosen by DataType. The ByRef array is
    ''' resized with ReDim Preserve, so the caller's variable ends up with the old records followed
    ''' by the new ones. When it is one of this module's record arrays, its growing Length is what
    ''' the wait loops in the fnDownload functions compare with their targets.
    ''' </summary>
    Friend Sub subUnPackMainData(ByVal DataReceivedArray() As UShort, ByVal SizeOfEachLogEntry As Integer, ByRef ArrayOfLoggedDataRecords() As Object, ByVal DataType As enLoggedDataType)
        Dim tempDataStructure() As UShort
        Dim i, PreviouslyAcquiredEntries, NumberOfEntries As Integer

        'how many entries in the DataRecievedArray ?
        NumberOfEntries = CInt(DataReceivedArray.Length \ SizeOfEachLogEntry)

        ' Both branches give the old length + 1, so the new records start at the old length as
        ' index. Words past the last whole entry are dropped by the integer division, and
        ' SizeOfEachLogEntry must be above zero or that division throws.
        If ArrayOfLoggedDataRecords.Length = 0 Then
            PreviouslyAcquiredEntries = 1
        Else
            PreviouslyAcquiredEntries = ArrayOfLoggedDataRecords.Length + 1
        End If

        'Resize storage array to handle new entries
        ReDim Preserve ArrayOfLoggedDataRecords((ArrayOfLoggedDataRecords.Length + NumberOfEntries - 1))


        'extract data structure from array of all data
        For i = 0 To (NumberOfEntries - 1)
            ' A fresh array is made on each pass, so no two records are handed the same array. For
            ' example, with 4 records already held and 30 words of size 10, there are 3 entries,
            ' the array grows to 7 and the new records go to indices 4, 5 and 6.
            ReDim tempDataStructure(SizeOfEachLogEntry - 1)
            Array.Copy(DataReceivedArray, i * SizeOfEachLogEntry, tempDataStructure, 0, SizeOfEachLogEntry)

            ' A DataType outside the four members leaves its new slots Nothing after the resize.
            Select Case DataType
                Case enLoggedDataType.OperationalEvents

                    ArrayOfLoggedDataRecords(PreviouslyAcquiredEntries - 1 + i) = New clsEventRecord(tempDataStructure, clsEventRecord.enEventType.Operational, 0)

                Case enLoggedDataType.AlertEvents

                    ArrayOfLoggedDataRecords(PreviouslyAcquiredEntries - 1 + i) = New clsEventRecord(tempDataStructure, clsEventRecord.enEventType.Alert, 0)


                Case enLoggedDataType.DetailedData


                    ArrayOfLoggedDataRecords(PreviouslyAcquiredEntries - 1 + i) = New clsShortTermRecord(tempDataStructure)

                Case enLoggedDataType.DailySummaryData

                    ArrayOfLoggedDataRecords(PreviouslyAcquiredEntries - 1 + i) = New clsLongTermRecord(tempDataStructure)

            End Select
        Next
    End Sub

    ''' <summary>
    ''' Drops queued main-data reads for all four log types, then empties the four record arrays and
    ''' zeroes each type's logging info, sector table and found-range fields. The SearchStatus
    ''' fields are left as they are; fnDoActualDownloadingOfLoggedData presets its own before
    ''' polling.
    ''' </summary>
    Friend Sub ReInitialiseRawDataDownloadSystem()
        'Remove any pending read requests
        TXBuffer.RemoveRequests(enFrom.Read_OperationalEvents_MainData)
        TXBuffer.RemoveRequests(enFrom.Read_AlertEvents_MainData)
        TXBuffer.RemoveRequests(enFrom.Read_DetailedLoggedData_MainData)
        TXBuffer.RemoveRequests(enFrom.Read_DailySummaryLoggedData_MainData)

        'reset all info regarding logging structures

        OperationalEvent_ArrayOfLogedDataRecords = New clsEventRecord() {} 'redefine the array back to the start
        OperationalEvents_NumberOfSectorsUsed = 0
        OperationalEvents_SizeOfEachLogEntry = 0
        OperationalEvents_AddressOfCurrentLog = 0
        OperationalEvents_NumberOfEntries = 0
        OperationalEvents_SectorStartAndFinishAddresses = New UInteger() {}
        OperationalEvents_StartAddressOfFoundRange = 0
        OperationalEvents_EndAddressOfFoundRange = 0
        OperationalEvents_NumberOfFoundEntries = 0


        AlertEvent_ArrayOfLogedDataRecords = New clsEventRecord() {}
        AlertEvents_NumberOfSectorsUsed = 0
        AlertEvents_SizeOfEachLogEntry = 0
        AlertEvents_AddressOfCurrentLog = 0
        AlertEvents_NumberOfEntries = 0
        AlertEvents_SectorStartAndFinishAddresses = New UInteger() {}
        AlertEvents_StartAddressOfFoundRange = 0
        AlertEvents_EndAddressOfFoundRange = 0
        AlertEvents_NumberOfFoundEntries = 0


        ShortTerm_ArrayOfLoggedDataRecords = New clsShortTermRecord() {}
        DetailedLoggedData_NumberOfSectorsUsed = 0
        DetailedLoggedData_SizeOfEachLogEntry = 0
        DetailedLoggedData_AddressOfCurrentLog = 0
        DetailedLoggedData_NumberOfEntries = 0
        DetailedLoggedData_SectorStartAndFinishAddresses = New UInteger() {}
        DetailedLoggedData_StartAddressOfFoundRange = 0
        DetailedLoggedData_EndAddressOfFoundRange = 0
        DetailedLoggedData_NumberOfFoundEntries = 0


        LongTerm_ArrayOfLoggedDataRecords = New clsLongTermRecord() {}
        DailySummaryLoggedData_NumberOfSectorsUsed = 0
        DailySummaryLoggedData_SizeOfEachLogEntry = 0
        DailySummaryLoggedData_AddressOfCurrentLog = 0
        DailySummaryLoggedData_NumberOfEntries = 0
        DailySummaryLoggedData_SectorStartAndFinishAddresses = New UInteger() {}
        DailySummaryLoggedData_StartAddressOfFoundRange = 0
        DailySummaryLoggedData_EndAddressOfFoundRange = 0
        DailySummaryLoggedData_NumberOfFoundEntries = 0

    End Sub

    ''' <summary>
    ''' Logging-info fields for operational events, filled ByRef through
    ''' fnDoActualDownloadingOfLoggedData. Zero sectors means the logging-info reply has not arrived
    ''' yet.
    ''' </summary>
    Friend OperationalEvents_NumberOfSectorsUsed As Integer
    ''' <summary>
    ''' Entry size, used as the step between entry addresses in
    ''' subAddLoggedDatarequestsToTheTXBuffer and as the basis of every record read length.
    ''' </summary>
    Friend OperationalEvents_SizeOfEachLogEntry As Integer
    ''' <summary>
    ''' Start address of the backward walk when no date range is requested.
    ''' </summary>
    Friend OperationalEvents_AddressOfCurrentLog As UInteger
    ''' <summary>
    ''' Entry count used as the limit when no range is requested; zero ends the download with no
    ''' records.
    ''' </summary>
    Friend OperationalEvents_NumberOfEntries As Integer
    ''' <summary>
    ''' Start and finish address of each sector, at indices 2k and 2k + 1; an empty array means the
    ''' sector table has not arrived.
    ''' </summary>
    Friend OperationalEvents_SectorStartAndFinishAddresses() As UInteger = {}
    ''' <summary>
    ''' Search progress code polled during a range request: 1 means in progress, 3 found and 4
    ''' nothing in range.
    ''' </summary>
    Friend OperationalEvents_SearchStatus As UInteger
    Friend OperationalEvents_StartAddressOfFoundRange As UInteger
    ''' <summary>
    ''' Address from which a range download starts reading backwards.
    ''' </summary>
    Friend OperationalEvents_EndAddressOfFoundRange As UInteger
    ''' <summary>
    ''' Caps the number of entries read for a range download.
    ''' </summary>
    Friend OperationalEvents_NumberOfFoundEntries As UInteger

    ''' <summary>
    ''' Operational event records of the current unit in arrival order; comparing their count with
    ''' the target ends the wait in fnDownloadEventData.
    ''' </summary>
    Friend OperationalEvent_ArrayOfLogedDataRecords() As clsEventRecord = {}

    ''' <summary>
    ''' Same layout and use as the operational event fields, for alert events.
    ''' </summary>
    Friend AlertEvents_NumberOfSectorsUsed As Integer
    Friend AlertEvents_SizeOfEachLogEntry As Integer
    Friend AlertEvents_AddressOfCurrentLog As UInteger
    Friend AlertEvents_NumberOfEntries As Integer
    Friend AlertEvents_SectorStartAndFinishAddresses() As UInteger = {}
    Friend AlertEvents_SearchStatus As UInteger
    Friend AlertEvents_StartAddressOfFoundRange As UInteger
    Friend AlertEvents_EndAddressOfFoundRange As UInteger
    Friend AlertEvents_NumberOfFoundEntries As UInteger

    ''' <summary>
    ''' Alert event records of the current unit, appended after the operational events in the
    ''' EventData CSV.
    ''' </summary>
    Friend AlertEvent_ArrayOfLogedDataRecords() As clsEventRecord = {}

    ''' <summary>
    ''' Same layout and use as the operational event fields, for detailed data.
    ''' </summary>
    Friend DetailedLoggedData_NumberOfSectorsUsed As Integer
    Friend DetailedLoggedData_SizeOfEachLogEntry As Integer
    Friend DetailedLoggedData_AddressOfCurrentLog As UInteger
    Friend DetailedLoggedData_NumberOfEntries As Integer
    Friend DetailedLoggedData_SectorStartAndFinishAddresses() As UInteger = {}
    Friend DetailedLoggedData_SearchStatus As UInteger
    Friend DetailedLoggedData_StartAddressOfFoundRange As UInteger
    Friend DetailedLoggedData_EndAddressOfFoundRange As UInteger
    Friend DetailedLoggedData_NumberOfFoundEntries As UInteger

    ''' <summary>
    ''' Detailed records of the current unit, written as the DetailedData CSV.
    ''' </summary>
    Friend ShortTerm_ArrayOfLoggedDataRecords() As clsShortTermRecord = {}

    ''' <summary>
    ''' Same layout and use as the operational event fields, for daily summary data.
    ''' </summary>
    Friend DailySummaryLoggedData_NumberOfSectorsUsed As Integer
    Friend DailySummaryLoggedData_SizeOfEachLogEntry As Integer
    Friend DailySummaryLoggedData_AddressOfCurrentLog As UInteger
    Friend DailySummaryLoggedData_NumberOfEntries As Integer
    Friend DailySummaryLoggedData_SectorStartAndFinishAddresses() As UInteger = {}
    Friend DailySummaryLoggedData_SearchStatus As UInteger
    Friend DailySummaryLoggedData_StartAddressOfFoundRange As UInteger
    Friend DailySummaryLoggedData_EndAddressOfFoundRange As UInteger
    Friend DailySummaryLoggedData_NumberOfFoundEntries As UInteger

    ''' <summary>
    ''' Daily summary records of the current unit, written as the DailySummaryData CSV.
    ''' </summary>
    Friend LongTerm_ArrayOfLoggedDataRecords() As clsLongTermRecord = {}

    ''' <summary>
    ''' Folder of the current run, set by CreateDownloadFolder and used for the CSV, configuration
    ''' and zip paths.
    ''' </summary>
    Friend DownloadFolder As String = ""

End Module
