' Subclasses the framework WebClient so every request it creates gets a timeout in milliseconds,
' supplied through the constructor or setTimeout.
Imports System.Net

Public Class WebClient
    Inherits System.Net.WebClient

    Dim _TimeoutMS As Integer = 0

    Public Sub New()
        ' nothing to do.
    End Sub

    Public Sub New(ByVal TimeoutMS As Integer)
        _TimeoutMS = TimeoutMS
    End Sub

    Protected Overrides Function GetWebRequest(ByVal address As Uri) As WebRequest

        Dim wr As WebRequest = MyBase.GetWebRequest(address)

        ' Zero, the default, leaves the framework's own request timeout in place.
        If Not _TimeoutMS = 0 Then
            wr.Timeout = _TimeoutMS
        End If

        Return wr

    End Function

    Public WriteOnly Property setTimeout As Integer
        Set(value As Integer)
            _TimeoutMS = value
        End Set
    End Property

End Class
