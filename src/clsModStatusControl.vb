''' <summary>
''' A row of bit cells showing a board's modification-status word, or a BMS module's cell-balance
''' word: cell n (numbered from 1) is filled while bit n-1 is set. A click on a cell offers the word
''' with that bit toggled as NewValue before MouseDown is raised, so the MouseDown handler can write
''' it.
''' </summary>
Public Class clsModStatusControl
    Inherits UserControl

    Public Enum enNumberOfMods
        eight = 8
        fourteen = 14
        sixteen = 16
    End Enum

    Friend Const CellWidth As Integer = 20
    Friend Const CellHeight As Integer = 18

    Private ReadOnly NumberOfMods As Integer
    Private ModStatus As UShort
    Private HasValue As Boolean
    Private ProposedModStatus As UShort

    Public Sub New(ByVal NumberOfMods As enNumberOfMods)
        Me.NumberOfMods = NumberOfMods
        DoubleBuffered = True
        Size = New Size(NumberOfMods * CellWidth + 1, CellHeight + 1)
    End Sub

    ''' <summary>
    ''' The word read from the inverter.
    ''' </summary>
    Public Property Value As UShort
        Get
            Return ModStatus
        End Get
        Set(ByVal Value As UShort)
            ModStatus = Value
            HasValue = True
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' A BMS module's cell-balance word: bit n-1 is set while cell n is being balanced.
    ''' </summary>
    Public WriteOnly Property BmsBalanceValue As UShort
        Set(ByVal Value As UShort)
            Me.Value = Value
        End Set
    End Property

    ''' <summary>
    ''' The word with the bit of the last clicked cell toggled.
    ''' </summary>
    Public ReadOnly Property NewValue As UShort
        Get
            Return ProposedModStatus
        End Get
    End Property

    ''' <summary>
    ''' Shows no word until the next Value.
    ''' </summary>
    Public Sub Clear()
        ModStatus = 0
        HasValue = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Dim Cell As Integer = e.X \ fnCellWidth(Width, NumberOfMods)
        ProposedModStatus = If(Cell < NumberOfMods, ModStatus Xor CUShort(1 << Cell), ModStatus)
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        DrawBitCells(e.Graphics, Font, ClientSize, NumberOfMods, 1, ModStatus, HasValue, ModStatusHighlightColour, Enabled)
    End Sub

    ''' <summary>
    ''' The width of each of Count cells across a control Width pixels wide (the form sizes the
    ''' controls to their placeholders).
    ''' </summary>
    Friend Shared Function fnCellWidth(ByVal Width As Integer, ByVal Count As Integer) As Integer
        Return Math.Max(1, (Width - 1) \ Count)
    End Function

    ''' <summary>
    ''' Draws Count cells side by side across Area, numbered from FirstNumber; cell i is filled
    ''' with SetColour when ShowValue is True and bit i of Value is set.
    ''' </summary>
    Friend Shared Sub DrawBitCells(ByVal g As Graphics, ByVal Font As Font, ByVal Area As Size, ByVal Count As Integer, ByVal FirstNumber As Integer, ByVal Value As UShort, ByVal ShowValue As Boolean, ByVal SetColour As Color, ByVal Enabled As Boolean)
        Dim TextColour As Color = If(Enabled, SystemColors.ControlText, SystemColors.GrayText)
        Dim Width As Integer = fnCellWidth(Area.Width, Count)
        For Cell As Integer = 0 To Count - 1
            Dim Box As New Rectangle(Cell * Width, 0, Width, Math.Max(1, Area.Height - 1))
            If ShowValue AndAlso (Value And (1 << Cell)) <> 0 Then
                Using Fill As New SolidBrush(SetColour)
                    g.FillRectangle(Fill, Box)
                End Using
            End If
            g.DrawRectangle(SystemPens.ControlDark, Box)
            TextRenderer.DrawText(g, (Cell + FirstNumber).ToString, Font, Box, TextColour, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
        Next
    End Sub

End Class
