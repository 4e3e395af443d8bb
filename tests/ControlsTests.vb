Imports System.Drawing
Imports System.Reflection
Imports SP_LINK

''' <summary>
''' The program's own controls, sent the window messages a mouse gives them.
''' </summary>
Public Class ControlsTests

    Private Const WM_MOUSEWHEEL As Integer = &H20A
    Private Const WM_RBUTTONDOWN As Integer = &H204
    Private Const MK_RBUTTON As Integer = 2

    ''' <summary>Hands a mouse message at (X, Y) of the control to its window procedure.</summary>
    Private Shared Sub SendMouseMessage(ByVal Target As Control, ByVal Msg As Integer, ByVal WParam As Integer, ByVal X As Integer, ByVal Y As Integer)
        Dim M As Message = Message.Create(Target.Handle, Msg, New IntPtr(WParam), New IntPtr((Y << 16) Or X))
        GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, New Object() {M})
    End Sub

    <Fact>
    Public Sub MouseWheelLeavesAClosedComboBoxAlone()
        Using Program As TheProgram = TheProgram.Start()
            Program.Run(AddressOf TurnTheWheel)
        End Using
    End Sub

    Private Shared Sub TurnTheWheel()
        With MainWindow
            .MainTabControl.SelectedTab = .tabConfig
            Dim Combo As AntiScrollComboBox = .cbBatteryType
            Assert.True(Combo.Items.Count >= 2)
            Dim Before As Object = Combo.SelectedItem
            ' No questions about a changed setting, should the wheel change it.
            Dim Interaction As Boolean = mConfig.InteractWithUserRegardingConfigSettingChanges
            mConfig.InteractWithUserRegardingConfigSettingChanges = False
            Try
                ' One notch down, then one up: a plain combo box moves on at least one of them.
                For Each Notch As Integer In {-120, 120}
                    SendMouseMessage(Combo, WM_MOUSEWHEEL, Notch << 16, 10, 10)
                    WaitFor(Function() False, 0.2)
                    Assert.Same(Before, Combo.SelectedItem)
                Next
            Finally
                mConfig.InteractWithUserRegardingConfigSettingChanges = Interaction
            End Try
        End With
    End Sub

    <Fact>
    Public Sub ModStatusShowsTheBoardWordAndRightClickGivesItsHelp()
        ' Unit mod status &H8001 (mods 1 and 16), power module 1 mod status &H81 (mods 1 and 8).
        RunAgainstDevice(SampleDevice() & vbLf & "0xA061 = 0x8001" & vbLf & "0xA069 = 0x81", AddressOf RightClickModStatus)
    End Sub

    Private Shared Sub RightClickModStatus(ByVal Port As Integer)
        OpenNetworkSite(Port)
        Connect()
        With MainWindow
            Assert.Equal(&H8001US, .mscUnitModStatus.Value)
            Assert.Equal(&H81US, .mscPowerModule1PcaModStatus.Value)

            .MainTabControl.SelectedTab = .tabServiceSettings
            .tabServiceSettings.ScrollControlIntoView(.mscUnitModStatus)
            ' Sixteen cells across the control: the first and the last are filled, the second not
            ' (looked at near their top right corner, clear of the numbers).
            Dim Cell As Integer = (.mscUnitModStatus.Width - 1) \ 16
            Using Picture As New Bitmap(.mscUnitModStatus.Width, .mscUnitModStatus.Height)
                .mscUnitModStatus.DrawToBitmap(Picture, New Rectangle(Point.Empty, Picture.Size))
                Assert.Equal(ModStatusHighlightColour.ToArgb, Picture.GetPixel(Cell - 3, 3).ToArgb)
                Assert.NotEqual(ModStatusHighlightColour.ToArgb, Picture.GetPixel(2 * Cell - 3, 3).ToArgb)
                Assert.Equal(ModStatusHighlightColour.ToArgb, Picture.GetPixel(16 * Cell - 3, 3).ToArgb)
            End Using
            ' The help viewer keeps its place in the registry when it closes; it is put back.
            Dim Places() As String = {"HelpLeft", "HelpTop", "HelpWidth", "HelpHeight", "HelpWindowState"}
            Dim PlacesBefore() As Integer = Places.Select(Function(Place) mRegistry.GetRegistryValueDWord(Place, 9999, "WindowState")).ToArray()
            Try
                SendMouseMessage(.mscUnitModStatus, WM_RBUTTONDOWN, MK_RBUTTON, 5, 5)
                Dim Viewer As fclsPDFHelpViewer = Application.OpenForms.OfType(Of fclsPDFHelpViewer).FirstOrDefault()
                Assert.NotNull(Viewer)
                Assert.Contains(".indd:SetUnitModStatus", CType(Viewer.AxAcroPDFViewer, Control).Text)
                Viewer.Close()
            Finally
                For Index As Integer = 0 To Places.Length - 1
                    mRegistry.SetRegistryDWORD(Places(Index), PlacesBefore(Index), "WindowState")
                Next
            End Try
            ' A right-click asks for help only: the word read stays.
            Assert.Equal(&H8001US, .mscUnitModStatus.Value)
        End With
    End Sub

End Class
