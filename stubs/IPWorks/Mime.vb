' Stand-in for the IPWorks Mime component (no registry serves it): builds and reads multipart MIME through MimeKit, with only the members the program's files call.
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Namespace nsoftware.IPWorks

    Public Enum MIMEPartEncodings
        pe7Bit = 0
        peQuotedPrintable = 1
        peBase64 = 2
        pe8Bit = 3
    End Enum

    ''' <summary>
    ''' One part. To encode, give DecodedString (text), DecodedStringB (bytes) or DecodedFile (a file
    ''' to attach). Decoding fills every property; a part with a file name is also written to the
    ''' temporary file named in DecodedFile.
    ''' </summary>
    Public Class MIMEPart
        Private mEncoding As MIMEPartEncodings
        Private mEncodingSet As Boolean

        Public Property DecodedString As String
        Public Property DecodedStringB As Byte()
        Public Property DecodedFile As String = ""
        Public Property ContentType As String = ""
        Public Property ContentTypeAttr As String = ""
        Public Property Filename As String = ""
        Public Property Headers As String = ""

        Public Property Encoding As MIMEPartEncodings
            Get
                Return mEncoding
            End Get
            Set(ByVal value As MIMEPartEncodings)
                mEncoding = value
                mEncodingSet = True
            End Set
        End Property

        Friend Function ToEntity() As MimeKit.MimePart
            Dim data() As Byte
            Dim name As String = Filename
            Dim type As String = ContentType
            If DecodedStringB IsNot Nothing Then
                data = DecodedStringB
            ElseIf DecodedString IsNot Nothing Then
                data = System.Text.Encoding.UTF8.GetBytes(DecodedString)
                If type = "" Then type = "text/plain"
            Else
                data = File.ReadAllBytes(DecodedFile)
                If name = "" Then name = Path.GetFileName(DecodedFile)
            End If
            If type = "" Then type = If(name <> "", MimeKit.MimeTypes.GetMimeType(name), "application/octet-stream")
            Dim part As New MimeKit.MimePart(MimeKit.ContentType.Parse(type))
            If part.ContentType.MediaType.ToLower() = "text" AndAlso DecodedString IsNot Nothing Then part.ContentType.Charset = "utf-8"
            part.Content = New MimeKit.MimeContent(New MemoryStream(data))
            If name <> "" Then
                part.ContentDisposition = New MimeKit.ContentDisposition(MimeKit.ContentDisposition.Attachment)
                part.FileName = name
            End If
            Dim enc As MIMEPartEncodings = If(mEncodingSet, mEncoding, If(name = "" AndAlso DecodedString IsNot Nothing, MIMEPartEncodings.peQuotedPrintable, MIMEPartEncodings.peBase64))
            Select Case enc
                Case MIMEPartEncodings.pe7Bit : part.ContentTransferEncoding = MimeKit.ContentEncoding.SevenBit
                Case MIMEPartEncodings.peQuotedPrintable : part.ContentTransferEncoding = MimeKit.ContentEncoding.QuotedPrintable
                Case MIMEPartEncodings.peBase64 : part.ContentTransferEncoding = MimeKit.ContentEncoding.Base64
                Case MIMEPartEncodings.pe8Bit : part.ContentTransferEncoding = MimeKit.ContentEncoding.EightBit
            End Select
            Return part
        End Function

        Friend Shared Function FromEntity(ByVal entity As MimeKit.MimeEntity) As MIMEPart
            Dim p As New MIMEPart
            p.ContentType = entity.ContentType.MimeType
            Dim attrs As New List(Of String)
            For Each prm As MimeKit.Parameter In entity.ContentType.Parameters
                attrs.Add(prm.Name & "=""" & prm.Value & """")
            Next
            p.ContentTypeAttr = String.Join("; ", attrs)
            Dim hs As New StringBuilder
            For Each h As MimeKit.Header In entity.Headers
                hs.Append(h.Field).Append(": ").Append(h.Value).Append(vbCrLf)
            Next
            p.Headers = hs.ToString()
            Dim leaf As MimeKit.MimePart = TryCast(entity, MimeKit.MimePart)
            If leaf Is Nothing Then
                ' A multipart or message part: its body as text, to be decoded in turn.
                p.DecodedString = Mime.SplitEntity(entity)(1)
                p.DecodedStringB = Mime.Latin1.GetBytes(p.DecodedString)
                Return p
            End If
            Select Case leaf.ContentTransferEncoding
                Case MimeKit.ContentEncoding.QuotedPrintable : p.mEncoding = MIMEPartEncodings.peQuotedPrintable
                Case MimeKit.ContentEncoding.Base64 : p.mEncoding = MIMEPartEncodings.peBase64
                Case MimeKit.ContentEncoding.EightBit, MimeKit.ContentEncoding.Binary : p.mEncoding = MIMEPartEncodings.pe8Bit
            End Select
            Dim ms As New MemoryStream
            If leaf.Content IsNot Nothing Then leaf.Content.DecodeTo(ms)
            p.DecodedStringB = ms.ToArray()
            Dim text As MimeKit.TextPart = TryCast(leaf, MimeKit.TextPart)
            p.DecodedString = If(text IsNot Nothing, text.Text, Mime.Latin1.GetString(p.DecodedStringB))
            p.Filename = If(leaf.FileName, "")
            If p.Filename <> "" Then
                p.DecodedFile = Path.GetTempFileName()
                File.WriteAllBytes(p.DecodedFile, p.DecodedStringB)
            End If
            Return p
        End Function
    End Class

    ''' <summary>
    ''' EncodeToString makes a multipart/mixed message of Parts: MessageHeadersString gets its MIME
    ''' headers and Message its body. DecodeFromString reads MessageHeadersString and Message back
    ''' into Parts. Strings carry the bytes one to one (ISO-8859-1), as Nntp sends them.
    ''' </summary>
    Public Class Mime
        Inherits Component

        Friend Shared ReadOnly Latin1 As System.Text.Encoding = System.Text.Encoding.GetEncoding(28591)

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public ReadOnly Property Parts As New List(Of MIMEPart)
        Public Property Message As String = ""
        Public Property MessageHeadersString As String = ""
        ''' <summary>The multipart type EncodeToString makes (multipart/mixed when not set).</summary>
        Public Property ContentType As String = ""

        Public Sub ResetData()
            Parts.Clear()
            Message = ""
            MessageHeadersString = ""
            ContentType = ""
        End Sub

        Public Sub EncodeToString()
            Dim multipart As New MimeKit.Multipart(If(ContentType.StartsWith("multipart/"), ContentType.Substring(10), "mixed"))
            For Each p As MIMEPart In Parts
                multipart.Add(p.ToEntity())
            Next
            Dim split() As String = SplitEntity(multipart)
            MessageHeadersString = "MIME-Version: 1.0" & vbCrLf & split(0)
            Message = split(1)
        End Sub

        Public Sub DecodeFromString()
            Dim data() As Byte = Latin1.GetBytes(MessageHeadersString.TrimEnd(ControlChars.Cr, ControlChars.Lf) & vbCrLf & vbCrLf & Message)
            Dim entity As MimeKit.MimeEntity = MimeKit.MimeEntity.Load(New MemoryStream(data))
            Parts.Clear()
            Dim multipart As MimeKit.Multipart = TryCast(entity, MimeKit.Multipart)
            If multipart Is Nothing Then
                Parts.Add(MIMEPart.FromEntity(entity))
            Else
                For Each child As MimeKit.MimeEntity In multipart
                    Parts.Add(MIMEPart.FromEntity(child))
                Next
            End If
        End Sub

        ''' <summary>Writes an entity with CRLF line ends and returns {headers, body}.</summary>
        Friend Shared Function SplitEntity(ByVal entity As MimeKit.MimeEntity) As String()
            Dim options As MimeKit.FormatOptions = MimeKit.FormatOptions.Default.Clone()
            options.NewLineFormat = MimeKit.NewLineFormat.Dos
            Dim ms As New MemoryStream
            entity.WriteTo(options, ms)
            Dim text As String = Latin1.GetString(ms.ToArray())
            Dim i As Integer = text.IndexOf(vbCrLf & vbCrLf)
            Return New String() {text.Substring(0, i + 2), text.Substring(i + 4)}
        End Function
    End Class

End Namespace
