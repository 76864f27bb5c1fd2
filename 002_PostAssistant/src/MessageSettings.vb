''' <summary>
''' Marked serializable so the runtime's binary formatter can store an instance; every field,
''' including the lists, must therefore keep a serializable type.
''' </summary>
<Serializable()> _
Public Class MessageSettings

    '-----For yEnc-------
    Public Enum FILE_SIZE_TYPE
        ''' <summary>
        ''' These values are stored as numbers, so changing them changes how previously saved
        ''' settings are read back.
        ''' </summary>
        MEGABYTES = 0
        KILOBYTES = 1
        BYTES = 2
    End Enum
    '-----For yEnc-------
    Public ProjectListIndex As Integer
    Public MessageName As String = ""
    ''' <summary>
    ''' The lists start empty rather than Nothing, so a new instance can be added to or enumerated
    ''' without a null check.
    ''' </summary>
    Public SubjectList As List(Of String) = New List(Of String)
    Public SignatureFile As String = ""
    Public TextMessage As String = ""
    Public HtmlMessage As String = ""

    Public UseCustomGroupList As Boolean = False
    Public NewsServerIndex As Short
    Public SelectedGroupsList As List(Of String) = New List(Of String)

    Public Attachments As List(Of String) = New List(Of String)

    Public NumberOfAttachmentsWithEachPost As Short = 0
    Public SendAllAttachmentsWithEachPost As Boolean = False

    Enum Message_Format
        TEXT = 1
        HTML = 2
        HTML_AND_TEXT = 3
    End Enum

    ''' <summary>
    ''' A new instance defaults to TEXT. HTML_AND_TEXT is its own value, 3.
    ''' </summary>
    Public MessageFormat As Message_Format = Message_Format.TEXT

    Public PostMessageXNumberOfTimes As Short = 1
    Public UseCustomeSendersList As Boolean = False
    Public SendersList As List(Of String) = New List(Of String)    'The list of name/address
    Public OptionalHeaders As String = ""

    Public yEncodeAttachments As Boolean
    Public LimitSizeyEncodedFiles As Boolean
    Public yEncodedMaxFileSize As Long

    ''' <summary>
    ''' Gives the unit in which yEncodedMaxFileSize is meant, as one of the FILE_SIZE_TYPE values.
    ''' </summary>
    Public yEncodedFileSizeType As MessageSettings.FILE_SIZE_TYPE

    Public yEncodedAttachments As List(Of ArrayList) = New List(Of ArrayList)

End Class
