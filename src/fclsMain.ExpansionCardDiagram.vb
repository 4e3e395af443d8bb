Imports System.ComponentModel
Imports System.IO.Ports


Partial Friend Class fclsMain
    Inherits System.Windows.Forms.Form


    Public Sub ScaleConfigExpansionWiringDiagram()
        'change the aspect ratio of the pictureboxes for the diagrams based on the parent size.
        'this needs to be public as it is called from fclsMain to scale the diagram to the screen so it doesn't go off screen if the form is maximised without being completed sized

        'scale the controls in the diagram
        Dim cardParameterArray(7, 3) As Double
        'set up the relay, shunt and temperature sensor screen dimensions
        cardParameterArray(0, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(0, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(0, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(0, 3) = 0.013 '(264 - 244) / (1403 - 244)
        cardParameterArray(1, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(1, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(1, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(1, 3) = 0.134 '(399 - 244) / (1403 - 244)
        cardParameterArray(2, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(2, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(2, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(2, 3) = 0.256 '(540 - 244) / (1403 - 244)
        cardParameterArray(3, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(3, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(3, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(3, 3) = 0.378 '(682 - 244) / (1403 - 244)
        cardParameterArray(4, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(4, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(4, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(4, 3) = 0.5 '(824 - 244) / (1403 - 244)
        cardParameterArray(5, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(5, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(5, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(5, 3) = 0.622 '(965 - 244) / (1403 - 244)
        cardParameterArray(6, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(6, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(6, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(6, 3) = 0.744 '(1106 - 244) / (1403 - 244)
        cardParameterArray(7, 0) = 0.249 '(1265 - 956) / (2014 - 956)
        cardParameterArray(7, 1) = 0.116 '(368 - 244) / (1403 - 244)
        cardParameterArray(7, 2) = 0.016 '(982 - 956) / (2014 - 956)
        cardParameterArray(7, 3) = 0.866 '(1247 - 244) / (1403 - 244)

        Dim aspectRatio As New Double

        ' Keep this paired with the ResumeLayout at the end. An exception thrown in between leaves
        ' the tab suspended and the diagram hidden.
        tabConfigExpansionCard.SuspendLayout() 'suspend the layout so controls can be moved bigger or smaller without then being clipped

        ' Hiding first means the intermediate positions are never drawn.
        ConfigExpansionWiringDiagramVisible(False) 'make all the picture boxes invisible

        aspectRatio = 2.384375 'aspect ratio of the wiring diagram

        'Set the wiring diagram height and width
        Dim maxDiagramWidth As Integer
        Dim maxDiagramHeight As Integer
        maxDiagramWidth = (pnlWiringDiagramConfig.Parent.Width) 'maximum width available in the parent
        'comparing against value at fullscreen running SP Pro
        If SoftwareMode = enSoftwareMode.SPLink_FullVersion Then
            ' The full version uses the whole parent height.
            maxDiagramHeight = pnlWiringDiagramConfig.Parent.Height
        Else
            ' The usable height is cut to 490/534 of the parent. Example: a parent 800 high gives
            ' 734.08, which rounds to 734. The centring below also uses this reduced height, so
            ' the diagram is centred in the upper part of the parent.
            maxDiagramHeight = Convert.ToInt32(RealRound((490 * pnlWiringDiagramConfig.Parent.Height) / 534, 0)) 'some energy lite users have more space than in SP Pro so need to adjust for this.
        End If
        ' Integer / Integer here gives a Double. A height of 0 yields Infinity, which takes this
        ' branch with a height and width of 0. A width and height both 0 yield NaN, which takes
        ' the Else branch and also sizes to 0, so no exception is raised.
        If maxDiagramWidth / maxDiagramHeight >= aspectRatio Then 'if widht against height is bigger than the aspect ratio
            pnlWiringDiagramConfig.Height = maxDiagramHeight
            ' The Double result is converted to Integer on assignment. Example: a parent of 1000 x
            ' 300 has a ratio of 3.33, which is at least 2.384375, so the height is 300 and the
            ' width is 715.3125, stored as 715.
            pnlWiringDiagramConfig.Width = aspectRatio * maxDiagramHeight
        Else  'if width against height is less than the aspect ratio, size according to the width
            pnlWiringDiagramConfig.Width = maxDiagramWidth
            ' Example: a parent of 800 x 500 has a ratio of 1.6, so the width is 800 and the
            ' height is 335.5, stored as 336.
            pnlWiringDiagramConfig.Height = maxDiagramWidth / aspectRatio
        End If
        'set the diagram location
        pnlWiringDiagramConfig.Location = New Point(Convert.ToInt32(RealRound((maxDiagramWidth / 2 - pnlWiringDiagramConfig.Width / 2), 0)), Convert.ToInt32(RealRound(maxDiagramHeight / 2 - pnlWiringDiagramConfig.Height / 2, 0)))
        ' This runs after the panel size is final, so children scale from the new size. Every
        ' later call scales from its control's own parent, which must already be sized.
        ScaleControlWithItsContainer1(pnlWiringDiagramPictureConfig, 0.384, 0.991, 0.279, 0.009) 'the pictureboxes fill the whole panel length


        ' Matching is on the combo box text against column 0 of SP_PRO_ExpansionCardTypes. If the
        ' text matches none of rows 0 to 5, these eight text boxes keep their previous size and
        ' place.
        If cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(0, 0) Or cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(1, 0) Or cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(2, 0) Or _
                    cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(3, 0) Then 'Current sum card or SP Pro current sum card or SP Pro 4 GPRS modem or SP Pro 4 direct & GPRS modem
            'Change size and position of items in diagram to fit new size
            ScaleControlWithItsContainer1(tbShunt1ConfDiag, cardParameterArray(0, 0), cardParameterArray(0, 1), cardParameterArray(0, 2), cardParameterArray(0, 3))
            ScaleControlWithItsContainer1(tbShunt2ConfDiag, cardParameterArray(1, 0), cardParameterArray(1, 1), cardParameterArray(1, 2), cardParameterArray(1, 3))
            ScaleControlWithItsContainer1(tbBatteryTempSensorConfDiag, cardParameterArray(2, 0), cardParameterArray(2, 1), cardParameterArray(2, 2), cardParameterArray(2, 3))
            ScaleControlWithItsContainer1(tbAnalog1InputConfDiag, cardParameterArray(3, 0), cardParameterArray(3, 1), cardParameterArray(3, 2), cardParameterArray(3, 3))
            ScaleControlWithItsContainer1(tbAnalog2InputConfDiag, cardParameterArray(4, 0), cardParameterArray(4, 1), cardParameterArray(4, 2), cardParameterArray(4, 3))
            ScaleControlWithItsContainer1(tbOpto1OutputConfDiag, cardParameterArray(5, 0), cardParameterArray(5, 1), cardParameterArray(5, 2), cardParameterArray(5, 3))
            ScaleControlWithItsContainer1(tbOpto2OutputConfDiag, cardParameterArray(6, 0), cardParameterArray(6, 1), cardParameterArray(6, 2), cardParameterArray(6, 3))
            ScaleControlWithItsContainer1(tbOpto3OutputConfDiag, cardParameterArray(7, 0), cardParameterArray(7, 1), cardParameterArray(7, 2), cardParameterArray(7, 3))
        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0) Then ' SP Pro fridge card
            'scale the diagram items that are common for this card
            ScaleControlWithItsContainer1(tbOpto1OutputConfDiag, cardParameterArray(0, 0), cardParameterArray(0, 1), cardParameterArray(0, 2), cardParameterArray(0, 3))
            ScaleControlWithItsContainer1(tbOpto2OutputConfDiag, cardParameterArray(1, 0), cardParameterArray(1, 1), cardParameterArray(1, 2), cardParameterArray(1, 3))
            ScaleControlWithItsContainer1(tbOpto3OutputConfDiag, cardParameterArray(2, 0), cardParameterArray(2, 1), cardParameterArray(2, 2), cardParameterArray(2, 3))
            ScaleControlWithItsContainer1(tbShunt1ConfDiag, cardParameterArray(3, 0), cardParameterArray(3, 1), cardParameterArray(3, 2), cardParameterArray(3, 3))
            ScaleControlWithItsContainer1(tbShunt2ConfDiag, cardParameterArray(4, 0), cardParameterArray(4, 1), cardParameterArray(4, 2), cardParameterArray(4, 3))
            ScaleControlWithItsContainer1(tbBatteryTempSensorConfDiag, cardParameterArray(5, 0), cardParameterArray(5, 1), cardParameterArray(5, 2), cardParameterArray(5, 3))
            ScaleControlWithItsContainer1(tbAnalog1InputConfDiag, cardParameterArray(6, 0), cardParameterArray(6, 1), cardParameterArray(6, 2), cardParameterArray(6, 3))
            ScaleControlWithItsContainer1(tbAnalog2InputConfDiag, cardParameterArray(7, 0), cardParameterArray(7, 1), cardParameterArray(7, 2), cardParameterArray(7, 3))

        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0) Then 'SP Pro digin
            'scale the diagram items that are common for this card 
            ScaleControlWithItsContainer1(tbOpto1OutputConfDiag, cardParameterArray(0, 0), cardParameterArray(0, 1), cardParameterArray(0, 2), cardParameterArray(0, 3))
            ScaleControlWithItsContainer1(tbOpto2OutputConfDiag, cardParameterArray(1, 0), cardParameterArray(1, 1), cardParameterArray(1, 2), cardParameterArray(1, 3))
            ScaleControlWithItsContainer1(tbOpto3OutputConfDiag, cardParameterArray(2, 0), cardParameterArray(2, 1), cardParameterArray(2, 2), cardParameterArray(2, 3))
            ScaleControlWithItsContainer1(tbShunt1ConfDiag, cardParameterArray(3, 0), cardParameterArray(3, 1), cardParameterArray(3, 2), cardParameterArray(3, 3))
            ScaleControlWithItsContainer1(tbShunt2ConfDiag, cardParameterArray(4, 0), cardParameterArray(4, 1), cardParameterArray(4, 2), cardParameterArray(4, 3))
            ScaleControlWithItsContainer1(tbBatteryTempSensorConfDiag, cardParameterArray(5, 0), cardParameterArray(5, 1), cardParameterArray(5, 2), cardParameterArray(5, 3))
            ScaleControlWithItsContainer1(tbAnalog1InputConfDiag, cardParameterArray(6, 0), cardParameterArray(6, 1), cardParameterArray(6, 2), cardParameterArray(6, 3))
            ScaleControlWithItsContainer1(tbAnalog2InputConfDiag, cardParameterArray(7, 0), cardParameterArray(7, 1), cardParameterArray(7, 2), cardParameterArray(7, 3))

        End If

        ' The relay and opto input terminals sit in a right-hand column at x 0.674. They use the
        ' same y slots as the array above and are placed for every card type.
        ScaleControlWithItsContainer1(tbRelay4OutputConfDiag, 0.249, 0.116, 0.674, 0.013)
        ScaleControlWithItsContainer1(tbRelay3OutputConfDiag, 0.249, 0.116, 0.674, 0.134)
        ScaleControlWithItsContainer1(tbRelay2OutputConfDiag, 0.249, 0.116, 0.674, 0.256)
        ScaleControlWithItsContainer1(tbRelay1OutputConfDiag, 0.249, 0.116, 0.674, 0.378)
        ScaleControlWithItsContainer1(tbOpto4InputConfDiag, 0.249, 0.116, 0.674, 0.5)
        ScaleControlWithItsContainer1(tbOpto3InputConfDiag, 0.249, 0.116, 0.674, 0.622)
        ScaleControlWithItsContainer1(tbOpto2InputConfDiag, 0.249, 0.116, 0.674, 0.744)
        ScaleControlWithItsContainer1(tbOpto1InputConfDiag, 0.249, 0.116, 0.674, 0.866)
        'scale the buttons
        ScaleControlWithItsContainer1(btnPrintWiringDiagramConfig, 0.073, 0.116, 0.927, 0.016)
        'Change size and position of change card type button
        ScaleControlWithItsContainer1(btnChangeCardType, 0.073, 0.181, 0.927, 0.137)

        ' Showing again also re-applies the per-card rule for the analog inputs, so a digin card
        ' keeps them hidden.
        ConfigExpansionWiringDiagramVisible(True) 'set all the picture boxes visible

        tabConfigExpansionCard.ResumeLayout() 'resume the layout as no other controls need moving

    End Sub

    ''' <summary>
    ''' All diagram controls follow controlsAreVisible, except the two analog input boxes, which
    ''' depend on the card type.
    ''' </summary>
    Public Sub ConfigExpansionWiringDiagramVisible(ByVal controlsAreVisible As Boolean)
        'Purpose: make the wiring diagram related pictureboxes and textboxes visible or invisible
        pnlWiringDiagram.Visible = controlsAreVisible
        pnlWiringDiagramPictureConfig.Visible = controlsAreVisible

        tbShunt1ConfDiag.Visible = controlsAreVisible
        tbShunt2ConfDiag.Visible = controlsAreVisible
        tbBatteryTempSensorConfDiag.Visible = controlsAreVisible
        tbOpto1OutputConfDiag.Visible = controlsAreVisible
        tbOpto2OutputConfDiag.Visible = controlsAreVisible
        tbOpto3OutputConfDiag.Visible = controlsAreVisible
        tbRelay4OutputConfDiag.Visible = controlsAreVisible
        tbRelay3OutputConfDiag.Visible = controlsAreVisible
        tbRelay2OutputConfDiag.Visible = controlsAreVisible
        tbRelay1OutputConfDiag.Visible = controlsAreVisible
        tbOpto4InputConfDiag.Visible = controlsAreVisible
        tbOpto3InputConfDiag.Visible = controlsAreVisible
        tbOpto2InputConfDiag.Visible = controlsAreVisible
        tbOpto1InputConfDiag.Visible = controlsAreVisible

        btnPrintWiringDiagramConfig.Visible = controlsAreVisible
        btnChangeCardType.Visible = controlsAreVisible

        ' If the combo text matches none of rows 0 to 5, the analog input boxes keep their current
        ' visibility.
        If cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(0, 0) Or _
                cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(1, 0) Or _
                cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(2, 0) Or _
                cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(3, 0) Then '4 input card 
            tbAnalog1InputConfDiag.Visible = controlsAreVisible
            tbAnalog2InputConfDiag.Visible = controlsAreVisible
        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(4, 0) Then  'SPPro fridge
            tbAnalog1InputConfDiag.Visible = controlsAreVisible
            tbAnalog2InputConfDiag.Visible = controlsAreVisible
        ElseIf cbExpansionCardType.Text = SP_PRO_ExpansionCardTypes(5, 0) Then 'SPPro digin
            tbAnalog1InputConfDiag.Visible = False 'remove also when controls are visible if digin card is configured
            tbAnalog2InputConfDiag.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' In this overload and the two below it, x and y place the control's centre, not its top-left
    ''' corner: half the new width and height is subtracted. Example: parent 1000 wide, width
    ''' fraction 0.2 and x fraction 0.5 give a width of 200 and a left edge of 500 - 100 = 400.
    ''' </summary>
    Public Sub ScaleControlWithItsContainer(ByRef Control As PictureBox, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        'This function scales the pictureboxes used for drawing pictures

        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        ' Location reads Control.Size after Width and Height are set, so the centring uses the new
        ' size; keep the size lines above this one.
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width - Control.Size.Width / 2, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height - Control.Size.Height / 2, 0)))

    End Sub

    Public Sub ScaleControlWithItsContainer(ByRef Control As Panel, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width - Control.Size.Width / 2, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height - Control.Size.Height / 2, 0)))

    End Sub

    Public Sub ScaleControlWithItsContainer(ByRef Control As Button, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width - Control.Size.Width / 2, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height - Control.Size.Height / 2, 0)))

    End Sub

    ''' <summary>
    ''' In the overloads named with a trailing 1, x and y place the top-left corner. Example: a
    ''' parent of 1000 x 400 with 0.249, 0.116, 0.674, 0.013 gives a size of 249 x 46 at (674, 5).
    ''' </summary>
    Public Sub ScaleControlWithItsContainer1(ByRef Control As Panel, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))

    End Sub

    Public Sub ScaleControlWithItsContainer1(ByRef Control As TextBox, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        ' A single-line TextBox keeps the height its font sets, so the height fraction may have no
        ' visible effect on it.
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))

    End Sub
    Public Sub ScaleControlWithItsContainer1(ByRef Control As Button, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))

    End Sub


    Public Sub ScaleControlAndItsTextWithItsContainer(ByRef Control As TextBox, ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.3,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))
        ' Font size is the parent height times the fraction, cut toward zero. Example: 0.03 x 450
        ' = 13.5, which gives 13. Any product below 1 gives 0, and the Font constructor throws on
        ' a size of 0.
        Control.Font = New System.Drawing.Font(Control.Font.FontFamily, CInt(Fix(FontSizeOfLabelAsFracOfParentsHeight * Control.Parent.Size.Height)), Control.Font.Style)

    End Sub

    Public Sub ScaleControlAndItsTextWithItsContainer(ByRef Control As AntiScrollComboBox, ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(textBox1,0.3,0.5,0.5,0.1,0.1) - a textbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. This is for a label
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))
        Control.Font = New System.Drawing.Font(Control.Font.FontFamily, CInt(Fix(FontSizeOfLabelAsFracOfParentsHeight * Control.Parent.Size.Height)), Control.Font.Style)

    End Sub

    Public Sub ScaleControlAndItsTextWithItsContainer(ByRef Control As NumericUpDown, ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlWithItsContainer(numerictextbox1,0.3,0.5,0.5,0.1,0.1) - a numerictextbox taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height.
        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))
        Control.Font = New System.Drawing.Font(Control.Font.FontFamily, CInt(Fix(FontSizeOfLabelAsFracOfParentsHeight * Control.Parent.Size.Height)), Control.Font.Style)
    End Sub

    Public Sub ScaleControlAndItsTextWithItsContainer(ByRef Control As Label, ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlAndItsTextWithItsContainer(label1,0.3,0.5,0.5,0.1,0.1) - a label taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. and label size determined by font
        If Not Control.AutoSize Then
            Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
            Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
            Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))
            Control.Font = New System.Drawing.Font(Control.Font.FontFamily, CInt(Fix(FontSizeOfLabelAsFracOfParentsHeight * Control.Parent.Size.Height)), Control.Font.Style)
        ElseIf RAndDModeEnabled Then
            MessageBox.Show("Error: The method named ScaleControlAndItsTextWithItsContainer is being incorectly used, it can not be used on labels which have the autosize property enabled.", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Public Sub ScaleControlAndItsTextWithItsContainer(ByRef Control As Button, ByVal FontSizeOfLabelAsFracOfParentsHeight As Double, ByVal WidthOfContAsFracOfParentsWidth As Double, ByVal HeightOfContAsFracOfParentsHeight As Double, ByVal XPosOfContAsFracOfParentsWidth As Double, ByVal YPosOfContAsFracOfParentsHeight As Double)
        'Purpose: call like: ScaleControlAndItsTextWithItsContainer(label1,0.3,0.5,0.5,0.1,0.1) - a label taking up 50% of the container with the top left hand corner at 10% of the screen width, 10% of the screen height. and label size determined by font

        Control.Width = WidthOfContAsFracOfParentsWidth * Control.Parent.Size.Width
        Control.Height = HeightOfContAsFracOfParentsHeight * Control.Parent.Size.Height
        Control.Location = New Point(Convert.ToInt32(RealRound(XPosOfContAsFracOfParentsWidth * Control.Parent.Size.Width, 0)), Convert.ToInt32(RealRound(YPosOfContAsFracOfParentsHeight * Control.Parent.Size.Height, 0)))
        Control.Font = New System.Drawing.Font(Control.Font.FontFamily, CInt(Fix(FontSizeOfLabelAsFracOfParentsHeight * Control.Parent.Size.Height)), Control.Font.Style)
    End Sub

    Public Sub MoveGroupBoxNextToAnother(ByRef GroupBoxToMove As GroupBox, ByRef GroupBoxToReferenceFrom As GroupBox)
        ' moves a group box to a position so that it is next to another group box at an offset of 6 pixels
        'Used by the Alarms and Setpoints form
        Dim LocationVariable As New Point
        ' Point is a structure, so changing X on this copy does not move the reference box. Y is
        ' taken unchanged from the reference box.
        LocationVariable = GroupBoxToReferenceFrom.Location
        ' The offset adds the reference box's width, so the two boxes sit side by side with a
        ' 6 pixel gap whatever their widths.
        LocationVariable.X = LocationVariable.X + GroupBoxToReferenceFrom.Size.Width + 6
        GroupBoxToMove.Location = LocationVariable
    End Sub

End Class
