' Stand-in for the inverter and for the servers the program reaches through it (the Select.live
' hub, the E-Maxx network path and the update-check web site). It is NOT the real device and
' simulates nothing: it is a store of 16-bit registers, filled from a data file, that answers the
' program's register protocol and runs the few handshakes the program's own code waits for.
'
' Command line:  mono DeviceStandIn.exe <port> <datafile>
'   serves the register protocol on 127.0.0.1:<port>, and the other servers the data file names.
' In-process:    Dim Device = DeviceStandIn.DeviceStandIn.Start(Port, DataFile) ... Device.Stop()
'
' Wire protocol (built by clsMessage): a read is 'Q', N-1, 32-bit address (low byte first),
' CRC-16/KERMIT of those 6 bytes (low byte first); it is answered with the 8 request bytes, the N
' words (low byte first) and the CRC of the data bytes. A write is 'W', N-1, address, header CRC,
' N words, data CRC; it is answered with the same frame. Bytes that cannot start a frame (the
' 0x00 keep-alive) are skipped; every frame is answered once, in order; unknown addresses read 0.
'
' Data file: plain text, one item a line, '#' starts a comment (outside quotes), numbers are
' decimal or hexadecimal with 0x.
'   <address> = <word> <word> ...     words stored at address, address+1, ...
'   <address> = "text"                one character a word (the login password at 0xC0C5, 32 words)
'   operational = <word> <word> ...   one record of the operational event log, in raw words; the
'   alert = ...  detailed = ...       other logs likewise. Records are listed oldest first, all of
'   daily = ...                       a log the same length, words 0-1 the time stamp (seconds since
'                                     2000-01-01, low word first), which the log search compares.
'   clock-offset = <seconds>          the clock (0x1D0000) runs this far from this machine's time
'   [unit <n>]                        the register, record and clock lines after it belong to
'                                     multi-phase unit n (gateway ID n, written to 0xDFDE); those
'                                     before the first [unit] line belong to unit 0, the connected one
'   selectlive-port = <port>          serve the Select.live hub (TLS) on 127.0.0.1:<port>; the
'                                     program reaches it as devicehub.example:7528 once
'                                     setup-machine.sh (beside this file) has set this machine up
'   selectlive-certificate = <file>   its certificate with private key (.pfx without password; a
'                                     relative path is taken from the data file's folder; that
'                                     script makes tls/devicehub.pfx here)
'   selectlive-user = <name>          the account's user name ...
'   selectlive-password = <text>      ... and password
'   selectlive-device = <serial> [READY|OFFLINE|BUSY]   a device of the account (READY if no state)
'   arvio-port = <port>               serve the register protocol on 127.0.0.1:<port> as well (E-Maxx)
'   http-port = <port>                answer HTTP GETs on 127.0.0.1:<port> (the update check, sent
'                                     there as to a proxy: http_proxy=http://127.0.0.1:<port> in
'                                     the program's environment) with the version file
'   version-file = <text>             one line of that version file
'
' What the registers do beyond being stored (all from the program's callers):
'   0xA000        reads 0xFFFF until the session logs in when the password at 0xC0C5..0xC0E4 is
'                 not blank and 0xC209 is 0
'   0x1F0000 x8   a read gives a fresh challenge; a write is the MD5 of challenge and password
'                 (space-padded to 32); 0x1F0010 then reads 1 (accepted) or 0
'   0xA001        a non-zero passcode sets 0xA002 to 1 if it equals 0xC200, else to 0
'   0xA232..7     front-panel button presses read back 0 (done)
'   0xA3FC / 0xDFFC := 1       CRC-32 of the inverter / comms card flash window (0x200000, 131200
'                              words / 0x300000, 127488 words) from byte 4 into 0xA3F8 (0xDFF8),
'                              its words 0 and 1 after it, then 0
'   0xA3FD / 0xDFFD := 0xABCD  erases that window (blank flash reads 0xFFFF), then reads 0
'   0xA3FF / 0xDFFF := 0xB055  reset: after the echo every connection closes and new ones are
'                              refused for a few seconds
'   0x1D0000 x8   the clock, one BCD value in the high byte of each word: seconds, minutes, hours,
'                 day of week, day, month (bit 7: hundreds of the year), year; 0x1D0011 x7 sets it
'   log info, sectors and search (0xA2A7/0xA2AC/0xA2D4 operational, 0xA266/0xA26B/0xA293 alert,
'                 0xA335/0xA33A/0xA374 detailed, 0xA2E8/0xA2ED/0xA321 daily): computed from the
'                 records, laid out as a two-sector ring that has wrapped once; a search status
'                 written as 1 becomes 3 (found) or 4 (none) at once
Module mDeviceStandIn

    ''' <summary>
    ''' Starts the stand-in from the command line and serves until the process is ended.
    ''' </summary>
    Function Main(ByVal Args() As String) As Integer
        If Args.Length <> 2 Then
            Console.Error.WriteLine("usage: DeviceStandIn.exe <port> <datafile>")
            Return 2
        End If
        Try
            DeviceStandIn.Start(CInt(Args(0)), Args(1))
        Catch ex As Exception
            Console.Error.WriteLine("DeviceStandIn: " & ex.Message)
            Return 1
        End Try
        Console.WriteLine("DeviceStandIn: serving " & Args(1) & " on 127.0.0.1:" & Args(0))
        Thread.Sleep(Timeout.Infinite)
        Return 0
    End Function

End Module
