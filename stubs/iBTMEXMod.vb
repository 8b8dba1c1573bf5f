' Stand-in for the iButton reader: the TMEX driver and the 1-Wire device are hardware this machine
' lacks. The reader is the text file named by the environment variable IBUTTON_READER; it holds the
' 16 hex digits of the ROM ID of the badge on the reader, family code first and CRC last. No
' variable, no file or no ID means no badge on the reader.

Module iBTMEXMod
    Public SHandle As Integer
    ''' <summary>The badge's ROM ID, family code in ROM(0) and CRC in ROM(7).</summary>
    Public ROM(7) As Byte
    Public ReadBuf(31) As Byte

    ''' <summary>
    ''' Returns 1 and fills ROM when a badge is on the reader, 2 when there is none.
    ''' </summary>
    Public Function iBOpenSession(ByVal Port As String, ByRef Handle As Integer, ByRef RomID() As Byte) As Integer
        Dim reader As String = Environ("IBUTTON_READER")
        If reader = "" OrElse Not IO.File.Exists(reader) Then Return 2
        Dim id As String = IO.File.ReadAllText(reader).Trim()
        If id.Length <> 16 Then Return 2
        For i As Integer = 0 To 7
            RomID(i) = Convert.ToByte(id.Substring(i * 2, 2), 16)
        Next
        Handle = 1
        Return 1
    End Function

    ''' <summary>
    ''' Reads a page of the badge on the reader into Data. No data lies behind a badge here, so
    ''' the page reads as blank bytes. Returns how many bytes were read.
    ''' </summary>
    Public Function ReadDS1977Page(ByVal Handle As Integer, ByVal Buffer() As Byte, ByVal Data() As Byte, ByVal Page As Integer, ByVal Offset As Integer) As Integer
        Array.Clear(Data, 0, Data.Length)
        Return Data.Length
    End Function
End Module
