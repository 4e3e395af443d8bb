' Drives one status window whose heading, detail line, progress bar, tick box, passcode box and
' buttons are rearranged by a family of Report methods for connecting, searching, disconnecting,
' modem programming, data download, settings changes and yes/no questions. Each Report method
' shows or hides the controls its state needs, lays out the bar and button row from the form
' width, sets the texts and, in some cases, pumps messages in a sleep loop until a time runs out
' or a button flag is set. The button handlers and the passcode box mostly just set
' OkButtonWasPushed or CancelButtonWasPushed, or close the form, so the waiting methods learn of
' user input only through those shared fields. The owner form is disabled while this form is
' loaded and re-enabled when it closes. The flags are cleared on Load and in AskYesNo but not by
' the other methods.
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading

''' <summary>
''' Must be shown with an owner, because Load and FormClosed use Me.Owner with no null check. The
''' Report methods touch controls directly and pump with Application.DoEvents, so they are meant to
''' be called on the thread that owns the form.
''' </summary>
Public NotInheritable Class splashShowProgress

    ''' <summary>
    ''' Runs once when the form first loads. It hides the form in minimised command-line runs,
    ''' disables the owner so it cannot be used while this panel is up, and clears both button flags
    ''' so a press left over from an earlier use cannot end a new wait at once.
    ''' </summary>
    Private Sub SplashScreenConfiguration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim EntryAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly()
        Dim productTitle As String = "SP_LINK"
        ' Layout is suspended while several properties change and resumed below, so the form lays
        ' out once instead of after each change.
        SuspendLayout()
        BackgroundImage = bmpSplashWaves
        btnOpenDwnldFolder.Visible = False
        'add a check to make this form invisible if there is a CLI command given 
        If FoundCLI_Minimise = True Then
            Me.Visible = False
        Else
            Me.Visible = True
        End If

        ' With no owner, Me.Owner is Nothing and this line throws a NullReferenceException, so
        ' callers must pass an owner when showing the form.
        Me.Owner.Enabled = False

        ' Every wait loop in the class exits as soon as either flag is True, so both start False
        ' here.
        OkButtonWasPushed = False
        CancelButtonWasPushed = False

        Me.Owner.Enabled = False
        btnCancel.Text = "Cancel"
        Me.ResumeLayout()
        ' Forces an immediate paint so the panel is drawn before the caller goes on to a blocking
        ' step.
        Refresh()
    End Sub


    ''' <summary>
    ''' Undoes the owner lock taken in Load and gives the owner focus back. The cancel caption is
    ''' reset because several Report methods relabel this button to Ok or No.
    ''' </summary>
    Private Sub SplashScreenConfiguration_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Owner.Enabled = True
        Me.Owner.Activate()
        btnCancel.Text = "Cancel"

    End Sub

    ''' <summary>
    ''' Shared by every state that shows btnCancel, including those where it is captioned Ok or No.
    ''' It sets the cancel flag, adjusts the connection status and closes the form, which runs
    ''' FormClosed and also ends the loops that wait on Me.Visible.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelButtonWasPushed = True
        ' A busy download falls back to plain Connected, Connected is left as it is, and any other
        ' status, such as one still connecting, is set to Disconnected.
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
        ElseIf ConnectionStatus <> enConnectionStatus.Connected Then
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Disconnected)
        End If

        Me.Close()
    End Sub
    ''' <summary>
    ''' Does not close the form. It only raises the OK flag for whichever wait loop or caller is
    ''' polling it. While the passcode box is shown, an empty box leaves the flag unset, so pressing
    ''' OK with nothing typed does nothing.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If tbPassword.Visible Then
            If tbPassword.Text <> "" Then OkButtonWasPushed = True
        Else
            OkButtonWasPushed = True
        End If
    End Sub
    ''' <summary>
    ''' Opens the download folder through the shell, returns a busy-downloading status to Connected
    ''' and closes the panel.
    ''' </summary>
    Private Sub btnOpenDwnldFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDwnldFolder.Click
        Process.Start(DownloadFolder)
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
        End If
        Me.Close()

    End Sub

    ''' <summary>
    ''' Copies the viewer workbook from the resource folder into the download folder and opens the
    ''' copy. If the template is missing, it opens the download folder instead. In either case it
    ''' then returns a busy-downloading status to Connected and closes the form.
    ''' </summary>
    Private Sub btnLaunchPerformanceViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLaunchPerformanceViewer.Click
        ' No separator is added between ResourceFolderPath and the file name, unlike the
        ' DownloadFolder path on the next line, so ResourceFolderPath is used exactly as it is
        ' stored.
        Dim AppPath As String = ResourceFolderPath & "SPPRO Performance Data Viewer.xls"
        Dim PerformanceViewerPath As String = DownloadFolder & "\" & "SPPRO Performance Data Viewer.xls"
        If File.Exists(AppPath) Then
            Try
                ' The two-argument File.Copy does not overwrite. If a copy already sits in the
                ' download folder it throws, the catch shows the message, and the workbook is not
                ' opened.
                File.Copy(AppPath, PerformanceViewerPath)
                Process.Start(PerformanceViewerPath)
            Catch ex As Exception
                MsgBox("Could not copy file. It might be in use.")
            End Try
        Else
            Process.Start(DownloadFolder)
        End If
        If ConnectionStatus = enConnectionStatus.Connected_BusyDownloading Then
            fclsMain.ChangeConnectionStatus(enConnectionStatus.Connected)
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the passcode box to a whole number from 1 to 65535 with no leading zero, and lets
    ''' Enter act as the OK button when the box is not empty.
    ''' </summary>
    Private Sub tbPassword_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbPassword.KeyPress
        If (e.KeyChar = ChrW(Keys.Enter) Or e.KeyChar = ChrW(Keys.LineFeed)) Then 'check on teh enter key
            If sender.text <> "" Then 'check to see if the user has entered anything
                OkButtonWasPushed = True 'handle on the password event
            End If
        Else

            ' Setting e.Handled to True stops the character from reaching the box, so only
            ' backspace and the digits 0 to 9 are typed.
            If e.KeyChar = ChrW(Keys.Back) Or _
                e.KeyChar = "0" Or e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or _
                e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Then

            Else

                e.Handled = True
            End If
        End If

        ' Val reads the current text with the new character appended. For example, with "6553" in
        ' the box, typing 6 gives 65536 and is rejected, while typing 5 gives 65535 and is
        ' accepted. Backspace is exempt so that an over-long value can always be shortened.
        If Val(sender.text & e.KeyChar) > 65535 And Not e.KeyChar = ChrW(Keys.Back) Then
            e.Handled = True

        End If
        ' A zero is refused only as the first character, so "10" can be typed but a value cannot
        ' start with 0.
        If e.KeyChar = "0" And (sender.text = "") Then e.Handled = True

    End Sub

#Region " Start -------- Text Update Routines -------- Start "

    ''' <summary>
    ''' Blocks for about ReadingTimeInMS in 50 ms steps while keeping the form responsive, and
    ''' returns early once either button flag is set. For example, 120 ms runs passes at counters 0,
    ''' 50 and 100, so it waits about 150 ms in total. A time of zero or less returns at once.
    ''' </summary>
    Friend Sub WaitForReadingTime(ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer

        ProgressBarCounter = 0
        While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
            ' Times under 50 ms get one exact sleep and return, so 30 ms waits 30 ms rather than
            ' being rounded up to a full 50 ms step.
            If ReadingTimeInMS < 50 Then
                Thread.Sleep(ReadingTimeInMS)
                ' DoEvents lets queued clicks and key presses run their handlers during the wait.
                ' Without it the form would freeze and the flags could never change inside the
                ' loop.
                System.Windows.Forms.Application.DoEvents()
                Exit Sub
            Else
                Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
            End If
            ProgressBarCounter += 50
        End While
    End Sub
    ''' <summary>
    ''' Shows the connecting heading with a marquee bar and a Cancel button, then waits up to
    ''' ReadingTimeInMS. When UseSplashScreen is False, nothing on the form changes and the method
    ''' returns at once without waiting.
    ''' </summary>
    Friend Sub ReportConnectProgress(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = True
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            btnCancel.Text = "Cancel"
            ' The Y set here from the form height is replaced straight away by
            ' PositionProgressBarLeft, which moves the bar to (18, 123). The button row below
            ' takes its Y from the bar, so it also lands at 123.
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            ' The bar width leaves room for the cancel button and the margins. For a 400-wide form
            ' and a 75-wide button, the width is 400 - 75 - 28 - 18 = 279, so the bar runs from 18
            ' to 297.
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ' ProgressBarCounter is reused here as an x coordinate. With the same numbers, the
            ' button goes at 400 - 75 - 18 = 307, leaving a 10 pixel gap after the bar.
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            lblHeadingText.Text = "Please wait ... connecting to SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            ' Paints the new text before the blocking wait, so it is visible even when the reading
            ' time is zero.
            Refresh()
            WaitForReadingTime(ReadingTimeInMS)
        End If
    End Sub
    ''' <summary>
    ''' Shows a failure heading with a single button captioned Ok and returns without waiting.
    ''' Pressing the button still runs btnCancel_Click, so it sets the cancel flag, may change the
    ''' connection status and closes the form.
    ''' </summary>
    Friend Sub ReportConnectFailure(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False

            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            ' Only the caption changes. The click still goes to btnCancel_Click, not btnOk_Click.
            btnCancel.Text = "Ok"
            btnCancel.Enabled = True
            btnCancel.Focus()
            lblHeadingText.Text = "Connection failed"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Shows the failure with both OK and Cancel and waits up to 60 seconds for either one. The
    ''' flags are still set when the method returns, so the pressed button can be read from them.
    ''' Cancel also closes the form through its handler.
    ''' </summary>
    Friend Sub ReportConnectFailureWithOkOption(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnCancel.BringToFront()
            btnOk.Visible = True
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Cancel"
            btnCancel.Focus()
            lblHeadingText.Text = "Connection failed"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()

            'now wait for a period of time
            ProgressBarCounter = 0
            ' 60000 ms in 50 ms steps is at most 1200 passes.
            While ProgressBarCounter < 60000 And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
                Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
                ProgressBarCounter += 50
            End While


        End If
    End Sub
    ''' <summary>
    ''' Shows the success heading with every button hidden, then waits ReadingTimeInMS. With no
    ''' buttons shown, clicking the form itself closes it, through splashShowProgress_Click.
    ''' </summary>
    Friend Sub ReportConnectSuccess(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = False
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            lblHeadingText.Text = "Connected to SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            WaitForReadingTime(ReadingTimeInMS)
        End If
    End Sub
    ''' <summary>
    ''' Asks a yes/no question after a successful connect. Yes is btnOk and No is btnCancel, so No
    ''' also closes the form and may change the status. The button positions are not set here, so
    ''' they keep the places an earlier layout gave them. It waits up to 60 seconds.
    ''' </summary>
    Friend Sub ReportConnectSuccessWithYesNoOption(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnOk.Visible = True
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            btnCancel.Text = "No"
            btnOk.Text = "Yes"
            btnOk.Focus()
            lblHeadingText.Text = "Connected to SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            'now wait for a period of time
            ProgressBarCounter = 0
            While ProgressBarCounter < 60000 And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
                Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
                ProgressBarCounter += 50
            End While
        End If

    End Sub
    ''' <summary>
    ''' Unlike the manual connect, this hides the form first when minimised by command line but
    ''' still sets every control, so the wait below runs whether or not the panel is shown.
    ''' </summary>
    Friend Sub ReportAutoConnectProgress(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer
        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = True
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Cancel"
            btnCancel.Focus()
            lblHeadingText.Text = "Please wait ... connecting to SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            ProgressBarCounter = 0
            ' This loop has no under-50 ms shortcut, unlike WaitForReadingTime. A 30 ms reading
            ' time therefore still sleeps one full 50 ms step.
            While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
                Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
                ProgressBarCounter += 50
            End While

        End If
    End Sub
    ''' <summary>
    ''' Shows a refused-connection heading with an Ok button and returns without waiting. In
    ''' minimised command-line runs the form is hidden first.
    ''' </summary>
    Friend Sub ReportAutoConnectFailure(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer
        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = "Connection denied ... disconnected"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()

        End If
    End Sub
    ''' <summary>
    ''' Shows the connected heading with an Ok button and returns at once, hiding the form in
    ''' minimised command-line runs.
    ''' </summary>
    Friend Sub ReportAutoConnectSuccess(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer
        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = "Connected to SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Shows a searching heading with a marquee bar and Cancel, then waits in 50 ms steps up to
    ''' ReadingTimeInMS or until a flag is set.
    ''' </summary>
    Friend Sub ReportAutoFindSPPROProgress(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = True
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Cancel"
            btnCancel.Focus()
            lblHeadingText.Text = "Please wait ... searching"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            ProgressBarCounter = 0
            While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
                Thread.Sleep(50)
                System.Windows.Forms.Application.DoEvents()
                ProgressBarCounter += 50
            End While

        End If
    End Sub
    ''' <summary>
    ''' The heading comes from the caller, and the button is captioned Ok. It returns without
    ''' waiting.
    ''' </summary>
    Friend Sub ReportAutoFindSPPROFailure(ByVal largelabeltext As String, ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean) '# use the small lable to enter the details of the problem
        Dim ProgressBarCounter As Integer
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = largelabeltext
            lblSmallText.Text = SmallLabelText
            ResumeLayout()

        End If
    End Sub
    ''' <summary>
    ''' Shows the detected heading with an Ok button. No wait follows, so it pumps messages once at
    ''' the end to get the new text painted before the caller carries on.
    ''' </summary>
    Friend Sub ReportAutoFindSPPROSuccess(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = "Found. SP PRO detected"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            System.Windows.Forms.Application.DoEvents()  'handles the painting 
        End If
    End Sub
    ''' <summary>
    ''' With no buttons shown, the bar takes the full width minus an 18 pixel margin on each side. A
    ''' 400-wide form gives 364, from 18 to 382. Clicking the form closes it, because both buttons
    ''' are hidden.
    ''' </summary>
    Friend Sub ReportDisConnectProgress(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = False
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = True
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - 18 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            btnCancel.Text = "Ok"
            lblHeadingText.Text = "Please wait ... disconnecting from SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            WaitForReadingTime(ReadingTimeInMS)
        End If
    End Sub
    ''' <summary>
    ''' Shows the disconnect-failure heading with an Ok button and returns at once.
    ''' </summary>
    Friend Sub ReportDisConnectFailure(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnCancel.BringToFront()
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = "SP LINK Failed To disconnect From The SP PRO!"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Shows the disconnected heading with all buttons hidden, then waits ReadingTimeInMS.
    ''' </summary>
    Friend Sub ReportDisConnectSuccess(ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer

        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = False
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Cancel"
            lblHeadingText.Text = "Disconnected from SP PRO"
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
            WaitForReadingTime(ReadingTimeInMS)
        End If
    End Sub
    ''' <summary>
    ''' The heading and the detail text both come from the caller, with a single Ok button. It
    ''' returns without waiting.
    ''' </summary>
    Friend Sub ReportAutoDisdonnect(ByVal LargeLabelText As String, ByVal SmallLabelText As String, ByVal UseSplashScreen As Boolean)
        Dim ProgressBarCounter As Integer
        If UseSplashScreen = True Then
            SuspendLayout()
            chkbCheckbox.Visible = False
            lblHeadingText.Visible = True
            lblSmallText.Visible = True
            btnCancel.Visible = True
            btnOk.Visible = False
            tbPassword.Visible = False
            pbProgressBar.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnLaunchPerformanceViewer.Visible = False
            pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
            pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
            PositionProgressBarLeft()
            pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
            ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
            btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            btnCancel.Text = "Ok"
            btnCancel.Focus()
            lblHeadingText.Text = LargeLabelText
            lblSmallText.Text = SmallLabelText
            ResumeLayout()
        End If

    End Sub
    ''' <summary>
    ''' Has no UseSplashScreen switch, so it always reconfigures the form. The buttons and passcode
    ''' box are hidden, so nothing on this panel can set a flag during the wait. It ends early only
    ''' on a flag that is left over or set from elsewhere.
    ''' </summary>
    Friend Sub ReportModemProgProgress(ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.Visible = False
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = True
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - 18 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
        lblHeadingText.Text = "Please wait ... programming modem"
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        ProgressBarCounter = 0
        While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
            Thread.Sleep(50)
            System.Windows.Forms.Application.DoEvents()
            ProgressBarCounter += 50
        End While

    End Sub
    ''' <summary>
    ''' Shows the programming-failed heading with an Ok button and returns at once.
    ''' </summary>
    Friend Sub ReportModemProgFailure(ByVal SmallLabelText As String)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.BringToFront()
        btnCancel.Visible = True
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        btnCancel.Text = "Ok"
        btnCancel.Focus()
        lblHeadingText.Text = "Programming failed"
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' ReadingTimeInMS is honoured by the same 50 ms loop. No layout is done because no bar or
    ''' button is shown.
    ''' </summary>
    Friend Sub ReportModemProgSuccess(ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.Visible = False
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        lblHeadingText.Text = "Programming successful"
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        ProgressBarCounter = 0
        While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
            Thread.Sleep(50)
            System.Windows.Forms.Application.DoEvents()
            ProgressBarCounter += 50
        End While

    End Sub
    ''' <summary>
    ''' Returns at once, so the caller can carry on downloading while the panel stays up with a
    ''' Cancel button. The Continuous style makes the bar draw its Value instead of animating as a
    ''' marquee.
    ''' </summary>
    Friend Sub ReportRawDataDownloadProgress(ByVal SmallLabelText As String)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = True
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = True
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Continuous
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        ' The bar and then the cancel button are raised in z-order, so the button stays on top if
        ' the two ever overlap.
        pbProgressBar.BringToFront()
        btnCancel.Text = "Cancel"
        btnCancel.Focus()
        btnCancel.BringToFront()
        lblHeadingText.Text = "Please wait ... performance data downloading"
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Keeps the progress bar visible in Continuous style, so the last value reached stays on
    ''' screen under the caller's failure heading. The button is captioned Ok.
    ''' </summary>
    Friend Sub ReportRawDataDownloadFailure(ByVal LargeLabelText As String, ByVal SmallLabelText As String)
        Dim ProgressBarCounter As Integer

        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If

        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = True
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = True
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Continuous
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        pbProgressBar.BringToFront()
        btnCancel.Text = "Ok"
        btnCancel.Focus()
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText

        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Lays out one of three button rows for a finished download. Site-file command-line runs show
    ''' only the button. Otherwise there is either an open-folder row, with an optional viewer
    ''' button, or the button alone.
    ''' </summary>
    Friend Sub ReportRawDataDownloadSuccess(ByVal SmallLabelText As String, ByVal ShowOpenDownldButton As Boolean)
        Dim ProgressBarCounter As Integer

        If FoundCLI_Minimise = True Then
            Me.Visible = False
        End If
        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = True
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False

        ' This branch does no layout, so the button keeps the position set by the previous state.
        If FoundCLI_Download_SiteFile Then
            btnLaunchPerformanceViewer.Visible = False
            btnOpenDwnldFolder.Visible = False
            btnCancel.Visible = True
        Else
            If ShowOpenDownldButton = True Then
                ' For a 400-wide form with buttons 75, 100 and 120 wide: the bar is 169 wide
                ' (hidden), the button goes at 307, open-folder at 197 and the viewer at 67. That
                ' leaves 10 pixel gaps, with the viewer ending at 187 and open-folder at 297.
                pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - btnOpenDwnldFolder.Size.Width - 38 - 18
                PositionProgressBarLeft()
                pbProgressBar.Style = ProgressBarStyle.Continuous
                ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
                btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
                ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - btnOpenDwnldFolder.Size.Width - 28
                btnOpenDwnldFolder.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
                btnOpenDwnldFolder.Visible = True
                ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - btnOpenDwnldFolder.Size.Width - btnLaunchPerformanceViewer.Width - 38
                btnLaunchPerformanceViewer.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
                'check if excel is installed to show this ption.
                Try
                    ' The viewer button is shown only if the class key opened here exists under
                    ' HKEY_CLASSES_ROOT and the viewer workbook is present in the resource folder.
                    Dim ExcelKey As RegistryKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("excel.application")    ' this many not be the best place to do this but here for now
                    ' VB's Or evaluates both sides, so the file check runs even when the key is
                    ' missing. The key is closed in whichever branch it was opened.
                    If ExcelKey Is Nothing Or Not File.Exists(ResourceFolderPath & "SPPRO Performance Data Viewer.xls") Then
                        btnLaunchPerformanceViewer.Visible = False
                        If ExcelKey IsNot Nothing Then ExcelKey.Close()
                    Else
                        btnLaunchPerformanceViewer.Visible = True
                        ExcelKey.Close()
                    End If
                Catch ex As Exception
                    ' Any registry or file-system exception hides the viewer button rather than
                    ' letting the exception escape.
                    btnLaunchPerformanceViewer.Visible = False
                End Try

                btnOpenDwnldFolder.BringToFront()
            Else
                ' Without the folder option, only the button is placed, using the same
                ' right-aligned formula as the progress states.
                pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
                PositionProgressBarLeft()
                pbProgressBar.Style = ProgressBarStyle.Continuous
                ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
                btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
            End If
        End If
        btnCancel.Text = "Ok"
        btnCancel.Focus()
        lblHeadingText.Text = "Download completed"
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Shows a caller-given heading with a full-width marquee bar and no buttons. It waits in 10 ms
    ''' steps, so 1000 ms is 100 passes. There is no shortcut for short times.
    ''' </summary>
    Friend Sub ReportGenericProgress(ByVal HeadingText As String, ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer

        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.Visible = False
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = True
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - 18 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee
        lblHeadingText.Text = HeadingText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        ProgressBarCounter = 0
        While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
            Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
            ProgressBarCounter += 10
        End While


    End Sub
    ''' <summary>
    ''' Shows a caller-given failure with an Ok button and returns at once.
    ''' </summary>
    Friend Sub ReportGenericFailure(ByVal HeadingText As String, ByVal SmallLabelText As String)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.BringToFront()
        btnCancel.Visible = True
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        btnCancel.Text = "Ok"
        btnCancel.Focus()
        lblHeadingText.Text = HeadingText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()

    End Sub
    ''' <summary>
    ''' Shows a caller-given success with no buttons and waits in 10 ms steps, like
    ''' ReportGenericProgress.
    ''' </summary>
    Friend Sub ReportGerericSuccess(ByVal HeadingText As String, ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        btnCancel.Visible = False
        btnOk.Visible = False
        tbPassword.Visible = False
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        lblHeadingText.Text = HeadingText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        ProgressBarCounter = 0
        While ProgressBarCounter < ReadingTimeInMS And (CancelButtonWasPushed = False) And (OkButtonWasPushed = False)
            Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
            ProgressBarCounter += 10
        End While

    End Sub
    ''' <summary>
    ''' Shows the passcode prompt and returns at once. The answer arrives later through the flags,
    ''' set by OK, by Enter in the box or by Cancel, with the typed value left in tbPassword.Text.
    ''' </summary>
    Friend Sub AskForPasscode()
        Dim ProgressBarCounter As Integer
        SuspendLayout()
        chkbCheckbox.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = False
        btnCancel.Visible = True
        btnCancel.BringToFront()
        btnOk.Visible = True
        btnOk.BringToFront()
        tbPassword.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - btnOk.Size.Width - 38 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        ' With a 400-wide form and two 75-wide buttons, Cancel sits at 307 and OK at 400 - 75 - 75
        ' - 28 = 222. OK ends at 297, 10 pixels before Cancel.
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - btnOk.Size.Width - 28
        btnOk.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        btnCancel.Text = "Cancel"
        ' Focus goes to the box so typing starts there at once, filtered by tbPassword_KeyPress.
        tbPassword.Focus()
        lblHeadingText.Text = "Please enter settings passcode"
        lblSmallText.Text = ""
        ResumeLayout()
    End Sub
    ''' <summary>
    ''' Shows only the two labels, with no bar or buttons, paints them and waits ReadingTimeInMS.
    ''' Clicking the form closes it.
    ''' </summary>
    Friend Sub ReportConfigOrServiceSettingProgress(ByVal LargeLabelText As String, ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)

        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        Refresh()
        WaitForReadingTime(ReadingTimeInMS)
    End Sub
    ''' <summary>
    ''' Shows a caller-given failure with an Ok button, lays out the row, and paints at once without
    ''' waiting.
    ''' </summary>
    Friend Sub ReportConfigOrServiceSettingFailure(ByVal LargeLabelText As String, ByVal SmallLabelText As String)
        Dim ProgressBarCounter As Integer

        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = True
        btnCancel.BringToFront()
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        btnCancel.Text = "Ok"
        btnCancel.Focus()
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        Refresh()
    End Sub
    ''' <summary>
    ''' Like the progress version but without the forced Refresh before the wait.
    ''' </summary>
    Friend Sub ReportConfigOrServiceSettingSuccess(ByVal LargeLabelText As String, ByVal SmallLabelText As String, ByVal ReadingTimeInMS As Integer)

        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        WaitForReadingTime(ReadingTimeInMS)
    End Sub

    ''' <summary>
    ''' AskYesNo returns only Undefined, Yes or No.
    ''' </summary>
    Friend Enum YesNoAnswer
        Undefined 'this is not set
        No
        Yes
        Cancelled 'The user cancelled
    End Enum

    ''' <summary>
    ''' Shows a question with caller-chosen captions and blocks until it is answered, the connection
    ''' drops or the form stops being visible. Yes comes from btnOk and No from btnCancel. Anything
    ''' else yields Undefined.
    ''' </summary>
    Friend Function AskYesNo(ByVal LargeLabelText As String, ByVal SmallLabelText As String, Optional ByVal YesText As String = "Yes", Optional ByVal NoText As String = "No") As YesNoAnswer
        SuspendLayout()
        chkbCheckbox.Visible = False
        tbPassword.Visible = False
        btnOk.Text = YesText
        btnCancel.Text = NoText
        btnOk.Visible = True
        btnCancel.Visible = True
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        ' The flags are cleared here, so a press left over from an earlier state cannot answer
        ' this question.
        OkButtonWasPushed = False
        CancelButtonWasPushed = False
        While Me.Visible
            Thread.Sleep(50)
            System.Windows.Forms.Application.DoEvents()
            ' Status is checked before the flags in each pass, so a lost connection gives
            ' Undefined even if a button was pressed in the same pass. When No is pressed,
            ' btnCancel_Click turns a busy-downloading status into Connected before this check, so
            ' the pass still returns No.
            If Not (ConnectionStatus = enConnectionStatus.Connected Or ConnectionStatus = enConnectionStatus.Connected_BusyDownloading) Then
                Return YesNoAnswer.Undefined
            Else
                If OkButtonWasPushed Then
                    Return YesNoAnswer.Yes
                ElseIf CancelButtonWasPushed Then
                    Return YesNoAnswer.No
                End If
            End If
        End While
        ' Reached when the form is hidden or closed without a button press being seen in a pass.
        Return YesNoAnswer.Undefined
    End Function

    ''' <summary>
    ''' Waits with no timeout until a flag is set or the window closes, then copies the tick box
    ''' state to CheckBoxIsTicked. The flags are not cleared first.
    ''' </summary>
    Friend Sub ReportWebCheckWithOnlyCancel(ByVal LargeLabelText As String, ByVal SmallLabelText As String, ByVal CheckBoxText As String)
        Dim ProgressBarCounter As Integer

        SuspendLayout()
        chkbCheckbox.Visible = True
        tbPassword.Visible = False
        btnOk.Visible = False
        btnCancel.Visible = True
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        pbProgressBar.Location = New System.Drawing.Point(pbProgressBar.Location.X, Me.Size.Height - pbProgressBar.Size.Height - 18)
        pbProgressBar.Width = Me.Size.Width - btnCancel.Size.Width - 28 - 18
        PositionProgressBarLeft()
        pbProgressBar.Style = ProgressBarStyle.Marquee 'set to marquee if we can detai;
        ProgressBarCounter = Me.Size.Width - btnCancel.Size.Width - 18
        btnCancel.Location = New System.Drawing.Point(ProgressBarCounter, pbProgressBar.Location.Y)
        chkbCheckbox.Text = CheckBoxText
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ' The button shows Ok but is btnCancel, so pressing it closes the form and may change the
        ' connection status through btnCancel_Click.
        btnCancel.Text = "Ok"
        ResumeLayout()

        ' Ends on either flag or when the form is no longer visible. There is no time limit.
        While (CancelButtonWasPushed = False) And (OkButtonWasPushed = False) And Me.Visible
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        If chkbCheckbox.Checked Then
            CheckBoxIsTicked = True
        Else
            CheckBoxIsTicked = False
        End If

    End Sub
    ''' <summary>
    ''' Hides the form while it is moved and resized, then shows it again and waits with no timeout
    ''' for Yes, No, or the window closing. The flags are not cleared here, so a leftover flag makes it return at once.
    ''' </summary>
    Friend Sub ReportWebCheck(ByVal LargeLabelText As String, ByVal SmallLabelText As String, ByVal CheckBoxText As String, Optional ByVal heightExtension As Int16 = 0)
        SuspendLayout()
        ' The form is hidden while its position and size change, then shown again before the texts
        ' are set.
        Visible = False
        chkbCheckbox.Visible = True
        tbPassword.Visible = False
        btnOk.Visible = True
        btnCancel.Visible = True
        lblHeadingText.Visible = True
        lblSmallText.Visible = True
        pbProgressBar.Visible = False
        btnOpenDwnldFolder.Visible = False
        btnLaunchPerformanceViewer.Visible = False
        ' The extension is scaled by the form height over 164. For example, 40 on a 328-high form
        ' gives 40 × 328 / 164 = 80.
        heightExtension = CShort(heightExtension * Me.Height / 164)
        ' The form moves up by half the extension, 40 in the example above, so the extra height is
        ' shared above and below.
        Me.Location = New Point(Me.Location.X, CInt(Me.Location.Y - heightExtension / 2))
        Me.ClientSize = New Size(Me.Size.Width, Me.Size.Height + heightExtension)
        Visible = True
        btnOk.Text = "Yes"
        btnCancel.Text = "No"
        chkbCheckbox.Text = CheckBoxText
        lblHeadingText.Text = LargeLabelText
        lblSmallText.Text = SmallLabelText
        ResumeLayout()
        While (CancelButtonWasPushed = False) And (OkButtonWasPushed = False) And Me.Visible
            Thread.Sleep(50)
            Application.DoEvents()
        End While
        If chkbCheckbox.Checked Then
            CheckBoxIsTicked = True
        Else
            CheckBoxIsTicked = False
        End If

    End Sub
    ''' <summary>
    ''' Set by btnOk_Click and by Enter in the passcode box, and read by every wait loop and by
    ''' callers after a wait. It is cleared only by Load and AskYesNo.
    ''' </summary>
    Friend OkButtonWasPushed As Boolean = False
    ''' <summary>
    ''' Set by btnCancel_Click. Like the OK flag, it stays set until Load or AskYesNo clears it, so
    ''' later Report waits return at once while it is True.
    ''' </summary>
    Friend CancelButtonWasPushed As Boolean = False
    ''' <summary>
    ''' Copied from the tick box when ReportWebCheck or ReportWebCheckWithOnlyCancel finishes
    ''' waiting.
    ''' </summary>
    Friend CheckBoxIsTicked As Boolean = False

    ''' <summary>
    ''' Every layout path calls this after computing the bar's Y, so the bar, and the buttons that
    ''' copy its Y, end up at a fixed (18, 123) whatever the form's size.
    ''' </summary>
    Public Sub PositionProgressBarLeft()
        'move the progress bar to the left
        pbProgressBar.Location = New Point(18, 123)

    End Sub

#End Region

    ''' <summary>
    ''' Lets a click anywhere on the form close a panel that shows neither button, such as the
    ''' success and progress states. When a button is visible, clicks on the form are ignored.
    ''' </summary>
    Private Sub splashShowProgress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Click
        If btnOk.Visible = False And btnCancel.Visible = False Then
            Me.Close()
        End If
    End Sub
End Class
