' Stand-in for Adobe Reader's PDF ActiveX control (AxAcroPDFLib.AxAcroPDF), which cannot run here; it is not the real viewer: it renders no PDF and only shows which file, view and named destination were asked for.
Imports System.ComponentModel

Namespace AxAcroPDFLib

    Public Class AxAcroPDF
        Inherits Label
        Implements ISupportInitialize

        Private FileName As String
        Private View As String
        Private NamedDest As String

        ''' <summary>
        ''' The loaded file; Nothing until LoadFile has run.
        ''' </summary>
        Public ReadOnly Property src As String
            Get
                Return FileName
            End Get
        End Property

        Public Function LoadFile(ByVal FileName As String) As Boolean
            Me.FileName = FileName
            ShowRequest()
            Return True
        End Function

        Public Sub setView(ByVal View As String)
            Me.View = View
            ShowRequest()
        End Sub

        Public Sub setNamedDest(ByVal NamedDest As String)
            Me.NamedDest = NamedDest
            ShowRequest()
        End Sub

        Private Sub ShowRequest()
            Text = "PDF viewer stand-in" & vbCrLf & vbCrLf & "File: " & FileName & vbCrLf & "View: " & View & vbCrLf & "Named destination: " & NamedDest
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

End Namespace
