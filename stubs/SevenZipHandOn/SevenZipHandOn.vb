' Stand-in for the 7-Zip command-line program 7za.exe that the program runs from its Resources
' folder to zip downloaded performance data. It is not 7-Zip: it hands its arguments on to the
' 7za command of this machine (Debian's p7zip, on the PATH) and returns that program's exit code.
Module SevenZipHandOn

    ''' <summary>
    ''' Runs 7za with the same arguments, each quoted again so paths with spaces stay whole. Where
    ''' the path separator is not a backslash, the backslashes of the program's paths are turned
    ''' into that separator for 7za.
    ''' </summary>
    Function Main(ByVal Args() As String) As Integer
        Dim QuotedArgs As New List(Of String)
        For Each Arg As String In Args
            QuotedArgs.Add("""" & Arg.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
        Next
        Dim StartInfo As New ProcessStartInfo("7za", String.Join(" ", QuotedArgs))
        StartInfo.UseShellExecute = False
        Using SevenZip As Process = Process.Start(StartInfo)
            SevenZip.WaitForExit()
            Return SevenZip.ExitCode
        End Using
    End Function

End Module
