''' <summary>
''' Writes a 2-D string array to a CSV file and reads a CSV file back into a [row, column] string
''' array. Writing wraps every field in quotes through fnToCSVFriendly, joins fields with commas and
''' ends rows with CRLF. Reading scans the text one character at a time and tracks whether it is
''' inside quotes. It unquotes each field with fnFromCSVFriendly and grows the result with
''' fnReDim2DArray. The reader builds its array as [column, row], so adding a row only grows the
''' last dimension, which ReDim Preserve can handle, and then calls TransposeArray to return [row,
''' column]. A failed read shows a message box and returns Nothing, and a failed write returns
''' False.
''' </summary>
Module mCSVFileInteraction




    ''' <summary>
    ''' A row holding a and b"c is written as "a","b""c". Returns True on success. It returns False
    ''' if any step throws, and it closes the writer first if the writer was opened.
    ''' </summary>
    Friend Function subCreateAndWriteToCSVFile(ByVal FilenameAndLocOfFileToCreate As String, ByVal DataToWrite(,) As String) As Boolean

        Dim ColCount As Integer = 0
        Dim RowCount As Integer = 0
        Dim FileString As String = 0
        Dim FileWrite As System.IO.StreamWriter = Nothing

        Try
            ' An existing file is replaced, not appended to.
            If System.IO.File.Exists(FilenameAndLocOfFileToCreate) Then
                Call System.IO.File.Delete(FilenameAndLocOfFileToCreate)
            End If
            FileWrite = System.IO.File.CreateText(FilenameAndLocOfFileToCreate)
            Dim strToWrite As String = ""

            ' One loop walks the cells row by row. ColCount moves across a row, and once it
            ' reaches the column count the finished line is appended and ColCount goes back to 0
            ' for the next row.
            Do Until RowCount >= DataToWrite.GetLongLength(0)
                If ColCount < DataToWrite.GetLongLength(1) Then
                    If ColCount = 0 Then
                        FileString = fnToCSVFriendly(DataToWrite(RowCount, ColCount))
                    Else
                        FileString = FileString & "," & fnToCSVFriendly(DataToWrite(RowCount, ColCount))
                    End If
                    ColCount = ColCount + 1
                Else
                    strToWrite = strToWrite & FileString & Chr(13) & Chr(10)
                    RowCount = RowCount + 1
                    ColCount = 0
                End If
            Loop
            ' Drops the CRLF after the last row. With zero rows the string is empty, so Remove
            ' throws and the Catch returns False.
            strToWrite = strToWrite.Remove(strToWrite.Length - 2, 2)

            FileWrite.Write(strToWrite)
            FileWrite.Close()
        Catch ex As Exception
            If FileWrite IsNot Nothing Then FileWrite.Close()
            Return False
        End Try
        Return True
    End Function


#Region "Read From CSV File"

    ''' <summary>
    ''' Trace for the text a,b CRLF c: a is stored at [0,0] and b at [1,0]. The CR ends the line,
    ''' and the LF that follows it is skipped. c is stored at [0,1], leaving [1,1] empty. After the
    ''' transpose and the final fill, the result is {{a,b},{c,""}}.
    ''' </summary>
    Friend Function fnReadCSVFile(ByVal FilenameAndLocation_ToRead As String) As String(,)

        Dim intTempString As Long = 0
        Dim strContentOfCSVFile As String
        Dim CSVMarkerActive As Boolean = False

        Dim Grow_Horiz As Long = 0
        Dim Grow_Vert As Long
        Dim ArrayToReturn(0, 0) As String

        Dim V As Long = 0

        Dim str As String = ""

        Dim NeedToReDim As Boolean = True

        Try
            Dim fileFromSystem As System.IO.StreamReader
            ' The whole file is read into memory before parsing starts.
            fileFromSystem = System.IO.File.OpenText(FilenameAndLocation_ToRead)
            strContentOfCSVFile = fileFromSystem.ReadToEnd()
            fileFromSystem.Close()
        Catch
            MessageBox.Show("SP LINK could not access the file with name: " & fnLastNameOfPath(FilenameAndLocation_ToRead) & vbCrLf & vbCrLf & _
                            "This file might not exist or might be open in another application." & vbCrLf & _
                            "If another application has this file open close it and try again." & vbCrLf & _
                            "SP LINK's inability to open this file may produce unexpected behaviour, once the situation has been resolved it is recomended that you restart SP LINK", "SP LINK", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing
        End Try

        ' V is the column index within the current line and Grow_Horiz is the current line index.
        ' Grow_Vert is the highest column index seen so far. str collects the characters of the
        ' current field, quotes included.
        Do Until intTempString >= strContentOfCSVFile.Length

            '##########CHECK FOR CSV SPECIALS#########
            If strContentOfCSVFile(intTempString) = Chr(34) Then    '34 equals double speech marks
                ' The quote character is not consumed here. It falls through to the Else below and
                ' stays in str, and fnFromCSVFriendly strips it later. Commas and line breaks
                ' inside quotes are therefore kept as data.
                CSVMarkerActive = Not CSVMarkerActive
            End If
            If strContentOfCSVFile(intTempString) = Chr(44) And CSVMarkerActive = False Then
                'comma found and not between quote marks
                ArrayToReturn = fnReDim2DArray(ArrayToReturn, Grow_Vert, Grow_Horiz)
                ' Until the transpose the array is indexed [column, row]. It is grown before each
                ' store so that (V, Grow_Horiz) is always in range.
                ArrayToReturn(V, Grow_Horiz) = fnFromCSVFriendly(str)
                V = V + 1
                ' Grow_Vert keeps the widest line, so every row gets the same number of columns.
                If V >= Grow_Vert Then
                    Grow_Vert = V
                End If
                str = ""
                NeedToReDim = True
            ElseIf (strContentOfCSVFile(intTempString) = Chr(13) And CSVMarkerActive = False) Or (strContentOfCSVFile(intTempString) = Chr(10) And CSVMarkerActive = False) Then
                'newline has been round, not between quotes -> reset the vertical and Horizontal array counter to start building a new column/Row

                If NeedToReDim = True OrElse strContentOfCSVFile(intTempString) = strContentOfCSVFile(intTempString - 1) Then 'used to prevent the situation where a newline sequence is "<newline><carriage return>" - which would be read as two newlines and create a vertical empty array space
                    ' The comparison with the previous character only runs when NeedToReDim is
                    ' False. NeedToReDim starts True, so index -1 is never read.
                    ArrayToReturn = fnReDim2DArray(ArrayToReturn, Grow_Vert, Grow_Horiz)
                    ArrayToReturn(V, Grow_Horiz) = fnFromCSVFriendly(str)
                    ' The next field starts a new line.
                    Grow_Horiz = Grow_Horiz + 1
                    ' The flag is cleared after a line ends, so a directly following different
                    ' CR or LF is taken as part of the same line break.
                    NeedToReDim = False
                Else
                    Grow_Horiz = Grow_Horiz
                    ' Setting the flag again means a further break character ends another line, so
                    ' CRLF CRLF gives an empty row.
                    NeedToReDim = True
                End If
                V = 0
                str = ""
            Else
                str = str & strContentOfCSVFile(intTempString)
                NeedToReDim = True
            End If

            intTempString = intTempString + 1
        Loop


        ' The last field has no delimiter after it, so it is stored here. If the file ends with a
        ' line break, this stores "" in column 0 of an extra last row.
        ArrayToReturn = fnReDim2DArray(ArrayToReturn, Grow_Vert, Grow_Horiz)
        ArrayToReturn(V, Grow_Horiz) = fnFromCSVFriendly(str)

        'fix the original checks being the wrong way up and that...
        ArrayToReturn = TransposeArray(ArrayToReturn)

        ' After the transpose the last row has index Grow_Horiz, and any of its cells that were
        ' never written are still Nothing and become "". Shorter rows earlier in the file keep
        ' Nothing in their missing cells.
        Dim I As Integer = 0
        Do Until I > Grow_Vert
            If ArrayToReturn(Grow_Horiz, I) = Nothing Then
                ArrayToReturn(Grow_Horiz, I) = ""
            End If
            I = I + 1
        Loop

        Return ArrayToReturn

    End Function
    ''' <summary>
    ''' Returns an array with upper bounds (UpperBoundVert, UpperBoundHoriz) and the old contents in
    ''' the same positions. The new bounds must be at least the current ones, or the copy loop
    ''' indexes out of range.
    ''' </summary>
    Private Function fnReDim2DArray(ByVal MultiDimArray(,) As String, ByVal UpperBoundVert As Long, ByVal UpperBoundHoriz As Long) As String(,)

        Dim VertDimInput As Long = MultiDimArray.GetLongLength(0)
        Dim HorizDimInput As Long = MultiDimArray.GetLongLength(1)

        Dim rows As Long = 0
        Dim Cols As Long = 0

        If (UpperBoundVert = VertDimInput - 1 And UpperBoundHoriz = HorizDimInput - 1) Then
            Return MultiDimArray
        ElseIf UpperBoundVert = VertDimInput - 1 And UpperBoundHoriz = HorizDimInput Then
            ReDim Preserve MultiDimArray(VertDimInput - 1, UpperBoundHoriz)
            Return MultiDimArray
        Else
            ' Any other change, such as a wider first dimension, needs a new array and an
            ' element-by-element copy. The assignment below keeps a reference to the old array, so
            ' its cells can still be read after ReDim replaces MultiDimArray with an empty array.
            Dim TempArrayToCopyToNewArray(VertDimInput - 1, HorizDimInput - 1) As String
            TempArrayToCopyToNewArray = MultiDimArray

            ReDim MultiDimArray(UpperBoundVert, UpperBoundHoriz)

            Do Until rows >= VertDimInput
                If Cols < HorizDimInput Then
                    MultiDimArray(rows, Cols) = New String(TempArrayToCopyToNewArray(rows, Cols))
                    Cols = Cols + 1
                Else
                    rows = rows + 1
                    Cols = 0
                End If
            Loop
            Return MultiDimArray
        End If
    End Function
    ''' <summary>
    ''' Element (r, c) moves to (c, r), so a 2×3 input gives a 3×2 output.
    ''' </summary>
    Public Function TransposeArray(ByVal ThisArray(,) As String) As String(,)

        Dim vert As Integer = ThisArray.GetLength(0)
        Dim horiz As Integer = ThisArray.GetLength(1)

        Dim ish As Integer = 0
        Dim vert1 As Integer

        Dim ReturnArray(horiz - 1, vert - 1) As String

        Do Until ish > horiz - 1
            vert1 = 0
            Do Until vert1 > vert - 1
                ReturnArray(ish, vert1) = ThisArray(vert1, ish)
                vert1 = vert1 + 1
            Loop
            ish = ish + 1
        Loop
        Return ReturnArray
    End Function
    ''' <summary>
    ''' Doubles every quote and then wraps the result in quotes, so ab"c becomes "ab""c". A Nothing
    ''' or empty field becomes two quote characters.
    ''' </summary>
    Private Function fnToCSVFriendly(ByVal field As String) As String

        Dim str As String = ""

        Dim Place As Integer = 0
        If String.IsNullOrEmpty(field) = False Then
            Do Until Place >= field.Length
                If field(Place) = Chr(34) Then
                    str = str & Chr(34)
                    str = str & Chr(34)
                Else
                    str = str & field(Place)
                End If
                Place = Place + 1
            Loop
        End If
        str = str.PadLeft(str.Length + 1, Chr(34))
        str = str.PadRight(str.Length + 1, Chr(34))
        Return str
    End Function
    ''' <summary>
    ''' One leading and one trailing quote are removed. Then the first quote of each
    ''' two is kept, counted across the whole field: "ab""c" gives ab"c.
    ''' </summary>
    Private Function fnFromCSVFriendly(ByVal CSVfield As String) As String

        Dim str As String = ""
        Dim int16 As Long = 0

        Dim FlipSwitch As Boolean = True

        ' Nothing compares equal to "" in VB, so both Nothing and "" are returned unchanged.
        If CSVfield <> "" Then
            If CSVfield.EndsWith("""") Then CSVfield = CSVfield.Remove(CSVfield.Length - 1)
            If CSVfield.StartsWith("""") Then CSVfield = CSVfield.Substring(1)

            If String.IsNullOrEmpty(CSVfield) = False Then
                Do Until int16 >= CSVfield.Length
                    If CSVfield(int16) = Chr(34) Then
                        If FlipSwitch = True Then
                            str = str & CSVfield(int16)
                            FlipSwitch = False
                        Else
                            FlipSwitch = True
                        End If
                    Else
                        str = str & CSVfield(int16)
                    End If
                    int16 = int16 + 1
                Loop
            End If
            Return str
        Else
            Return CSVfield
        End If

    End Function

#End Region

End Module
