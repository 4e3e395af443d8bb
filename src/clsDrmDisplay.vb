''' <summary>
''' Shows which demand-response modes are active: one cell per mode, DRM 0 to DRM 8, filled while
''' its bit of the command-flags word (register 41632) is set, bit n standing for DRM n.
''' </summary>
Public Class clsDrmDisplay
    Inherits UserControl

    Public Enum enTotalDrmReadingOptions
        DRM0
        DRM1
        DRM2
        DRM3
        DRM4
        DRM5
        DRM6
        DRM7
        DRM8
        Total_Number_Of_DRM_Options
    End Enum

    Private ReadOnly NumberOfOptions As Integer
    Private CommandFlags As UShort
    Private HasValue As Boolean

    Public Sub New(ByVal NumberOfOptions As enTotalDrmReadingOptions)
        Me.NumberOfOptions = NumberOfOptions
        DoubleBuffered = True
        Size = New Size(NumberOfOptions * clsModStatusControl.CellWidth + 1, clsModStatusControl.CellHeight + 1)
    End Sub

    ''' <summary>
    ''' The command-flags word read from the inverter.
    ''' </summary>
    Public Property Value As UShort
        Get
            Return CommandFlags
        End Get
        Set(ByVal Value As UShort)
            CommandFlags = Value
            HasValue = True
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' Shows no mode as active until the next Value.
    ''' </summary>
    Public Sub Clear()
        CommandFlags = 0
        HasValue = False
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        clsModStatusControl.DrawBitCells(e.Graphics, Font, ClientSize, NumberOfOptions, 0, CommandFlags, HasValue, SystemColors.Highlight, Enabled)
    End Sub

End Class
