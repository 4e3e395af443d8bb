''' <summary>
''' Shows the help PDF in an Acrobat ActiveX viewer docked to fill this form. The viewer is created
''' on the first Load, and DisplayDoc relies on Load having run first. On load, the form reuses its
''' saved bounds from the registry when they are valid; otherwise it takes the right half of the
''' screen's working area. DisplayDoc loads the help file once, then jumps to a named destination.
''' On closing, the viewer is disposed and the window bounds and state are written back under
''' "WindowState".
''' </summary>
Public Class fclsPDFHelpViewer
    ''' <summary>
    ''' Typed as Object, so the setNamedDest and dispose calls below are late-bound. It stays
    ''' Nothing until the first Load.
    ''' </summary>
    Friend AxAcroPDFViewer As Object = Nothing

#Region "Form Events"

    Private Sub fclsPDFHelpViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.SuspendLayout()

        Me.Text = "Help - SP LINK"

        If AxAcroPDFViewer Is Nothing Then ' The control hasn't yet been made visible once, so make it here for the first time (to save on thread resources)
            AxAcroPDFViewer = New AxAcroPDFLib.AxAcroPDF
            ' Parent and Dock are set between BeginInit and EndInit, so the ActiveX control is
            ' sited on this form before initialization finishes.
            DirectCast(AxAcroPDFViewer, System.ComponentModel.ISupportInitialize).BeginInit()
            DirectCast(AxAcroPDFViewer, AxAcroPDFLib.AxAcroPDF).Parent = Me
            DirectCast(AxAcroPDFViewer, AxAcroPDFLib.AxAcroPDF).Dock = DockStyle.Fill
            DirectCast(AxAcroPDFViewer, System.ComponentModel.ISupportInitialize).EndInit()
        End If

        ' When this returns True, the saved bounds are already applied. Example of the fallback: a
        ' 1920x1040 working area gives location (960,0) and a size of 960x1040.
        If GetLastWindowPosition() Then
        Else
            ' Set the initial position the first time a user does a help
            Me.Location = New Point(My.Computer.Screen.WorkingArea.Width / 2, 0)
            Me.Height = My.Computer.Screen.WorkingArea.Height
            Me.Width = My.Computer.Screen.WorkingArea.Width / 2
        End If

        Me.ResumeLayout()
    End Sub

    Friend Sub DisplayDoc(ByVal NamedDestination As String)

        If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal

        ' Load up the SP LINK 2D Help document
        ' Set the page zoom to FitHorizontal  (Fit_200 (200%) will not allow to return to full screen view after displaying a help topic)
        ' Jump directly to important places in the document by using the "hyperlink" to Named Destinations set up in Adobe Acrobat Pro

        Try
            ' A Nothing src means no document is loaded yet. The file is read only on the first
            ' call, and later calls only jump to a destination.
            If DirectCast(AxAcroPDFViewer, AxAcroPDFLib.AxAcroPDF).src Is Nothing Then
                If IO.File.Exists(HelpFile_NameAndPath) Then
                    DirectCast(AxAcroPDFViewer, AxAcroPDFLib.AxAcroPDF).LoadFile(HelpFile_NameAndPath)
                    DirectCast(AxAcroPDFViewer, AxAcroPDFLib.AxAcroPDF).setView("FitH")
                Else
                    MessageBox.Show("The SP LINK/SP PRO Help Document is missing!" & vbCrLf & _
                                    vbCrLf & _
                                    "Try reinstalling SP LINK to resolve this problem.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If


                ' Lets pending window messages be processed after loading and before the jump to
                ' the named destination.
                Application.DoEvents()
            End If
            AxAcroPDFViewer.setNamedDest(NamedDestination)

        Catch
            ' Any failure in loading or jumping, including a missing Acrobat component, ends here.
            MessageBox.Show("The SP LINK context specific help system is not operating correctly!" & vbCrLf & _
                            vbCrLf & _
                            "Please install ""Adobe Acrobat"" or ""Adobe Reader"" of version 7 or higher for the SP LINK help system to function correctly.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub fclsPDFHelpViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Bounds are saved only if the viewer exists, which means Load has run.
        If AxAcroPDFViewer IsNot Nothing Then
            AxAcroPDFViewer.dispose()
            SaveLastWindowPosition()
        End If
    End Sub

    Private Function GetLastWindowPosition() As Boolean
        ' 9999 means "not stored". If any of the four values is missing, the caller falls back to
        ' the default placement.
        Dim Left As Integer = GetRegistryValueDWord("HelpLeft", 9999, "WindowState")
        Dim Top As Integer = GetRegistryValueDWord("HelpTop", 9999, "WindowState")
        Dim Width As Integer = GetRegistryValueDWord("HelpWidth", 9999, "WindowState")
        Dim Height As Integer = GetRegistryValueDWord("HelpHeight", 9999, "WindowState")
        Dim WinState As Integer = GetRegistryValueDWord("HelpWindowState", FormWindowState.Normal, "WindowState")
        Dim WindowBounds As Rectangle

        ' The window state is applied even when the stored bounds are later rejected.
        If WinState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal

        End If

        If Not Left = 9999 And _
            Not Top = 9999 And _
            Not Width = 9999 And _
            Not Height = 9999 Then

            WindowBounds = New Rectangle(Left, Top, Width, Height)
            ' Stored bounds are used only if IsVisibleOnAnyScreen accepts the rectangle.
            If IsVisibleOnAnyScreen(WindowBounds) = True Then
                Me.Left = Left
                Me.Top = Top
                Me.Width = Width
                Me.Height = Height
                Return True
            End If
        End If
        Return False
    End Function

    Public Sub SaveLastWindowPosition()
        Select Case Me.WindowState
            Case FormWindowState.Normal
                SetRegistryDWORD("HelpLeft", Me.Left, "WindowState")
                SetRegistryDWORD("HelpTop", Me.Top, "WindowState")
                SetRegistryDWORD("HelpHeight", Me.Height, "WindowState")
                SetRegistryDWORD("HelpWidth", Me.Width, "WindowState")
            ' When the form is maximized or minimized, RestoreBounds holds the normal-state
            ' rectangle, so the restored size is saved rather than the full-screen one.
            Case Else
                SetRegistryDWORD("HelpLeft", Me.RestoreBounds.Left, "WindowState")
                SetRegistryDWORD("HelpTop", Me.RestoreBounds.Top, "WindowState")
                SetRegistryDWORD("HelpHeight", Me.RestoreBounds.Height, "WindowState")
                SetRegistryDWORD("HelpWidth", Me.RestoreBounds.Width, "WindowState")
        End Select
        ' A minimized state is stored as well, but GetLastWindowPosition reopens any state other
        ' than Maximized as Normal.
        SetRegistryDWORD("HelpWindowState", Me.WindowState, "WindowState")
    End Sub
#End Region

End Class
