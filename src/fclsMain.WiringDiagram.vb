' Shows or hides the Quick View LED images, and sizes, centres and lays out the wiring diagram on
' the Data view tab. The resize routine keeps the diagram panel at a fixed width-to-height ratio
' inside its parent. It then places the pictures, description text boxes, label and button as
' fractions of that panel, and picks the text box order from the expansion card type in
' cbExpansionCardType. It hides the tab's controls through the visibility routine before resizing
' and shows them again afterwards, and only after that does the 120V check run, so that check must
' stay last. Both routines compare the combo box text with column 0 of rows 0 to 5 of
' SP_PRO_ExpansionCardTypes.
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.Management
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices


Partial Class fclsMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each indicator has one image per colour state, named by colour in the middle of the field
    ''' name; WithEvents lets Handles clauses elsewhere in the class attach to them.
    ''' </summary>
    Friend WithEvents picbLED_off_ServiceRequired As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_off_OutputMode As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_off_Export As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_off_ACLoad As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_off_Transfer As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Generator As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_OutputMode As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Export As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_OverTemp As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_ShutDown As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_ServiceRequired As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Absorption As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Equalize As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Float As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Initial As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_ChrgSourceRenew As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_ChrgSourceAC As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator7 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator6 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator5 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator4 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator3 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_BattIndicator1 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Absorption As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Equalize As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Float As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Initial As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_ChrgSourceRenew As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_ChrgSourceAC As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator7 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator6 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator5 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator4 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator3 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_BattIndicator1 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Absorption As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Equalize As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Float As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_Initial As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_ChrgSourceRenew As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_ChrgSourceAC As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator7 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator6 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator5 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator4 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator3 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator2 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_red_BattIndicator1 As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Generator As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Generator As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_blue_ACLoad As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_blue_Transfer As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_blue_ACSource As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_OutputMode As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_Export As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_OverTemp As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_ShutDown As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_green_ServiceRequired As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_OutputMode As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_Export As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_OverTemp As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_ShutDown As System.Windows.Forms.PictureBox
    Friend WithEvents picbLED_yellow_ServiceRequired As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Its Text, not a selected index, decides the text box order and the analog input visibility
    ''' in the wiring diagram routines below.
    ''' </summary>
    Friend WithEvents cbExpansionCardType As AntiScrollComboBox

#Region "Function"
#Region "QuickViewLedsVisible"
    ''' <summary>
    ''' Gives every colour image of every indicator the same Visible value, so it does not choose
    ''' which colour shows: with True all variants of an indicator become visible together, and any
    ''' per-state choice of image has to be applied again afterwards.
    ''' </summary>
    Public Sub QuickViewLedsVisible(ByVal VisibleOrNot As Boolean)
        'In Quick View : Used to show or hide all the leds
        picbLED_off_OutputMode.Visible = VisibleOrNot
        picbLED_red_OutputMode.Visible = VisibleOrNot
        picbLED_yellow_OutputMode.Visible = VisibleOrNot
        picbLED_green_OutputMode.Visible = VisibleOrNot
        picbLED_off_Export.Visible = VisibleOrNot
        picbLED_red_Export.Visible = VisibleOrNot
        picbLED_yellow_Export.Visible = VisibleOrNot
        picbLED_green_Export.Visible = VisibleOrNot
        ' AC load, transfer and AC source have only an off and a blue image, while every other
        ' indicator has off, red, yellow and green.
        picbLED_off_ACLoad.Visible = VisibleOrNot
        picbLED_blue_ACLoad.Visible = VisibleOrNot
        picbLED_off_Transfer.Visible = VisibleOrNot
        picbLED_blue_Transfer.Visible = VisibleOrNot
        picbLED_off_Generator.Visible = VisibleOrNot
        picbLED_red_Generator.Visible = VisibleOrNot
        picbLED_yellow_Generator.Visible = VisibleOrNot
        picbLED_green_Generator.Visible = VisibleOrNot
        picbLED_off_Absorption.Visible = VisibleOrNot
        picbLED_red_Absorption.Visible = VisibleOrNot
        picbLED_yellow_Absorption.Visible = VisibleOrNot
        picbLED_green_Absorption.Visible = VisibleOrNot
        picbLED_off_Equalize.Visible = VisibleOrNot
        picbLED_red_Equalize.Visible = VisibleOrNot
        picbLED_yellow_Equalize.Visible = VisibleOrNot
        picbLED_green_Equalize.Visible = VisibleOrNot
        picbLED_off_Float.Visible = VisibleOrNot
        picbLED_red_Float.Visible = VisibleOrNot
        picbLED_yellow_Float.Visible = VisibleOrNot
        picbLED_green_Float.Visible = VisibleOrNot
        picbLED_off_OverTemp.Visible = VisibleOrNot
        picbLED_red_OverTemp.Visible = VisibleOrNot
        picbLED_yellow_OverTemp.Visible = VisibleOrNot
        picbLED_green_OverTemp.Visible = VisibleOrNot
        picbLED_off_ShutDown.Visible = VisibleOrNot
        picbLED_red_ShutDown.Visible = VisibleOrNot
        picbLED_yellow_ShutDown.Visible = VisibleOrNot
        picbLED_green_ShutDown.Visible = VisibleOrNot
        picbLED_off_ServiceRequired.Visible = VisibleOrNot
        picbLED_red_ServiceRequired.Visible = VisibleOrNot
        picbLED_yellow_ServiceRequired.Visible = VisibleOrNot
        picbLED_green_ServiceRequired.Visible = VisibleOrNot
        picbLED_off_ChrgSourceRenew.Visible = VisibleOrNot
        picbLED_red_ChrgSourceRenew.Visible = VisibleOrNot
        picbLED_yellow_ChrgSourceRenew.Visible = VisibleOrNot
        picbLED_green_ChrgSourceRenew.Visible = VisibleOrNot
        picbLED_off_ChrgSourceAC.Visible = VisibleOrNot
        picbLED_red_ChrgSourceAC.Visible = VisibleOrNot
        picbLED_yellow_ChrgSourceAC.Visible = VisibleOrNot
        picbLED_green_ChrgSourceAC.Visible = VisibleOrNot
        picbLED_off_BattIndicator7.Visible = VisibleOrNot
        picbLED_red_BattIndicator7.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator7.Visible = VisibleOrNot
        picbLED_green_BattIndicator7.Visible = VisibleOrNot
        picbLED_off_BattIndicator6.Visible = VisibleOrNot
        picbLED_red_BattIndicator6.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator6.Visible = VisibleOrNot
        picbLED_green_BattIndicator6.Visible = VisibleOrNot
        picbLED_off_BattIndicator5.Visible = VisibleOrNot
        picbLED_red_BattIndicator5.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator5.Visible = VisibleOrNot
        picbLED_green_BattIndicator5.Visible = VisibleOrNot
        picbLED_off_BattIndicator4.Visible = VisibleOrNot
        picbLED_red_BattIndicator4.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator4.Visible = VisibleOrNot
        picbLED_green_BattIndicator4.Visible = VisibleOrNot
        picbLED_off_BattIndicator3.Visible = VisibleOrNot
        picbLED_red_BattIndicator3.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator3.Visible = VisibleOrNot
        picbLED_green_BattIndicator3.Visible = VisibleOrNot
        picbLED_off_BattIndicator2.Visible = VisibleOrNot
        picbLED_red_BattIndicator2.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator2.Visible = VisibleOrNot
        picbLED_green_BattIndicator2.Visible = VisibleOrNot
        picbLED_off_BattIndicator1.Visible = VisibleOrNot
        picbLED_red_BattIndicator1.Visible = VisibleOrNot
        picbLED_yellow_BattIndicator1.Visible = VisibleOrNot
        picbLED_green_BattIndicator1.Visible = VisibleOrNot
        ' The AC source and initial-stage images come last but follow the same rule as the rest;
        ' adding an indicator means adding all of its colour images here.
        picbLED_off_ACSource.Visible = VisibleOrNot
        picbLED_blue_ACSource.Visible = VisibleOrNot
        picbLED_off_Initial.Visible = VisibleOrNot
        picbLED_red_Initial.Visible = VisibleOrNot
        picbLED_yellow_Initial.Visible = VisibleOrNot
        picbLED_green_Initial.Visible = VisibleOrNot

    End Sub
#End Region

#Region "WiringDiagram"

    ''' <summary>
    ''' Fits the wiring diagram panel into its parent at a fixed ratio, centres it, then places each
    ''' child as fractions passed to the ScaleControl helpers. The children are hidden while this
    ''' runs and shown at the end, and layout of the tab is suspended over the whole pass.
    ''' </summary>
    Public Sub ScaleDataViewWiringDiagram()
        'In Data view > Tab WiringDiagram: used to scale the picturebox of the wiring iagram
        'When the window is maximized or minimized
        Const RATIO_WIDTH_HEIGHT As Single = 1.5819672
        Dim NewHeight, NewWidth As Integer
        'This array contains the dimensions and positions of the textboxes that associate
        'A description to the plots in the wiring diagram
        Dim ControlsArray(,) As Double = {{0.016, 0.246, 0.092, 0.014, 0.045}, _
                                {0.016, 0.246, 0.092, 0.014, 0.141}, _
                                {0.016, 0.246, 0.092, 0.014, 0.238}, _
                                {0.016, 0.246, 0.092, 0.014, 0.334}, _
                                {0.016, 0.246, 0.092, 0.014, 0.43}, _
                                {0.016, 0.246, 0.092, 0.014, 0.527}, _
                                {0.016, 0.246, 0.092, 0.014, 0.623}, _
                                {0.016, 0.246, 0.092, 0.014, 0.719}}

        'I reduced the scale of this tab, plus scale every textbox in this tab is a waste of time and CPU
        Me.tabWiringDiagram.SuspendLayout()

        'The resizing of the controls will be shown when I will turn ON visible
        Call DataViewWiringDiagramControlsVisible(False)

        ' The size comes from the panel's parent, not the panel itself, because the panel is the
        ' thing being resized and centred inside that parent.
        NewWidth = pnlWiringDiagram.Parent.Width
        If SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
            NewHeight = pnlWiringDiagram.Parent.Height
        Else
            ' Outside the full version only 490/534 of the parent height is used, leaving the rest
            ' below the diagram; a 534-pixel parent gives 490 as the value passed to RealRound.
            NewHeight = RealRound(((pnlWiringDiagram.Parent.Height * 490) / 534), 0)      '534-490 : size of all the lines until the end of the wiring diagram
        End If

        ' Integer division with / yields a Double, so a zero height does not throw: width/0 is
        ' Infinity and takes this branch, while 0/0 is NaN, fails the test and falls to the Else
        ' branch, and in both cases the panel ends up 0 by 0.
        If (NewWidth / NewHeight) >= RATIO_WIDTH_HEIGHT Then
            'Width is too big I have to set the height to maximum
            pnlWiringDiagram.Height = NewHeight
            ' The parent is relatively wider than the ratio, so height fills and width follows.
            ' For example, 1000 by 490 gives 2.04, which is at least 1.58, so the height is 490
            ' and the width becomes 1.5819672 × 490 ≈ 775.16, stored as 775 in the Integer Width.
            pnlWiringDiagram.Width = CSng(RATIO_WIDTH_HEIGHT * NewHeight)
        Else
            pnlWiringDiagram.Width = NewWidth
            ' The parent is relatively taller, so width fills and height follows. For example, 800
            ' by 600 gives 1.33, so the width is 800 and the height is CInt(505.7) = 506, which
            ' centres the panel 47 pixels down (300 − 253).
            pnlWiringDiagram.Height = CInt(NewWidth / RATIO_WIDTH_HEIGHT)
        End If

        'I place the panel in the center of the container
        pnlWiringDiagram.Location = New Point(CInt(RealRound((NewWidth / 2) - (pnlWiringDiagram.Width / 2), 0)), CInt(RealRound((NewHeight / 2) - (pnlWiringDiagram.Height / 2), 0)))

        'Scale the picture boxes inside the panel
        Call ScaleControlWithItsContainer(pnlWiringDiagramPicture, 0.476, 0.816, 0.496, 0.424)

        'Scale the expansion card disabled filter picturebox
        Call ScaleControlWithItsContainer(picbExpansionCardDisabledFilter, 0.978, 0.927, 0.501, 0.484)

        'Scale and place the text boxes inside the wiring diagram
        If cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(0, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(1, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(2, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(3, 0) Then

            ' Each ControlsArray row holds the five values for one slot. The rows match except the
            ' last value, which steps from 0.045 to 0.719 by about 0.096, and the fourth value is
            ' 0.014, against 0.734 for the relay and input column. For card types 0 to 3 the
            ' shunts take the top two slots, the temperature sensor the third, the analog inputs
            ' the fourth and fifth, and the opto outputs the last three.
            Call ScaleControlAndItsTextWithItsContainer(tbShunt1AssignedFunct_InDataDispTab, ControlsArray(0, 0), ControlsArray(0, 1), ControlsArray(0, 2), ControlsArray(0, 3), ControlsArray(0, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbShunt2AssignedFunct_InDataDispTab, ControlsArray(1, 0), ControlsArray(1, 1), ControlsArray(1, 2), ControlsArray(1, 3), ControlsArray(1, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbBatteryTempSensor, ControlsArray(2, 0), ControlsArray(2, 1), ControlsArray(2, 2), ControlsArray(2, 3), ControlsArray(2, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog1Input, ControlsArray(3, 0), ControlsArray(3, 1), ControlsArray(3, 2), ControlsArray(3, 3), ControlsArray(3, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog2Input, ControlsArray(4, 0), ControlsArray(4, 1), ControlsArray(4, 2), ControlsArray(4, 3), ControlsArray(4, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto1Output, ControlsArray(5, 0), ControlsArray(5, 1), ControlsArray(5, 2), ControlsArray(5, 3), ControlsArray(5, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto2Output, ControlsArray(6, 0), ControlsArray(6, 1), ControlsArray(6, 2), ControlsArray(6, 3), ControlsArray(6, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto3Output, ControlsArray(7, 0), ControlsArray(7, 1), ControlsArray(7, 2), ControlsArray(7, 3), ControlsArray(7, 4))

        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0) Then
            ' For card type 4 the same slots are filled in another order: the three opto outputs
            ' on top, then the two shunts, the temperature sensor, and the analog inputs at the
            ' bottom.
            Call ScaleControlAndItsTextWithItsContainer(tbOpto1Output, ControlsArray(0, 0), ControlsArray(0, 1), ControlsArray(0, 2), ControlsArray(0, 3), ControlsArray(0, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto2Output, ControlsArray(1, 0), ControlsArray(1, 1), ControlsArray(1, 2), ControlsArray(1, 3), ControlsArray(1, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto3Output, ControlsArray(2, 0), ControlsArray(2, 1), ControlsArray(2, 2), ControlsArray(2, 3), ControlsArray(2, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbShunt1AssignedFunct_InDataDispTab, ControlsArray(3, 0), ControlsArray(3, 1), ControlsArray(3, 2), ControlsArray(3, 3), ControlsArray(3, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbShunt2AssignedFunct_InDataDispTab, ControlsArray(4, 0), ControlsArray(4, 1), ControlsArray(4, 2), ControlsArray(4, 3), ControlsArray(4, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbBatteryTempSensor, ControlsArray(5, 0), ControlsArray(5, 1), ControlsArray(5, 2), ControlsArray(5, 3), ControlsArray(5, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog1Input, ControlsArray(6, 0), ControlsArray(6, 1), ControlsArray(6, 2), ControlsArray(6, 3), ControlsArray(6, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog2Input, ControlsArray(7, 0), ControlsArray(7, 1), ControlsArray(7, 2), ControlsArray(7, 3), ControlsArray(7, 4))

        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0) Then
            ' Type 5 uses exactly the type 4 order. The analog input boxes are still sized here,
            ' but the visibility routine keeps them hidden for this type. If the text matches none
            ' of rows 0 to 5, none of these eight boxes is moved and they keep their last bounds.
            Call ScaleControlAndItsTextWithItsContainer(tbOpto1Output, ControlsArray(0, 0), ControlsArray(0, 1), ControlsArray(0, 2), ControlsArray(0, 3), ControlsArray(0, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto2Output, ControlsArray(1, 0), ControlsArray(1, 1), ControlsArray(1, 2), ControlsArray(1, 3), ControlsArray(1, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbOpto3Output, ControlsArray(2, 0), ControlsArray(2, 1), ControlsArray(2, 2), ControlsArray(2, 3), ControlsArray(2, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbShunt1AssignedFunct_InDataDispTab, ControlsArray(3, 0), ControlsArray(3, 1), ControlsArray(3, 2), ControlsArray(3, 3), ControlsArray(3, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbShunt2AssignedFunct_InDataDispTab, ControlsArray(4, 0), ControlsArray(4, 1), ControlsArray(4, 2), ControlsArray(4, 3), ControlsArray(4, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbBatteryTempSensor, ControlsArray(5, 0), ControlsArray(5, 1), ControlsArray(5, 2), ControlsArray(5, 3), ControlsArray(5, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog1Input, ControlsArray(6, 0), ControlsArray(6, 1), ControlsArray(6, 2), ControlsArray(6, 3), ControlsArray(6, 4))
            Call ScaleControlAndItsTextWithItsContainer(tbAnalog2Input, ControlsArray(7, 0), ControlsArray(7, 1), ControlsArray(7, 2), ControlsArray(7, 3), ControlsArray(7, 4))

        End If

        ' The relay outputs and opto inputs always sit in the second column at 0.734, whatever the
        ' card type, using the same slot heights as ControlsArray.
        Call ScaleControlAndItsTextWithItsContainer(tbRelay4Output, 0.016, 0.246, 0.092, 0.734, 0.045)
        Call ScaleControlAndItsTextWithItsContainer(tbRelay3Output, 0.016, 0.246, 0.092, 0.734, 0.141)
        Call ScaleControlAndItsTextWithItsContainer(tbRelay2Output, 0.016, 0.246, 0.092, 0.734, 0.238)
        Call ScaleControlAndItsTextWithItsContainer(tbRelay1Output, 0.016, 0.246, 0.092, 0.734, 0.334)
        Call ScaleControlAndItsTextWithItsContainer(tbOpto4Input, 0.016, 0.246, 0.092, 0.734, 0.43)
        Call ScaleControlAndItsTextWithItsContainer(tbOpto3Input, 0.016, 0.246, 0.092, 0.734, 0.527)
        Call ScaleControlAndItsTextWithItsContainer(tbOpto2Input, 0.016, 0.246, 0.092, 0.734, 0.623)
        Call ScaleControlAndItsTextWithItsContainer(tbOpto1Input, 0.016, 0.246, 0.092, 0.734, 0.719)
        ' This box alone gets 0.966 as its second value, against 0.246 for the others, and sits
        ' below the eight slots at 0.883.
        Call ScaleControlAndItsTextWithItsContainer(tbNoOutputAssigned, 0.016, 0.966, 0.092, 0.014, 0.883)

        ' The label helper takes three values, not five, and its last two place it at 0.014,
        ' 0.846, just under the no-output box.
        Call Scale_Label_ControlWithItsContainer(lblUnusedFeatures, 0.02, 0.014, 0.846)

        ' The card type button goes near the lower right of the panel. It is shown with the other
        ' controls next, and the 120V check after that may hide it again.
        Call ScaleControlWithItsContainer(btnChangeExpansionCardType, 0.245, 0.051, 0.855, 0.849)

        'Now I make the textboxes visible
        Call DataViewWiringDiagramControlsVisible(True)

        'Hide the button that changes the expansion card type for 120V models
        Call HideChangeExpansionCardButtonFor120VModels()

        ' This pairs with the SuspendLayout at the start, and the pending layout of the tab is
        ' applied here.
        Me.tabWiringDiagram.ResumeLayout()
    End Sub

    ''' <summary>
    ''' Sets the panel, the picture panel, every description text box, the unused-features label and
    ''' the card type button to the flag. The analog input boxes follow the flag only for card types
    ''' 0 to 4 and are forced hidden for type 5. For any other combo text they are left as they
    ''' were. The expansion card disabled filter picture is not touched here.
    ''' </summary>
    Public Sub DataViewWiringDiagramControlsVisible(ByVal VisibleOrNot As Boolean)
        pnlWiringDiagram.Visible = VisibleOrNot
        pnlWiringDiagramPicture.Visible = VisibleOrNot
        tbShunt1AssignedFunct_InDataDispTab.Visible = VisibleOrNot
        tbShunt2AssignedFunct_InDataDispTab.Visible = VisibleOrNot
        tbBatteryTempSensor.Visible = VisibleOrNot
        tbOpto1Output.Visible = VisibleOrNot
        tbOpto2Output.Visible = VisibleOrNot
        tbOpto3Output.Visible = VisibleOrNot
        tbRelay4Output.Visible = VisibleOrNot
        tbRelay3Output.Visible = VisibleOrNot
        tbRelay2Output.Visible = VisibleOrNot
        tbRelay1Output.Visible = VisibleOrNot
        tbOpto4Input.Visible = VisibleOrNot
        tbOpto3Input.Visible = VisibleOrNot
        tbOpto2Input.Visible = VisibleOrNot
        tbOpto1Input.Visible = VisibleOrNot
        tbNoOutputAssigned.Visible = VisibleOrNot


        lblUnusedFeatures.Visible = VisibleOrNot

        ' This button is shown unconditionally; hiding it for 120V models is left to the check
        ' that the resize routine calls after this one.
        btnChangeExpansionCardType.Visible = VisibleOrNot

        ' The card type decides the analog boxes; types 0 to 3 and type 4 act the same way here
        ' and differ only in the layout order used by the resize routine.
        If cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(0, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(1, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(2, 0) Or _
        cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(3, 0) Then
            tbAnalog1Input.Visible = VisibleOrNot
            tbAnalog2Input.Visible = VisibleOrNot
        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0) Then
            tbAnalog1Input.Visible = VisibleOrNot
            tbAnalog2Input.Visible = VisibleOrNot
        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0) Then
            ' For type 5 the analog inputs stay hidden even when the rest of the diagram is being
            ' shown, so passing True never reveals them for this card.
            tbAnalog1Input.Visible = False
            tbAnalog2Input.Visible = False
        End If

    End Sub

#End Region
#End Region

End Class
