' Drives the connection and site-detail parts of the main form. UpdateConnectionSettings enables,
' disables, shows and hides the connection controls from the connection state and the chosen
' connection type, and sets the UseSerial and UseFTDI_USB flags along the way. Printing runs as a
' chain: the print button captures the wiring panel with CapturePanel, MakeWiringDiagramBitmap
' composes a page from it, the result goes into the PrintImg field, and PrintDoc_PrintPage draws
' that field. The rest includes expansion-card cycling, MD5 helpers that build a 48-byte password
' block, a recursive registry key copy, and small menu, timer and schedule handlers.
Option Strict On
Imports Microsoft.Win32 'Needed for Registry
Imports System.Drawing.Printing
Imports ZModem
Imports System.Threading


Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Acts only while the second site tab (index 1) is selected, so it must be called again
    ''' whenever that tab, the connection state or the connection type changes. On connect it locks
    ''' every connection input. Otherwise it runs a chain of separate Select Case blocks on
    ''' cbConnectionType.Text. Later blocks can undo what earlier ones set, so the order of the
    ''' blocks is part of the result.
    ''' </summary>
    Public Sub UpdateConnectionSettings()
        'Enable / Disable the controls based on the SelectedConnection type
        'On connect disable all controls
        If SiteTabControl.SelectedIndex = 1 Then
            ' Connected: every input that could change the link is disabled, and the scan and
            ' detected-device lists are hidden, whatever type is selected.
            If ConnectionStatus = enConnectionStatus.Connected Then
                cbComPort.Enabled = False
                cbComRate.Enabled = False
                btnFindDirectConnectedSPPRO.Enabled = False
                cbUsbDevices.Enabled = False

                tbUserAccessPassword.Enabled = False
                lblUserAccessPassword.Enabled = False
                lblUserAccessPasswordAstrix.Enabled = False


                lblModemPhoneNumber.Enabled = False
                tbModemNumber.Enabled = False
                lblModemInit.Enabled = False
                tbModemInit.Enabled = False

                lblIPAddress.Enabled = False
                tbIPAddress.Enabled = False
                lblPort.Enabled = False
                tbIPPort.Enabled = False

                lblComPortAstrix.Enabled = False
                lblModemPhoneNumberAstrix.Enabled = False
                lblIPAddressAstrix.Enabled = False
                lblPortAstrix.Enabled = False
                lblConnectionTypeAstrix.Enabled = False

                lblConnectionType.Enabled = False
                cbConnectionType.Enabled = False


                'New networking controls
                btnIPScan.Visible = False
                pbIPScan.Visible = False
                lbDetectedDevices.Visible = False
                IPScanResults.Visible = False
                lbSelectLiveSerials.Visible = False


                lblSelectLiveUsernameAsterisk.Enabled = False
                lblSelectLiveUsername.Enabled = False
                tbSelectLiveUsername.Enabled = False

                lblSelectLivePasswordAsterisk.Enabled = False
                lblSelectLivePassword.Enabled = False
                tbSelectLivePassword.Enabled = False

            Else
                'Enabled - so set it back to what it needs to be
                lblComPortAstrix.Enabled = True
                ' Re-enables the controls common to every type first; each Select Case below then
                ' switches on or off only the controls that belong to the chosen type.
                lblModemPhoneNumberAstrix.Enabled = True
                lblIPAddressAstrix.Enabled = True
                lblPortAstrix.Enabled = True
                lblConnectionTypeAstrix.Enabled = True
                lblUserAccessPasswordAstrix.Enabled = True

                lblConnectionType.Enabled = True
                cbConnectionType.Enabled = True

                lblUserAccessPassword.Enabled = True
                tbUserAccessPassword.Enabled = True

                ' UseSerial is assigned only for the Serial, Modem, Wireless and USB types. For
                ' the other types it keeps whatever value it had before this call.
                With cbConnectionType
                    Select Case .Text
                        Case "Serial"
                            UseSerial = True
                            btnFindDirectConnectedSPPRO.Visible = True
                            btnFindDirectConnectedSPPRO.Enabled = True
                            cbComPort.Enabled = True
                            cbComPort.Visible = True
                            lblComPortAstrix.Visible = True
                            ' The baud-rate box is shown for Serial only in R&D mode; the Wireless
                            ' block below always shows it.
                            cbComRate.Enabled = RAndDModeEnabled
                            cbComRate.Visible = RAndDModeEnabled
                        Case Else
                            btnFindDirectConnectedSPPRO.Visible = False
                    End Select

                    Select Case .Text
                        Case "Modem"
                            ' Modem reuses the COM port box to pick the port the modem is on. Its
                            ' baud box stays hidden here, but the final R&D block can show it
                            ' again.
                            UseSerial = True
                            lblModemPhoneNumberAstrix.Visible = True

                            lblModemPhoneNumber.Enabled = True
                            tbModemNumber.Enabled = True
                            lblModemInit.Enabled = True
                            tbModemInit.Enabled = True

                            cbComPort.Enabled = True
                            cbComPort.Visible = True
                            lblComPortAstrix.Visible = True
                            cbComRate.Visible = False ' this never changes among various apps, etc !!!
                        Case Else
                            lblModemPhoneNumberAstrix.Visible = False


                            lblModemPhoneNumber.Enabled = False
                            tbModemNumber.Enabled = False
                            lblModemInit.Enabled = False
                            tbModemInit.Enabled = False
                    End Select

                    Select Case .Text
                        Case "Wireless"
                            UseSerial = True
                            cbComPort.Enabled = True
                            cbComPort.Visible = True
                            lblComPortAstrix.Visible = True
                            cbComRate.Visible = True
                            cbComRate.Enabled = True
                        Case Else
                            ' For any type other than Wireless this replaces the baud visibility
                            ' set by the earlier blocks, so on a plain Serial connection outside
                            ' R&D mode it ends up hidden.
                            cbComRate.Visible = RAndDModeEnabled
                    End Select


                    ' Only the three COM-port types keep the port asterisk. The blocks above set
                    ' it visible only for those types, and this block hides it for all others.
                    Select Case .Text
                        Case "Serial", "Modem", "Wireless"
                        Case Else
                            lblComPortAstrix.Visible = False
                    End Select

                    Select Case .Text
                        Case "USB"
                            ' The wireless entry in the USB list and any device that
                            ' GetUsbDeviceIndex cannot find (index below 0) fall back to the
                            ' serial path. Only a found device turns on UseFTDI_USB.
                            If cbUsbDevices.Text = "ZigBee Wireless Connection" Then
                                'This is done as a HACK, because we use the cbComRate to determine the baud and we use what we would assume they are familar with based on the SPPRO, etc
                                UseSerial = True
                                UseFTDI_USB = False
                            ElseIf GetUsbDeviceIndex(cbUsbDevices) < 0 Then
                                UseSerial = True
                                UseFTDI_USB = False
                            Else
                                UseSerial = False
                                UseFTDI_USB = True
                            End If
                            cbUsbDevices.Enabled = True
                            cbUsbDevices.Visible = True
                            cbComPort.Visible = RAndDModeEnabled
                            cbComRate.Visible = RAndDModeEnabled
                            If Not RAndDModeEnabled Then
                                ' Outside R&D mode the port box is hidden, so the USB device list
                                ' is moved into its place to avoid a gap.
                                cbUsbDevices.Location = cbComPort.Location
                            End If
                        Case Else
                            cbUsbDevices.Visible = False
                            UseFTDI_USB = False
                    End Select
                    Select Case .Text
                        Case "Network"
                            btnIPScan.Visible = True
                            ' The progress bar stays visible only while its value is strictly
                            ' between Minimum and Maximum. For example, with 0..100 a value of 40
                            ' shows it, while 0 or 100 hides it.
                            pbIPScan.Visible = pbIPScan.Value > pbIPScan.Minimum And pbIPScan.Value < pbIPScan.Maximum
                        Case Else
                            btnIPScan.Visible = False
                            pbIPScan.Visible = False
                    End Select
                    Select Case .Text
                        Case "Network"
                            lbDetectedDevices.Visible = True
                        Case "Select.live"
                            ' For the username/password type, the detected-device list appears
                            ' only once the serial list has entries.
                            lbDetectedDevices.Visible = lbSelectLiveSerials.Items.Count > 0
                        Case Else
                            lbDetectedDevices.Visible = False
                    End Select
                    Select Case .Text
                        Case "Network"
                            IPScanResults.Visible = True
                        Case Else
                            IPScanResults.Visible = False
                    End Select

                    Select Case .Text
                        Case "Select.live"
                            lbSelectLiveSerials.Visible = lbSelectLiveSerials.Items.Count > 0
                        Case Else
                            lbSelectLiveSerials.Visible = False
                    End Select
                    ' Network enables the IP address and port fields. It also hides the COM port
                    ' and baud boxes, which that type does not use.
                    Select Case .Text
                        Case "Network"
                            lblIPAddress.Enabled = True
                            tbIPAddress.Enabled = True
                            lblPort.Enabled = True
                            tbIPPort.Enabled = True

                            lblIPAddressAstrix.Visible = True
                            lblPortAstrix.Visible = True

                            'For some reason, we were switching these before, but not using them???
                            cbComPort.Visible = False
                            cbComRate.Visible = False
                            cbComPort.Enabled = False
                            cbComRate.Enabled = False
                        ' This device type takes neither an IP address nor a COM port, so both
                        ' groups are turned off.
                        Case "Arvio E-Maxx"
                            lblIPAddress.Enabled = False
                            tbIPAddress.Enabled = False
                            lblPort.Enabled = False
                            tbIPPort.Enabled = False

                            lblIPAddressAstrix.Visible = False
                            lblPortAstrix.Visible = False

                            'For some reason, we were switching these before, but not using them???
                            cbComPort.Visible = False
                            cbComRate.Visible = False
                            cbComPort.Enabled = False
                            cbComRate.Enabled = False
                        Case Else
                            lblIPAddress.Enabled = False
                            tbIPAddress.Enabled = False
                            lblPort.Enabled = False
                            tbIPPort.Enabled = False

                            lblIPAddressAstrix.Visible = False
                            lblPortAstrix.Visible = False
                    End Select

                    Select Case .Text
                        ' The username/password type enables its own credential fields and hides
                        ' the COM controls. It also disables the access-password field that all
                        ' other types re-enable in the Else branch.
                        Case "Select.live"
                            lblSelectLiveUsernameAsterisk.Visible = True
                            lblSelectLiveUsername.Enabled = True
                            tbSelectLiveUsername.Enabled = True

                            lblSelectLivePasswordAsterisk.Visible = True
                            lblSelectLivePassword.Enabled = True
                            tbSelectLivePassword.Enabled = True

                            '2017-01-20 - Select.live doesn't use any of the cb/combRate, etc controls
                            cbComPort.Visible = False
                            cbComRate.Visible = False
                            cbComPort.Enabled = False
                            cbComRate.Enabled = False

                            'the password change for select.live meters (and arvio e-maxx) is hidden to avoid mishaps and having access code and sn1 being out of sync
                            lblUserAccessPassword.Enabled = False
                            tbUserAccessPassword.Enabled = False
                            lblUserAccessPasswordAstrix.Visible = False

                        Case Else
                            lblSelectLiveUsernameAsterisk.Visible = False
                            lblSelectLiveUsername.Enabled = False
                            tbSelectLiveUsername.Enabled = False

                            lblSelectLivePasswordAsterisk.Visible = False
                            lblSelectLivePassword.Enabled = False
                            tbSelectLivePassword.Enabled = False

                            'the password change for select.live meters (and arvio e-maxx) is hidden to avoid mishaps and having access code and sn1 being out of sync
                            lblUserAccessPassword.Enabled = True
                            tbUserAccessPassword.Enabled = True
                            lblUserAccessPasswordAstrix.Visible = True

                    End Select
                End With
            End If

            'Fix location of cbComRate and btnFindDirectConnected
            If cbConnectionType.Text = "Wireless" Or RAndDModeEnabled Then

                ' Wireless or R&D mode swaps the positions of the find button and the baud box so
                ' that the now-visible baud box sits where the button normally is. This runs even
                ' while connected.
                btnFindDirectConnectedSPPRO.Location = OriginalcbComRateLocation
                cbComRate.Location = OriginalbtnFindDirectConnectedSPPROLocation
            Else
                btnFindDirectConnectedSPPRO.Location = OriginalbtnFindDirectConnectedSPPROLocation
                cbComRate.Location = OriginalcbComRateLocation
            End If


            ' R&D mode has the last word and always shows the port and baud boxes, even for types
            ' that hid them above.
            If RAndDModeEnabled Then
                cbComPort.Visible = True
                cbComRate.Visible = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Declared WithEvents so that PrintDoc_PrintPage, which Handles PrintDoc.PrintPage, fires for
    ''' whichever PrintDocument the print button last assigned here.
    ''' </summary>
    Private WithEvents PrintDoc As PrintDocument


    ''' <summary>
    ''' The bitmap is sized from the given panel's DisplayRectangle. The window is then sent a
    ''' message through SendMessage to paint into the bitmap's device context. The HDC must be
    ''' released before the Graphics is disposed and the bitmap is used.
    ''' </summary>
    Public Function CapturePanel(ByRef Control As Panel) As Bitmap
        'takes a Panel and turns its contents into an image for later reference
        'You can save the bitmap or just use it to load a picturebox or document image used in other parts of the application
        Dim MemoryImage As Bitmap

        Dim bmphdc As IntPtr
        Dim gfxBmp As Graphics

        Dim ctrlRect = Control.DisplayRectangle

        MemoryImage = New Bitmap(ctrlRect.Width, Control.DisplayRectangle.Height)
        gfxBmp = Graphics.FromImage(MemoryImage)
        bmphdc = gfxBmp.GetHdc

        ' The painting happens while the HDC is held; ReleaseHdc on the next line flushes it into
        ' MemoryImage.
        SendMessage(pnlWiringDiagramConfig.Handle, &H317, bmphdc, 54)
        gfxBmp.ReleaseHdc(bmphdc)
        gfxBmp.Dispose()
        gfxBmp = Nothing
        Return MemoryImage
    End Function

    ''' <summary>
    ''' Builds a landscape page: a text header (print time, site name, contact, phone, address) at
    ''' the top left, the embedded logo to its right, and the captured panel scaled below the
    ''' header. The two printer sizes are passed in any order. The caller owns the returned bitmap.
    ''' </summary>
    Public Function MakeWiringDiagramBitmap(ByVal WiringPanelBmp As Bitmap, ByVal PrinterWidthIn As Integer, ByVal PrinterHeightIn As Integer) As Bitmap
        Dim WidgthOfBoxWithSitePhoneNumber As Integer
        Dim HeighthOfBoxWithSitePhoneNumber As Integer
        Dim WidgthOfBoxWithAddress As Integer
        Dim HeightOfBoxWithAddress As Integer
        Dim BorderOffsetY As Integer = 30
        Dim SiteLineCount As Integer
        Dim ImageToPrint As Bitmap
        Dim LogoWidth As Integer
        Dim Font As New Font("Arial", 16, FontStyle.Regular)


        Dim PrinterHeight, PrinterWidth As Integer

        ' Whichever dimension is larger becomes PrinterHeight, so a printable area of 850 x 1100
        ' gives PrinterWidth 850 and PrinterHeight 1100.
        If PrinterHeightIn > PrinterWidthIn Then
            PrinterWidth = PrinterWidthIn
            PrinterHeight = PrinterHeightIn
        Else
            PrinterWidth = PrinterHeightIn
            PrinterHeight = PrinterWidthIn
        End If
        ' The bitmap is PrinterHeight wide and PrinterWidth tall, making it always landscape. With
        ' the example above it is 1100 x 850.
        ImageToPrint = New Bitmap(PrinterHeight, PrinterWidth)
        Dim GraphicsElement As Graphics = Graphics.FromImage(ImageToPrint)
        ' Despite its name, LogoWidth holds the width of the widest of the four header text lines.
        ' The logo is later placed 40 pixels to the right of that width.
        LogoWidth = CInt(GraphicsElement.MeasureString("Printed: " & Now.ToString, Font).Width)
        If LogoWidth < GraphicsElement.MeasureString("Site Name: " & tbSiteName.Text, Font).Width Then
            LogoWidth = CInt(GraphicsElement.MeasureString("Site Name: " & tbSiteName.Text, Font).Width)
        End If
        If LogoWidth < GraphicsElement.MeasureString("Site Contact: " & tbSiteContact.Text, Font).Width Then
            LogoWidth = CInt(GraphicsElement.MeasureString("Site Contact: " & tbSiteContact.Text, Font).Width)
        End If
        If LogoWidth < GraphicsElement.MeasureString("Site Phone: " & tbSitePhone.Text, Font).Width Then
            LogoWidth = CInt(GraphicsElement.MeasureString("Site Phone: " & tbSitePhone.Text, Font).Width)
        End If
        ' SiteLineCount is a line pitch in pixels (the text height plus 10%), not a count. The
        ' header lines are drawn at 30, 30+pitch, 30+2*pitch and so on.
        SiteLineCount = CInt(GraphicsElement.MeasureString("X" & tbSitePhone.Text, Font).Height * 1.1)
        ' The upper block covers four text lines plus the 30-pixel top offset, and the logo is
        ' scaled to fit within those four lines.
        WidgthOfBoxWithSitePhoneNumber = SiteLineCount * 4
        HeighthOfBoxWithSitePhoneNumber = WidgthOfBoxWithSitePhoneNumber + BorderOffsetY
        ' The address block height is (address lines + 1) times the line height, with 2 lines when
        ' the box is empty. For example, 3 address lines reserve 4 line heights.
        If tbAddress.Lines.Length > 0 Then
            WidgthOfBoxWithAddress = tbAddress.Lines.Length + 1
        Else
            WidgthOfBoxWithAddress = 2
        End If
        HeightOfBoxWithAddress = CInt(CSng(WidgthOfBoxWithAddress * GraphicsElement.MeasureString("X" & tbSitePhone.Text, Font).Height))
        GraphicsElement.DrawString("Printed: " & Now.ToString, Font, Brushes.Black, 10, BorderOffsetY)
        GraphicsElement.DrawString("Site Name: " & tbSiteName.Text, Font, Brushes.Black, 10, BorderOffsetY + SiteLineCount)
        GraphicsElement.DrawString("Site Contact: " & tbSiteContact.Text, Font, Brushes.Black, 10, BorderOffsetY + (2 * SiteLineCount))
        GraphicsElement.DrawString("Site Phone: " & tbSitePhone.Text, Font, Brushes.Black, 10, BorderOffsetY + (3 * SiteLineCount))
        GraphicsElement.DrawString("Site Address: ", Font, Brushes.Black, 10, BorderOffsetY + (4 * SiteLineCount))
        GraphicsElement.DrawString(tbAddress.Text, Font, Brushes.Black, GraphicsElement.MeasureString("Site Address: ", Font).Width + 10, BorderOffsetY + (4 * SiteLineCount))
        Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.GetEntryAssembly
        Dim sAssemblyName As String = "SP_LINK"
        ' The logo is read from the entry assembly's embedded resources under the fixed root
        ' namespace. If the resource name does not match, the stream is Nothing and building the
        ' Bitmap throws.
        Dim LogoStream As IO.Stream = asm.GetManifestResourceStream(sAssemblyName & ".CompanyLogo.png")
        Dim CompanyLogo As Bitmap = New Bitmap(LogoStream)
        ' The logo takes the smaller of two scales: fit its height into the four-line block, or
        ' fit its width into the space right of the text minus 80 pixels. The smaller scale keeps
        ' both limits.
        Dim logoScaler As Double = WidgthOfBoxWithSitePhoneNumber / CompanyLogo.Height
        Dim heigthScaler As Double = (PrinterHeight - (LogoWidth + 80)) / CompanyLogo.Width
        Dim temp As Double
        If logoScaler > heigthScaler Then
            temp = heigthScaler
        Else
            temp = logoScaler
        End If
        Dim LogoFinalWidth As Integer = CInt(CompanyLogo.Width * temp)
        Dim LogoFinalHeight As Integer = CInt(CompanyLogo.Height * temp)
        GraphicsElement.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
        GraphicsElement.InterpolationMode = System.Drawing.Drawing2D.InterpolationMode.HighQualityBicubic
        GraphicsElement.PixelOffsetMode = System.Drawing.Drawing2D.PixelOffsetMode.HighQuality
        ' Drawn one pixel smaller in each direction than the scaled size, at the top of the header
        ' next to the text.
        GraphicsElement.DrawImage(CompanyLogo, LogoWidth + 40, BorderOffsetY, LogoFinalWidth - 1, LogoFinalHeight - 1)
        ' The diagram also takes the smaller of two scales. For a 500 x 400 panel, an 1100 x 850
        ' page and a 300-pixel header, the scales are (850-300)/400 = 1.375 and 1100/500 = 2.2. So
        ' 1.375 is used and the panel is drawn 687 x 550 at the left edge below the header.
        logoScaler = (PrinterWidth - (HeighthOfBoxWithSitePhoneNumber + HeightOfBoxWithAddress)) / WiringPanelBmp.Height
        heigthScaler = PrinterHeight / WiringPanelBmp.Width
        If logoScaler > heigthScaler Then
            temp = heigthScaler
        Else
            temp = logoScaler
        End If
        LogoFinalWidth = CInt(WiringPanelBmp.Width * temp)
        LogoFinalHeight = CInt(WiringPanelBmp.Height * temp)
        GraphicsElement.DrawImage(WiringPanelBmp, 0, HeighthOfBoxWithSitePhoneNumber + HeightOfBoxWithAddress, LogoFinalWidth - 1, LogoFinalHeight - 1)
        If RAndDModeEnabled Then
            ' In R&D mode a copy of the composed page is also written to c:\temp when that folder
            ' already exists.
            If IO.Directory.Exists("c:\temp") Then
                ImageToPrint.Save("c:\temp\out.bmp")
            End If
        End If

        ' The Graphics, logo, stream and font are released here. ImageToPrint is returned
        ' undisposed because PrintPage still draws it.
        GraphicsElement.Dispose()
        GraphicsElement = Nothing
        CompanyLogo.Dispose()
        LogoStream.Close()
        Font.Dispose()
        Return ImageToPrint
    End Function

    ''' <summary>
    ''' Captures the wiring panel, lets the user pick a printer, composes the page and prints it.
    ''' Any exception along the way ends in a single message box, and the exception details are
    ''' discarded.
    ''' </summary>
    Private Sub btnPrintWiringDiagramConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintWiringDiagramConfig.Click
        Dim ChangCardTypeButtonVisible As Boolean = btnChangeCardType.Visible

        Try
            Dim PrintDialog As PrintDialog = New PrintDialog()
            ' The print and change-card buttons are hidden during the capture so they do not
            ' appear in the printed image. The change-card button is then restored to its earlier
            ' visibility rather than forced visible.
            btnPrintWiringDiagramConfig.Visible = False
            btnChangeCardType.Visible = False
            PrintImg = CapturePanel(pnlWiringDiagramConfig)
            btnPrintWiringDiagramConfig.Visible = True
            btnChangeCardType.Visible = ChangCardTypeButtonVisible
            PrintDoc = New PrintDocument


            PrintDialog.Document = PrintDoc
            PrintDoc.PrinterSettings.Copies = 1
            PrintDoc.PrinterSettings.FromPage = 1
            PrintDoc.PrinterSettings.ToPage = 1


            If PrintDialog.ShowDialog() = DialogResult.OK Then
                ' Mono's printing reports no printable area: the whole paper stands in for it there.
                Dim PrintableArea As RectangleF = PrintDoc.DefaultPageSettings.PrintableArea
                If PrintableArea.IsEmpty Then PrintableArea = New RectangleF(0, 0, PrintDoc.DefaultPageSettings.PaperSize.Width, PrintDoc.DefaultPageSettings.PaperSize.Height)
                ' The page orientation follows the printable area's shape so that the landscape
                ' bitmap from MakeWiringDiagramBitmap fits. The area is read before Landscape is
                ' changed, which is harmless because that method orders the two sizes itself.
                If PrintableArea.Height > PrintableArea.Width Then
                    PrintDoc.DefaultPageSettings.Landscape = True
                Else
                    PrintDoc.DefaultPageSettings.Landscape = False
                End If
                ' PrintImg is replaced by the composed page before Print, because PrintPage draws
                ' whatever PrintImg holds at that moment.
                PrintImg = MakeWiringDiagramBitmap(PrintImg, CInt(PrintableArea.Width), CInt(PrintableArea.Height))
                PrintDoc.Print()

            End If
        Catch ex As Exception
            ' Covers failures from the capture, the dialog, the composition (including a missing
            ' logo resource) and the print call.
            MsgBox("Printing wiring diagram failed.", MsgBoxStyle.Exclamation, "Print error")
        End Try
    End Sub

    ''' <summary>
    ''' Draws the prepared image at the page origin and always reports a single page.
    ''' </summary>
    Public Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        'Print function
        e.Graphics.DrawImage(PrintImg, 0, 0)
        e.HasMorePages = False
    End Sub

    ''' <summary>
    ''' Steps the expansion-card selection forward, wrapping to the first entry after the last. It
    ''' skips any entry whose column 1 in SP_PRO_ExpansionCardTypes equals the previous entry's,
    ''' which assumes the table rows line up with the combo items.
    ''' </summary>
    Private Sub btnChangeCardType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCardType.Click
        'make sure selection is in range
        If cbExpansionCardType.SelectedIndex < cbExpansionCardType.Items.Count - 1 Then
            'OK - Make sure we don't have 2 in a row that are the same (v2 and v3 of MX-60 for example)
            Do
                cbExpansionCardType.SelectedIndex = cbExpansionCardType.SelectedIndex + 1
                ' With column-1 values A,B,B,C: from index 0 the selection stops at 1. From 1 it
                ' passes 2, which repeats B, and stops at 3. From 3 it wraps to 0. When a repeat
                ' run reaches the end of the list, the loop stops on the last entry.
                If SP_PRO_ExpansionCardTypes(cbExpansionCardType.SelectedIndex - 1, 1) <> SP_PRO_ExpansionCardTypes(cbExpansionCardType.SelectedIndex, 1) Then
                    Exit Do
                End If
            Loop While cbExpansionCardType.SelectedIndex < cbExpansionCardType.Items.Count - 1
        Else
            cbExpansionCardType.SelectedIndex = 0
        End If
        ' Both wiring diagrams are rescaled so they reflect the newly selected card.
        ScaleDataViewWiringDiagram()
        ScaleConfigExpansionWiringDiagram()

    End Sub

    ''' <summary>
    ''' Same cycling rule and redraw as btnChangeCardType_Click, for the second button.
    ''' </summary>
    Private Sub btnChangeExpansionCardType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeExpansionCardType.Click
        If cbExpansionCardType.SelectedIndex < cbExpansionCardType.Items.Count - 1 Then
            'OK - Make sure we don't have 2 in a row that are the same (v2 and v3 of MX-60 for example)
            Do
                cbExpansionCardType.SelectedIndex = cbExpansionCardType.SelectedIndex + 1
                If SP_PRO_ExpansionCardTypes(cbExpansionCardType.SelectedIndex - 1, 1) <> SP_PRO_ExpansionCardTypes(cbExpansionCardType.SelectedIndex, 1) Then
                    Exit Do
                End If
            Loop While cbExpansionCardType.SelectedIndex < cbExpansionCardType.Items.Count - 1
        Else
            cbExpansionCardType.SelectedIndex = 0
        End If
        ScaleDataViewWiringDiagram()
        ScaleConfigExpansionWiringDiagram()
    End Sub

    ''' <summary>
    ''' Returns the MD5 of the string's UTF-8 bytes as 32 lowercase hex characters. For example, an
    ''' empty string hashes 0 bytes but still yields 32 characters.
    ''' </summary>
    Function MD5CalcString(ByVal strData As String) As String
        Dim Herst As New Security.Cryptography.MD5CryptoServiceProvider
        Dim bytValue(), bytHash() As Byte
        'Umwandlung string in byte-array
        bytValue = System.Text.Encoding.UTF8.GetBytes(strData)
        'Hashwert berechnen
        bytHash = Herst.ComputeHash(bytValue)
        Herst = Nothing
        'Rückgabewert = hex-value
        Return ByteArrayToString(bytHash)
    End Function

    ''' <summary>
    ''' Writes two uppercase hex digits per byte and lowercases the whole result, so byte 0xAB
    ''' becomes "ab". The builder's initial capacity is only a hint and grows as needed.
    ''' </summary>
    Private Function ByteArrayToString(ByVal arrInput() As Byte) As String
        Dim sb As New System.Text.StringBuilder(arrInput.Length)
        Dim i As Integer
        For i = 0 To arrInput.Length - 1
            sb.Append(arrInput(i).ToString("X2"))
        Next
        Return sb.ToString().ToLower
    End Function


    ''' <summary>
    ''' Builds a fixed 48-byte block: the hash in bytes 0-15 and the password in bytes 16-47. A
    ''' password shorter than 32 characters is filled with ASCII spaces (0x20), so "abc" fills bytes
    ''' 16-18 and bytes 19-47 are spaces.
    ''' </summary>
    Public Function CombineHashWithPasswordString(ByVal strPassword As String, ByVal strHash() As Byte) As Byte()
        Dim ByteArrayFromPasswordPadded(47) As Byte
        Dim ByteArrayAsciiPassword() As Byte

        Dim Encoding As New System.Text.ASCIIEncoding()

        ' PadRight only lengthens the string, so only its first 32 characters are copied below: the
        ' inverter keeps no more of a password (ConfigureUserPassword). Non-ASCII characters are
        ' encoded as "?".
        ByteArrayAsciiPassword = Encoding.GetBytes(strPassword.PadRight(32)) 'Padded to 32 characters
        ' CopyTo writes the whole hash from index 0. A 16-byte MD5 fills exactly the first part,
        ' and the next copy then overwrites from index 16 on.
        strHash.CopyTo(ByteArrayFromPasswordPadded, 0) 'Starts at 0, length of 16
        Array.Copy(ByteArrayAsciiPassword, 0, ByteArrayFromPasswordPadded, 16, 32) 'Starts at position 16, length of 32
        Return ByteArrayFromPasswordPadded 'Length = 48
    End Function

    ''' <summary>
    ''' Hashes the raw bytes with MD5 and hands the 16-byte result to
    ''' fnConvertByteArrayToUShortArray_LittleEndian, which produces the UShort array returned.
    ''' </summary>
    Function MD5CalcHash(ByVal InBytes() As Byte) As UShort()
        Dim Herst As New Security.Cryptography.MD5CryptoServiceProvider
        Dim bytHash() As Byte
        'Hashwert berechnen
        bytHash = Herst.ComputeHash(InBytes)
        Herst = Nothing
        'Rückgabewert = hex-value
        Return fnConvertByteArrayToUShortArray_LittleEndian(bytHash)
    End Function
    ''' <summary>
    ''' Copies keyNameToCopy to NewKeyName under the same parent, including all values and subkeys.
    ''' If NewKeyName already exists, CreateSubKey opens it and copied values overwrite same-named
    ''' ones. Only exceptions raised here yield False; those inside RecurseCopyKey are caught there,
    ''' so True does not prove the copy is complete.
    ''' </summary>
    Function CopyKey(ByVal parentKey As RegistryKey, ByVal keyNameToCopy As String, ByVal NewKeyName As String) As Boolean
        Try
            'Create new key
            Using newKey As RegistryKey = parentKey.CreateSubKey(NewKeyName)

                'Open the sourceKey we are copying from 
                Using sourceKey As RegistryKey = parentKey.OpenSubKey(keyNameToCopy)

                    ' The source is opened with the one-argument OpenSubKey, which is read-only,
                    ' since it is only read.
                    RecurseCopyKey(sourceKey, newKey)
                End Using
            End Using
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Copies values first, then walks the subkeys depth-first, creating each one under the
    ''' destination and recursing. Any exception stops the rest of that level without notice, which
    ''' can leave a partial copy.
    ''' </summary>
    Private Sub RecurseCopyKey(ByVal sourceKey As RegistryKey, ByVal destinationKey As RegistryKey)

        Try
            'copy all the values 
            For Each valueName As String In sourceKey.GetValueNames()
                ' Values are read unexpanded and written with the source kind, so expandable
                ' strings keep their kind and content.
                Dim objValue As Object = sourceKey.GetValue(valueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
                destinationKey.SetValue(valueName, objValue, sourceKey.GetValueKind(valueName))
            Next valueName

            'For Each subKey create a new subKey in destinationKey 
            For Each sourceSubKeyName As String In sourceKey.GetSubKeyNames()
                ' Each opened source and created destination subkey is closed by its Using block
                ' before the next sibling is handled.
                Using sourceSubKey As RegistryKey = sourceKey.OpenSubKey(sourceSubKeyName)
                    Using destSubKey As RegistryKey = destinationKey.CreateSubKey(sourceSubKeyName)
                        'Recurse
                        RecurseCopyKey(sourceSubKey, destSubKey)
                    End Using
                End Using
            Next sourceSubKeyName
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the inverter hardware revision to the AE30 front-panel type, updates the
    ''' front-panel selection to match, and re-runs the mode combo logic that depends on it. The
    ''' button is then disabled, so the switch happens once per enable.
    ''' </summary>
    Private Sub btnConvertSiteToOldSpPro_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConvertSiteToOldSpPro.Click
        'Mark the Card as an AE-30 Which Basically Old SpPro for the Time Being
        InverterHardwareRevision = enSpProFrontPanelType.AE30
        'Now Change the Card Type in the SpLink Display
        SelectFrontPanelType(InverterHardwareRevision)
        'Adjusts Logic Based on the Newly Selected Option 
        subAdjustKacoModeComboBox()
        btnConvertSiteToOldSpPro.Enabled = False

    End Sub

    ''' <summary>
    ''' Only copies the performance viewer into My Documents through
    ''' CopyPerformanceViewerToMyDocuments.
    ''' </summary>
    Private Sub LaunchPerformanceDataViewerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CopyPerformanceViewerToMyDocuments()
    End Sub

    ''' <summary>
    ''' Shaped as an EventHandler so it can be attached to each recent-file menu item. The item's
    ''' text is the lookup key for the stored full path.
    ''' </summary>
    Sub RecentFileGotClicked_handler(ByVal obj As Object, ByVal evt As EventArgs)
        Dim sFileName As String
        Dim sSiteFileName As String

        ' Opening a site is refused unless fully disconnected, so a live connection is never
        ' replaced mid-session.
        If ConnectionStatus <> enConnectionStatus.Disconnected Then Exit Sub


        sFileName = DirectCast(obj, ToolStripItem).Text

        'this Loops through the Registry and Gets the File Path of the Current Recently Used File Name on This Instance
        sSiteFileName = mruManager.fnGetFileNameAndPathFromRegistry(sFileName)
        ' An existing file is loaded and then connected to automatically. A missing one disables
        ' its menu item so it cannot be picked again.
        If IO.File.Exists(sSiteFileName) Then
            LoadUserDefinedSite(sSiteFileName)
            AutoConnectToInverter()
        Else
            DirectCast(obj, ToolStripItem).Enabled = False
        End If
    End Sub


    'Timer Routines
    Private Sub tmrRe_enableQvPanel_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrRe_enableQvPanel.Tick
        ' Works as a one-shot timer: it shows both quick-view panels again, then stops itself.
        pnlFrontPanelEmulator.Visible = True
        pnlDisplayDataInQuickViewTab.Visible = True
        tmrRe_enableQvPanel.Enabled = False
    End Sub

    ''' <summary>
    ''' mnuConnect.Enabled tells the connect and disconnect states apart. In either state a
    ''' right-click opens the matching help topic instead of acting, and any other button connects
    ''' or disconnects.
    ''' </summary>
    Private Sub btnConnect_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnConnect.MouseUp
        If Me.mnuConnect.Enabled = True Then
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                DisplayHelpDoc(".indd:Connect")
            Else
                Call subConnectToInverterFromFileMenu(enConnectionPurpose.Normal)
            End If
        Else
            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                DisplayHelpDoc(".indd:Disconnect")
            Else
                ' The disconnect menu item is disabled before subDisConnect runs, so it cannot be
                ' triggered again while the disconnect is in progress.
                mnuDisconnect.Enabled = False
                subDisConnect(True, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The flag is a one-shot request: it is cleared before the tabs are switched to the site and
    ''' inverter pages, so later calls do nothing until something sets it again.
    ''' </summary>
    Private Sub CheckIfForceTabSelectionToSiteDetails()
        If ForceTabSelectionToSiteDetails = True Then
            ForceTabSelectionToSiteDetails = False
            MainTabControl.SelectTab(tabSite.Name)
            SiteTabControl.SelectTab(tabInverterInSIteTab.Name) ' ConfigurationTab is deprecated
        End If

    End Sub


    Private Sub DoGreyingOutOnSystemSchedule()
    End Sub

    ''' <summary>
    ''' Handles both the enable combo and the digital-input combo. VB's And binds tighter than Or,
    ''' so the first test reads: AlwaysAllowSystemScheduler, or (application index 2 and SoC monitor
    ''' "Enabled" and schedule "Enabled").
    ''' </summary>
    Friend Sub cbSystemSchedule1Enable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbSystemSchedule1Enable.SelectedIndexChanged, cbSystemSchedule1DigitalInput.SelectedIndexChanged
        Dim bEnableChildGroupBoxes As Boolean = False

        'If this is an SBC card (cbApplicationType.SelectedIndex = 2) 
        'AND
        'we MUST have SoC Monitor Enabled ("Enabled" at cbSoCMonitor)
        'AND
        'we MUST have cbSystemSchedule1Enable at "Enabled"
        'The ALWAYS is for lab purposes
        If AlwaysAllowSystemScheduler = True Or cbApplicationType.SelectedIndex = 2 And cbSoCMonitor.Text = "Enabled" And cbSystemSchedule1Enable.Text = "Enabled" Then
            bEnableChildGroupBoxes = True
        Else
            bEnableChildGroupBoxes = False
        End If

        ' The same flag drives every start/stop date, day and time control, so these always switch
        ' together.
        lblSystemSchedule1StartDate.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StartDateRange.Enabled = bEnableChildGroupBoxes
        dtpSystemSchedule1StartDate.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StopDate.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StopDateRange.Enabled = bEnableChildGroupBoxes
        dtpSystemSchedule1StopDate.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1Day.Enabled = bEnableChildGroupBoxes
        cbSystemSchedule1Day.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StartTime.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StartTimeRange.Enabled = bEnableChildGroupBoxes
        dtpSystemSchedule1StartTime.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StopTime.Enabled = bEnableChildGroupBoxes
        lblSystemSchedule1StopTimeRange.Enabled = bEnableChildGroupBoxes
        dtpSystemSchedule1StopTime.Enabled = bEnableChildGroupBoxes

        ' The group boxes follow a looser rule than the date and time controls above. For example,
        ' with application index 2, SoC monitor off, schedule "Enabled" and digital input not
        ' "None", the date and time controls stay disabled while all six group boxes are enabled.
        If AlwaysAllowSystemScheduler = False And (cbApplicationType.SelectedIndex <> 2 Or cbSystemSchedule1DigitalInput.Text = "None" And cbSystemSchedule1Enable.Text = "Disabled") Then
            'Digital out and ac source all disabled
            gbDigitalOutputSysSched1.Enabled = False
            gbACSourcePowerControlSysSched1.Enabled = False

            '01.30.19 - RAD and Production should have these Disabled
            gbSpProPowerControlSysSched1.Enabled = False
            gbChargingControlSysSched1.Enabled = False
            gbChargingOverrideSysSched1.Enabled = False
            gbExportOnDemandSysSched1.Enabled = False
        Else
            gbDigitalOutputSysSched1.Enabled = True
            gbACSourcePowerControlSysSched1.Enabled = True

            gbSpProPowerControlSysSched1.Enabled = True
            gbChargingControlSysSched1.Enabled = True
            gbChargingOverrideSysSched1.Enabled = True
            gbExportOnDemandSysSched1.Enabled = True
        End If

    End Sub


End Class
