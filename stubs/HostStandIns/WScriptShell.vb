' Stand-in for the Windows Script Host shell object (COM ProgId "WScript.Shell"), which CreateObject finds here by its ProgId; it is not the real one: it only creates shortcuts, written as a minimal Shell Link (.lnk) file holding the target path, working directory and window style.
Imports System.IO
Imports System.Runtime.InteropServices

<ProgId("WScript.Shell")>
Public Class WshShell

    Public Function CreateShortcut(ByVal PathName As String) As WshShortcut
        Return New WshShortcut(PathName)
    End Function

End Class

Public Class WshShortcut

    Public TargetPath As String = ""
    Public WorkingDirectory As String = ""
    ''' <summary>
    ''' 1 = normal window, 3 = maximised, 7 = minimised.
    ''' </summary>
    Public WindowStyle As Integer = 1

    Private ReadOnly FullName As String

    Friend Sub New(ByVal PathName As String)
        FullName = PathName
    End Sub

    ''' <summary>
    ''' Writes the shortcut file: the 76-byte Shell Link header, then the target as its relative
    ''' path and the working directory, both as counted UTF-16 strings.
    ''' </summary>
    Public Sub Save()
        Const HasRelativePath As Integer = &H8, HasWorkingDir As Integer = &H10, IsUnicode As Integer = &H80
        Using Writer As New BinaryWriter(File.Create(FullName), Text.Encoding.Unicode)
            Writer.Write(&H4C)
            Writer.Write(New Guid("00021401-0000-0000-C000-000000000046").ToByteArray())
            Writer.Write(HasRelativePath Or HasWorkingDir Or IsUnicode)
            ' File attributes, the three file times and the file size stay 0; the icon index is 0.
            Writer.Write(New Byte(35) {})
            Writer.Write(WindowStyle)
            ' Hot key and reserved fields.
            Writer.Write(New Byte(11) {})
            For Each Value As String In {TargetPath, WorkingDirectory}
                Writer.Write(CUShort(Value.Length))
                Writer.Write(Value.ToCharArray())
            Next
        End Using
    End Sub

End Class
