''' <summary>
''' A combo box whose selection the mouse wheel leaves alone while the list is closed, so scrolling
''' a settings page cannot change a setting. Items are added and removed by text.
''' </summary>
Public Class AntiScrollComboBox
    Inherits ComboBox

    ''' <summary>
    ''' A text already in the list is never inserted twice, so repeated calls are harmless. Every
    ''' item must be a String or the loop throws.
    ''' </summary>
    Public Sub InsertItem(ByVal Text As String, ByVal Index As Integer)
        For Each Item As String In Items
            If Item = Text Then Exit Sub
        Next
        ' Index must be from 0 to Items.Count, or Insert throws ArgumentOutOfRangeException.
        Items.Insert(Index, Text)
    End Sub

    ''' <summary>
    ''' The loop runs backwards so RemoveAt does not shift items that have not been visited yet, and
    ''' every item with matching text is removed.
    ''' </summary>
    Public Sub RemoveItem(ByVal Text As String)
        For I As Integer = Items.Count - 1 To 0 Step -1
            If Items(I).ToString = Text Then
                If SelectedIndex = I Then
                    ' User interaction is switched off while the selection moves to index 0 so the
                    ' forced change raises no prompt; the previous state is then restored.
                    Dim UserInteractionState As Boolean = mConfig.InteractWithUserRegardingConfigSettingChanges
                    mConfig.InteractWithUserRegardingConfigSettingChanges = False
                    SelectedIndex = 0
                    mConfig.InteractWithUserRegardingConfigSettingChanges = UserInteractionState
                End If
                Items.RemoveAt(I)
            End If
        Next I
    End Sub

    Public Function ItemExists(ByVal Text As String) As Boolean
        Return Items.Contains(Text)
    End Function

    ''' <summary>
    ''' The text last reported through TextChanged. .NET raises TextChanged, then
    ''' SelectedIndexChanged, when a DropDownList's selection changes its text; Mono raises only
    ''' SelectedIndexChanged, so the text change is reported here, once, before it.
    ''' </summary>
    Private ReportedText As String = ""

    Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
        If DropDownStyle = ComboBoxStyle.DropDownList AndAlso Text <> ReportedText Then OnTextChanged(EventArgs.Empty)
        MyBase.OnSelectedIndexChanged(e)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        If DropDownStyle = ComboBoxStyle.DropDownList AndAlso Text = ReportedText Then Exit Sub
        ReportedText = Text
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        If DroppedDown Then
            MyBase.OnMouseWheel(e)
        ElseIf TypeOf e Is HandledMouseEventArgs Then
            ' On Windows an unhandled wheel message goes on to the native combo box, which would
            ' change the selection.
            DirectCast(e, HandledMouseEventArgs).Handled = True
        End If
    End Sub

End Class
