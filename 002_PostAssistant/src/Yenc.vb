Imports System.IO
Imports System.Text

''' <summary>
''' Encodes a file into yEnc 1.1 text, one complete part (=ybegin, =ypart, data lines, =yend) per
''' element of the returned array. Each character of a part stands for one byte (codes 0 to 255),
''' so the text must be written out as ISO-8859-1. Progress is raised per block read while the
''' file's CRC32 is worked out, then per encoded line.
''' </summary>
Public Class Yenc

    Public Enum yencVersion
        Version1_1
    End Enum

    Public Event Progress(ByVal Value As Integer, ByVal Total As Integer, ByVal Operation As EventOperation)

    Private Shared CrcTable() As UInteger = MakeCrcTable()

    ''' <summary>
    ''' Splits the file into Parts parts of equal size (the last one may be smaller); a Parts of 1
    ''' gives the single-part form, without part=, total=, =ypart and pcrc32=.
    ''' </summary>
    Public Function Encode(ByVal FileName As String, ByVal LineLength As Integer, ByVal Parts As Short, ByVal Version As yencVersion) As String()
        Dim Crc As UInteger
        Dim Data() As Byte = ReadFile(FileName, Crc)
        Dim FileCrc As String = CrcToString(Crc)
        Dim Name As String = Path.GetFileName(FileName)
        Dim Size As Integer = Data.Length

        If Parts < 1 Then Parts = 1
        If Size > 0 AndAlso Parts > Size Then Parts = CShort(Size)
        Dim PartSize As Integer = CInt(Math.Ceiling(Size / Parts))
        If PartSize = 0 Then Parts = 1

        Dim TotalLines As Integer = CInt(Math.Ceiling(Size / LineLength))
        Dim Result(Parts - 1) As String

        For PartIndex As Integer = 0 To Parts - 1
            Dim PartBegin As Integer = PartIndex * PartSize
            Dim PartLength As Integer = Math.Min(PartSize, Size - PartBegin)
            Dim sb As New StringBuilder(PartLength * 2 + 256)

            If Parts = 1 Then
                sb.Append("=ybegin line=" & LineLength & " size=" & Size & " name=" & Name & vbCrLf)
            Else
                sb.Append("=ybegin part=" & (PartIndex + 1) & " total=" & Parts & " line=" & LineLength & " size=" & Size & " name=" & Name & vbCrLf)
                sb.Append("=ypart begin=" & (PartBegin + 1) & " end=" & (PartBegin + PartLength) & vbCrLf)
            End If

            Dim Column As Integer = 0
            For i As Integer = PartBegin To PartBegin + PartLength - 1
                Dim c As Integer = (Data(i) + 42) And 255
                Dim LastOnLine As Boolean = (Column + 1 >= LineLength) OrElse (i = PartBegin + PartLength - 1)
                Dim Escape As Boolean = (c = 0 OrElse c = 10 OrElse c = 13 OrElse c = 61)
                If (c = 9 OrElse c = 32) AndAlso (Column = 0 OrElse LastOnLine) Then Escape = True
                If c = 46 AndAlso Column = 0 Then Escape = True

                If Escape Then
                    sb.Append("="c)
                    sb.Append(ChrW((c + 64) And 255))
                    Column += 2
                Else
                    sb.Append(ChrW(c))
                    Column += 1
                End If

                If Column >= LineLength OrElse i = PartBegin + PartLength - 1 Then
                    sb.Append(vbCrLf)
                    Column = 0
                    RaiseEvent Progress(CInt(Math.Ceiling((i + 1) / LineLength)), TotalLines, EventOperation.Encode)
                End If
            Next

            If Parts = 1 Then
                sb.Append("=yend size=" & PartLength & " crc32=" & FileCrc & vbCrLf)
            Else
                sb.Append("=yend size=" & PartLength & " part=" & (PartIndex + 1) & " pcrc32=" & CrcToString(Crc32(&HFFFFFFFFUI, Data, PartBegin, PartLength) Xor &HFFFFFFFFUI) & " crc32=" & FileCrc & vbCrLf)
            End If
            Result(PartIndex) = sb.ToString
        Next

        Return Result
    End Function

    ''' <summary>
    ''' Reads the whole file in blocks of BufferSize.Small, working out its CRC32 (returned in Crc)
    ''' and raising Progress with the CRC32 operation after each block.
    ''' </summary>
    Private Function ReadFile(ByVal FileName As String, ByRef Crc As UInteger) As Byte()
        Dim fs As New FileStream(FileName, FileMode.Open, FileAccess.Read)
        Try
            Dim Data(CInt(fs.Length) - 1) As Byte
            Dim Blocks As Integer = CInt(Math.Ceiling(Data.Length / BufferSize.Small))
            Dim Offset As Integer = 0
            Dim Block As Integer = 0
            Crc = &HFFFFFFFFUI
            Do While Offset < Data.Length
                Dim Count As Integer = fs.Read(Data, Offset, Math.Min(BufferSize.Small, Data.Length - Offset))
                If Count = 0 Then Exit Do
                Crc = Crc32(Crc, Data, Offset, Count)
                Offset += Count
                Block += 1
                RaiseEvent Progress(Block, Blocks, EventOperation.CRC32)
            Loop
            Crc = Crc Xor &HFFFFFFFFUI
            Return Data
        Finally
            fs.Close()
        End Try
    End Function

    ''' <summary>
    ''' Carries a CRC-32 (IEEE 802.3, reflected polynomial EDB88320) over Count bytes from Offset. The
    ''' caller starts with FFFFFFFF and XORs the final value with FFFFFFFF.
    ''' </summary>
    Private Shared Function Crc32(ByVal Crc As UInteger, ByVal Data() As Byte, ByVal Offset As Integer, ByVal Count As Integer) As UInteger
        For i As Integer = Offset To Offset + Count - 1
            Crc = CrcTable(CInt((Crc Xor Data(i)) And &HFFUI)) Xor (Crc >> 8)
        Next
        Return Crc
    End Function

    Private Shared Function MakeCrcTable() As UInteger()
        Dim Table(255) As UInteger
        For n As Integer = 0 To 255
            Dim c As UInteger = CUInt(n)
            For k As Integer = 0 To 7
                If (c And 1UI) <> 0 Then
                    c = &HEDB88320UI Xor (c >> 1)
                Else
                    c >>= 1
                End If
            Next
            Table(n) = c
        Next
        Return Table
    End Function

    Private Shared Function CrcToString(ByVal Crc As UInteger) As String
        Return Crc.ToString("x8")
    End Function

End Class
