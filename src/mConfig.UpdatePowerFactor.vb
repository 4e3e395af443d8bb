' Both routines turn a raw 16-bit register value into a NumericUpDown value plus a phase-reference
' combo index, and write them only when either differs from what is shown. Each reads the value as
' signed, takes the sign as the reference index (negative gives 1, otherwise 0), and then scales
' it. DoChangeHighLighting is called with False whenever nothing changed, or when HighLightChanges
' is False.
Option Strict Off
Option Explicit On



Partial Module mConfig

    Public Sub subUpdateCosPhiPowerFactorSetting(ByRef NumericUpDownToUpdate As System.Windows.Forms.NumericUpDown, _
                                          ByVal NewValue As UShort, _
                                          ByRef cbForPhaseReference As AntiScrollComboBox, _
                                          ByVal HighLightChanges As Boolean)

        Dim COSPHIPHIPhaseReference As Short
        Dim COSPHIPHIGenerator As Decimal

        Try
            ' The sign is tested before rounding, so a small negative value still selects
            ' reference 1.
            COSPHIPHIGenerator = fnConvert16bitUnsignedToSigned(NewValue)
            If (COSPHIPHIGenerator < 0) Then COSPHIPHIPhaseReference = 1 Else COSPHIPHIPhaseReference = 0

            ' Only the magnitude counts here; for example, a signed -512 gives reference 1 and 1 -
            ' 512/4096 = 0.875.
            COSPHIPHIGenerator = RealRound(1 - (Math.Abs(COSPHIPHIGenerator) / 4096), 3)
        Catch ex As Exception
            ' If the conversion or rounding throws, the controls fall back to a power factor of 1
            ' with reference 0.
            COSPHIPHIGenerator = 1
            COSPHIPHIPhaseReference = 0
        End Try

        ' Both controls are written together if either one differs, so the pair always shows one
        ' consistent reading.
        If (NumericUpDownToUpdate.Value <> COSPHIPHIGenerator) Or (cbForPhaseReference.SelectedIndex <> COSPHIPHIPhaseReference) Then
            FitNumericUpDown(NumericUpDownToUpdate, COSPHIPHIGenerator)
            cbForPhaseReference.SelectedIndex = COSPHIPHIPhaseReference
            ' When HighLightChanges is True, a changed value is left without this call.
            If HighLightChanges = False Then
                fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
                fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
            fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
        End If
    End Sub

    Public Sub subUpdateConstantVarSetting(ByRef NumericUpDownToUpdate As System.Windows.Forms.NumericUpDown, _
                                          ByVal NewValue As UShort, _
                                          ByRef cbForPhaseReference As AntiScrollComboBox, _
                                          ByVal HighLightChanges As Boolean)

        Dim SinglePhaseReference As Short
        Dim Single_Phase_Delta_Angle As Decimal

        Try
            Single_Phase_Delta_Angle = fnConvert16bitUnsignedToSigned(NewValue)
            If (Single_Phase_Delta_Angle < 0) Then SinglePhaseReference = 1 Else SinglePhaseReference = 0

            ' The signed value is kept here, unlike the power factor, so -125 shows as -12.5 with
            ' reference 1.
            Single_Phase_Delta_Angle = RealRound(Single_Phase_Delta_Angle / 10, 1)
        Catch ex As Exception
            ' If anything throws, the controls fall back to an angle of 0 with reference 0.
            Single_Phase_Delta_Angle = 0
            SinglePhaseReference = 0
        End Try

        If (NumericUpDownToUpdate.Value <> Single_Phase_Delta_Angle) Or (cbForPhaseReference.SelectedIndex <> SinglePhaseReference) Then
            FitNumericUpDown(NumericUpDownToUpdate, Single_Phase_Delta_Angle)
            cbForPhaseReference.SelectedIndex = SinglePhaseReference
            If HighLightChanges = False Then
                fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
                fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
            End If
        Else
            fclsMain.DoChangeHighLighting(NumericUpDownToUpdate, False)
            fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
        End If
    End Sub

End Module
