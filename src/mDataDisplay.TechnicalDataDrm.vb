' Shows the four DRM registers from 41632 upward on the main form, or, when the debug flag is set,
' clears the DRM display and writes each text box's own name into it.
Imports System.IO.Ports
Imports System.Management

Partial Module mDataDisplay

    Public Sub subDisplayData_TechnicalDataSubTab4_DRM(ByVal ValueArray() As UInt16, ByVal displaycontrolnamefordebug As Boolean)

        ' Register addresses are offset by this base to index ValueArray, so 41635 reads element
        ' 3; the array must hold at least four values.
        Dim BaseAddress As UInt32 = 41632
        With fclsMain

            If displaycontrolnamefordebug = False Then

                'Command flags
                .ActiveDrmDisplay.Value = ValueArray(41632 - BaseAddress)
                .tbActiveDrmExportLimit.Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(41633 - BaseAddress), 1) & " %"
                .tbActiveDrmSupportLimit.Text = fnConvertUnitlessDeciNumberValueToString(ValueArray(41634 - BaseAddress), 1) & " %"
                .tbGenerationManagementExportTarget.Text = fnConvertSignedACPowerValueInDecaWattsToString(ValueArray(41635 - BaseAddress), True, 2, False)

            Else

                'Command flags
                .ActiveDrmDisplay.Clear()
                ' The debug branch puts control names in place of values so each box can be
                ' matched to its field.
                .tbActiveDrmExportLimit.Text = .tbActiveDrmExportLimit.Name
                .tbActiveDrmSupportLimit.Text = .tbActiveDrmSupportLimit.Name
                .tbGenerationManagementExportTarget.Text = .tbGenerationManagementExportTarget.Name

            End If

        End With

    End Sub

End Module
