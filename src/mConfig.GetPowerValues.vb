' Turns values typed into NumericUpDown and combo box controls into scaled 16-bit integer
' settings. It also copies single rows or columns between 1-D and 2-D arrays. Each converter first
' calls fclsMain.DoChangeHighLighting with False for the controls it reads, then scales the
' control's Decimal value. The implicit conversion to UInt16 or Int16 rounds and throws when the
' value is out of range. The power-factor and VAr converters build a signed Int16, negate it when
' the phase combo's SelectedIndex is above zero, and pass it to fnConvert16bitSignedToUnsigned.
' Those converters return 0 on any exception.
Partial Module mConfig

    Friend Enum enConfigSource As Integer
        File
        Defaults
        Inverter
        FirmwareTemp
    End Enum

    Friend Enum enConfigTabViewMode As Byte
        QuickStart = 0
        Settings = 1
        AdvancedSettings = 2
    End Enum

    ''' <summary>
    ''' 2.5 gives 2500. Values above 65.535 do not fit a UInt16, so the conversion throws.
    ''' </summary>
    Public Function fnGetNumericalValueInMiliUnits(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown) As UInt16
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        Return (nudToGetValueFrom.Value * 1000)
    End Function
    ''' <summary>
    ''' The offset of 10000 keeps negative coefficients unsigned: -2.5 gives 7500, 0 gives 10000 and
    ''' 1.2 gives 11200. Anything below -10 would be negative and fails to convert.
    ''' </summary>
    Public Function fnGetNumericalValue_TemperatureCoeficients(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown) As UInt16
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        Return ((nudToGetValueFrom.Value * 1000) + 10000)     'negative coeficients will be got by using the unsigned read function - supply a positive coefficient and it will be made signed by this function
    End Function
    Public Function fnGetDCVoltNumericalValue(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown) As UInt16
        'returns items of dc volts in milidivisions
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        ' The total voltage is divided by the cell count for the model shown in cbInverterModel,
        ' giving millivolts per cell. With 24 cells, 48 gives 2000.
        Return ((nudToGetValueFrom.Value / mGLOBALS.GetInvertersBatteryCellCount(fclsMain.cbInverterModel.Text)) * 1000)
    End Function
    ''' <summary>
    ''' The result is in hundredths: 5 kW gives 500. Amps are multiplied by 240 and divided by 10,
    ''' so 10 A gives 240. kVA is scaled by 0.8, so 3 kVA also gives 240.
    ''' </summary>
    Public Function fnGetInputPowerSettingValue(ByRef nudInputPowerToGetValueFrom As System.Windows.Forms.NumericUpDown, ByRef cbUnitsOfInputPowerToGet As AntiScrollComboBox, ByVal MinimumPowerLimit As Decimal) As UInt16
        Call fclsMain.DoChangeHighLighting(nudInputPowerToGetValueFrom, False)
        Dim dcmTempval As Decimal
        If cbUnitsOfInputPowerToGet.Text = "kW" Then
            dcmTempval = nudInputPowerToGetValueFrom.Value * 100
        ElseIf cbUnitsOfInputPowerToGet.Text = "A" Then
            dcmTempval = (nudInputPowerToGetValueFrom.Value * 240) / 10
        ElseIf cbUnitsOfInputPowerToGet.Text = "kVA" Then
            dcmTempval = (nudInputPowerToGetValueFrom.Value * 0.8D) * 100
        End If
        ' The result is clamped between MinimumPowerLimit×100 and 25000. Any other unit text
        ' leaves 0, which the lower clamp raises to the minimum.
        If dcmTempval > 25000 Then
            dcmTempval = 25000
        ElseIf dcmTempval < (MinimumPowerLimit * 100) Then
            dcmTempval = MinimumPowerLimit * 100
        End If
        Return dcmTempval
    End Function
    Public Function fnGetPowerFactorSettingValue(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown, ByRef cbForPhaseReference As AntiScrollComboBox) As UInt16
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        Call fclsMain.DoChangeHighLighting(cbForPhaseReference, False)

        Try
            ' tan(acos(pf)) is scaled by 4096. For 0.8 this is 0.75×4096 = 3072, and 1 gives 0. A
            ' low factor such as 0.1 gives about 40755, which overflows Int16, so the Catch
            ' returns 0. A factor above 1 makes Acos return NaN, and converting NaN to Int16 also
            ' fails.
            Dim int16ToSend As Int16 = (System.Math.Tan(System.Math.Acos(nudToGetValueFrom.Value))) * 4096
            If cbForPhaseReference.SelectedIndex > 0 Then
                int16ToSend = int16ToSend * -1
            End If
            Return fnConvert16bitSignedToUnsigned(int16ToSend)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function fnGetCosPhiPowerFactorSettingValue(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown, ByRef cbForPhaseReference As AntiScrollComboBox) As UInt16
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        Call fclsMain.DoChangeHighLighting(cbForPhaseReference, False)

        Try
            ' 0.95 gives 204.8, which rounds to 205. 1 gives 0.
            Dim int16ToSend As Int16 = (1 - nudToGetValueFrom.Value) * 4096
            If cbForPhaseReference.SelectedIndex > 0 Then
                int16ToSend = int16ToSend * -1
            End If
            Return fnConvert16bitSignedToUnsigned(int16ToSend)
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Function fnGetConstantVarSettingValue(ByRef nudToGetValueFrom As System.Windows.Forms.NumericUpDown, ByRef cbForPhaseReference As AntiScrollComboBox) As UInt16
        Call fclsMain.DoChangeHighLighting(nudToGetValueFrom, False)
        Call fclsMain.DoChangeHighLighting(cbForPhaseReference, False)
        Try
            ' The value is in tenths: 12.3 gives 123. Magnitudes above 3276.7 overflow Int16 and
            ' return 0.
            Dim int16ToSend As Int16 = nudToGetValueFrom.Value * 10
            If cbForPhaseReference.SelectedIndex > 0 Then
                int16ToSend = int16ToSend * -1
            End If

            Return fnConvert16bitSignedToUnsigned(int16ToSend)
        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' The row count comes from the target, so the source needs at least that many entries. Any
    ''' extra source entries are ignored.
    ''' </summary>
    Public Sub Insert1DimFileArrayTo2DimColumn(ByRef Target2DimArrayToInsertInto(,) As String, ByVal ColumnOf2DimArrayToInsertInto As Integer, ByVal Source1DimArray() As String)
        Dim LengthOfTarget2DimArray As Integer = Target2DimArrayToInsertInto.GetLength(0)
        Dim int1Dim As Integer = 0
        Do Until int1Dim > LengthOfTarget2DimArray - 1
            Target2DimArrayToInsertInto(int1Dim, ColumnOf2DimArrayToInsertInto) = Source1DimArray(int1Dim)
            int1Dim = int1Dim + 1
        Loop
    End Sub

    ''' <summary>
    ''' Writes into row IndexOf2DimArrayToInsertInto, taking the count from the source. A source
    ''' longer than the target's second dimension throws.
    ''' </summary>
    Public Sub Insert1DimConfigArrayInto2DimConfigArray(ByRef Target2DimArrayToInsertInto(,) As UInt16, ByVal IndexOf2DimArrayToInsertInto As Integer, ByVal Source1DimArray() As UInt16)
        Dim LengthOfSource1DimArray As Integer = Source1DimArray.GetLength(0)
        Dim intArrayCol As Integer = 0
        Do Until intArrayCol > LengthOfSource1DimArray - 1
            Target2DimArrayToInsertInto(IndexOf2DimArrayToInsertInto, intArrayCol) = Source1DimArray(intArrayCol)
            intArrayCol = intArrayCol + 1
        Loop
    End Sub

    ''' <summary>
    ''' Returns a new array holding a copy of row IndexOfSource2DimArray. Changing it does not
    ''' affect the source.
    ''' </summary>
    Public Function Get1DimConfigArrayFrom2DimConfigArray(ByRef Source2DimArray(,) As UInt16, ByVal IndexOfSource2DimArray As Integer) As UInt16()
        'from col 0 to n
        Dim LengthOfDEF_Array As Integer = Source2DimArray.GetLength(1)
        Dim DEFArray(LengthOfDEF_Array - 1) As UInt16
        Dim intDEFArrayIndex As Integer = 0
        Do Until intDEFArrayIndex > DEFArray.Length - 1
            DEFArray(intDEFArrayIndex) = Source2DimArray(IndexOfSource2DimArray, intDEFArrayIndex)
            intDEFArrayIndex = intDEFArrayIndex + 1
        Loop
        Return DEFArray
    End Function
    ''' <summary>
    ''' Reads column ColumnNo of every row into a new array. It is the reverse of
    ''' Insert1DimFileArrayTo2DimColumn.
    ''' </summary>
    Public Function Get1DimFileArrayFrom2DimColumn(ByRef Source2DimArray(,) As String, ByVal ColumnNo As Integer) As String()
        Dim LenghtOf1DimArray As Integer = Source2DimArray.GetLength(0)
        Dim List(LenghtOf1DimArray - 1) As String
        Dim int1DimArray As Integer = 0
        Do Until int1DimArray > LenghtOf1DimArray - 1
            List(int1DimArray) = Source2DimArray(int1DimArray, ColumnNo)
            int1DimArray = int1DimArray + 1
        Loop
        Return List
    End Function
End Module
