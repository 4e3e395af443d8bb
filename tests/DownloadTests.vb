Imports SP_LINK

Public Class DownloadTests

    ''' <summary>
    ''' Performance › Download All, Download Today's and Custom Download from the device stand-in
    ''' (its clock at 2024-05-02 13:00, among its logged records), then a /Download run from the
    ''' command line of the same site.
    ''' </summary>
    <Fact>
    Public Sub DownloadsWriteTheDevicesLogsToCsvFilesAndZipThem()
        Dim Port As Integer
        Dim Device = StartDevice(SampleDevice() & vbLf & "clock-offset = " & CLng((New Date(2024, 5, 2, 13, 0, 0) - Now).TotalSeconds), Port)
        Dim SiteFile As String = Path.Combine(NewFolder(), "Downloads", "Downloads.SPLS")
        Try
            Using New SiteRegistryKept
                Using Program As TheProgram = TheProgram.Start()
                    Program.Run(AddressOf DownloadFromTheMenus, {Port.ToString, SiteFile})
                End Using

                Dim Before() As String = Directory.GetDirectories(Path.GetDirectoryName(SiteFile))
                Dim CommandLine As New ProcessStartInfo("mono", """" & Path.Combine(TheProgram.ProgramFolder, "SPLINK.exe") & """ ""/PerformanceSite:" & SiteFile & """ /Download") With {.UseShellExecute = False}
                Using Run As Process = Process.Start(CommandLine)
                    Dim Ended As Boolean = Run.WaitForExit(120000)
                    If Not Ended Then Run.Kill()
                    Assert.True(Ended, "The command-line download did not end.")
                End Using
                Dim Folder As String = Directory.GetDirectories(Path.GetDirectoryName(SiteFile)).Except(Before).Single
                Assert.Equal(6, Rows(Folder, "EventData").Length)
                Assert.Equal(3, Rows(Folder, "DetailedData").Length)
                Assert.Equal(3, Rows(Folder, "DailySummaryData").Length)
                AssertZipped(Folder, 5)
            End Using
        Finally
            Device.Stop()
        End Try
    End Sub

    Private Shared Sub DownloadFromTheMenus(ByVal PortAndSite() As String)
        ' A site saved where the test runs its command line, reaching the device over the network;
        ' the device's clock is left as it is (Service › Disable Auto Time Setting).
        MainWindow.tbSiteName.Text = "Downloads"
        MainWindow.cbConnectionType.Text = "Network"
        MainWindow.tbIPAddress.Text = "127.0.0.1"
        MainWindow.tbIPPort.Text = PortAndSite(0)
        Directory.CreateDirectory(Path.GetDirectoryName(PortAndSite(1)))
        mSite.SaveSiteToFile(PortAndSite(1))
        Assert.True(mSite.LoadUserDefinedSite(PortAndSite(1)))
        MainWindow.cbDisableAutoTimeSetting.Checked = True
        Connect()

        ' Download All: every record, decoded as the CSV headers say, and the result offers the
        ' download folder.
        MainWindow.mnuDownloadAll.PerformClick()
        Dim Folder As String = CompletedDownload()
        Dim Events() As String = Rows(Folder, "EventData")
        Assert.Equal(6, Events.Length)
        Assert.Contains("""2024-05-02 18:05:00"",""Operational"",""110"",""Code 110""", Events)
        Assert.Contains("""2024-05-02 12:30:00"",""Alert"",""8"",""Code 8""", Events)
        Dim Detailed() As String = Rows(Folder, "DetailedData")
        Assert.Equal(3, Detailed.Length)
        Assert.Contains("""2024-05-02 12:00:00"",""51.0"",""54.9"",""85.0"",""2.00"",""3.00"",""229.5"",""0.00"",""0.0"",""Expansion Card Disabled"",""Expansion Card Disabled"",""25.0""", Detailed)
        Dim Daily() As String = Rows(Folder, "DailySummaryData")
        Assert.Equal(3, Daily.Length)
        Assert.Contains("""2024-05-01 00:00:00"",""12.5"",""10.0"",""6.3"",""5.0"",""Expansion Card Disabled"",""Expansion Card Disabled"",""2.0"",""10.0"",""2.0"",""1.0"",""24.0"",""0.0""", Daily)
        Assert.Contains("""Inverter Unit Serial Number:"",""123456""", File.ReadAllLines(Directory.GetFiles(Folder, "*_VersionInfo_*.CSV").Single))
        Assert.Single(Directory.GetFiles(Folder, "*_Config_*.SPLC"))
        AssertZipped(Folder, 5)

        ' Download Today's: from midnight to the device's clock.
        NextSecond()
        MainWindow.mnuDownloadTodays.PerformClick()
        Folder = CompletedDownload()
        Assert.Equal({"""2024-05-02 12:30:00"",""Alert"",""8"",""Code 8""", """2024-05-02 12:00:00"",""Alert"",""7"",""Code 7"""}, Rows(Folder, "EventData"))
        Assert.Equal(3, Rows(Folder, "DetailedData").Length)
        Assert.Single(Rows(Folder, "DailySummaryData"))

        ' Custom Download of the detailed and daily data of two days, after which the program
        ' disconnects as its menu option asks.
        NextSecond()
        Dim DisconnectWasChecked As Boolean = MainWindow.mnuDisconectOnDownloadCompletion.Checked
        If Not DisconnectWasChecked Then MainWindow.mnuDisconectOnDownloadCompletion.PerformClick()
        WhenShown("Custom Download", Sub(Dialog)
                                         With DirectCast(Dialog, diaCustomDownloadConfig)
                                             .chkEventData.Checked = False
                                             .rbDateRange.Checked = True
                                             .dtpStartDate.Value = New Date(2024, 5, 1)
                                             .dtpEndDate.Value = New Date(2024, 5, 2)
                                             .btnOk.PerformClick()
                                         End With
                                     End Sub)
        MainWindow.mnuCustomDownload.PerformClick()
        Folder = CompletedDownload()
        Assert.Empty(Directory.GetFiles(Folder, "*_EventData_*"))
        Assert.Equal(3, Rows(Folder, "DetailedData").Length)
        Assert.Equal(2, Rows(Folder, "DailySummaryData").Length)
        Assert.Equal(enConnectionStatus.Disconnected, mGLOBALS.ConnectionStatus)
        If Not DisconnectWasChecked Then MainWindow.mnuDisconectOnDownloadCompletion.PerformClick()
    End Sub

    ''' <summary>
    ''' The folder of the download just finished, once its result dialog shows, which it closes.
    ''' </summary>
    Private Shared Function CompletedDownload() As String
        Dim Result As splashShowProgress = Application.OpenForms.OfType(Of splashShowProgress).Last
        Assert.Equal("Download completed", Result.lblHeadingText.Text)
        Assert.True(Result.btnOpenDwnldFolder.Visible)
        Assert.True(Directory.Exists(mRawDataDownload.DownloadFolder))
        Result.btnCancel.PerformClick()
        Return mRawDataDownload.DownloadFolder
    End Function

    ''' <summary>
    ''' Waits into the next second, as each download's folder is named after its second.
    ''' </summary>
    Private Shared Sub NextSecond()
        Dim Second As Integer = Now.Second
        WaitFor(Function() Now.Second <> Second, 2)
    End Sub

    ''' <summary>
    ''' The data rows of the download folder's CSV file of the kind given.
    ''' </summary>
    Private Shared Function Rows(ByVal Folder As String, ByVal Kind As String) As String()
        Return File.ReadAllLines(Directory.GetFiles(Folder, "*_" & Kind & "_*.CSV").Single).Skip(1).ToArray
    End Function

    ''' <summary>
    ''' The folder's archive, which 7-Zip writes while the program goes on, holds its files: this
    ''' machine's 7za lists them once it is whole.
    ''' </summary>
    Private Shared Sub AssertZipped(ByVal Folder As String, ByVal NumberOfFiles As Integer)
        Dim Listing() As String = {}
        Dim Until As Date = Now.AddSeconds(30)
        Do
            Dim Archive() As String = Directory.GetFiles(Folder, "*_PerformanceDataArchive_*.zip")
            If Archive.Length = 1 Then
                Using SevenZip As Process = Process.Start(New ProcessStartInfo("7za", "l -ba """ & Archive(0).Replace("\"c, Path.DirectorySeparatorChar) & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Listing = SevenZip.StandardOutput.ReadToEnd.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
                    SevenZip.WaitForExit()
                    If SevenZip.ExitCode <> 0 Then Listing = {}
                End Using
            End If
            Threading.Thread.Sleep(100)
        Loop Until Listing.Length = NumberOfFiles Or Now > Until
        Assert.Equal(NumberOfFiles, Listing.Length)
    End Sub

End Class
