''' <summary>
''' those settings which will be unique to each project should be defined in ProjectSettings.vb
''' </summary>
<Serializable()> Public Class ProjectSettings
    ''' <summary>
    ''' The class is marked Serializable, so these public fields are what gets stored for each
    ''' project.
    ''' </summary>
    Public ProjectName As String = ""

    Public NewsServerIndex As Short ' to identify to news server to use
    ''' <summary>
    ''' Created empty rather than Nothing, so a new project starts with zero groups and can be
    ''' looped over at once.
    ''' </summary>
    Public SelectedGroupsList As New List(Of String)

    '*********for the From box
    Public FromName As String
    Public FromEmail As String

    '*********for the organization box
    Public Organization As String

    '*********for the Reply-To box
    Public ReplyToEmail As String

    '*********for the X-Poster box
    Public Xposter As String

    '*********for Delay Between Posts
    'also, this is just to facilitate adding delay between individual posts
    Public DelayBeftweenPosts As Integer 'delay in miliseconds

    ''*********for disconnect after every post
    Public DisconnectAfterEachPost As Boolean

    ''' <summary>
    ''' Picks the character set for random text; subject and message each keep their own choice.
    ''' </summary>
    Enum RandomCharsType
        NUMBERS
        ALL_CHARACTERS
    End Enum


    ''' <summary>
    ''' The subject has separate prepend and append counts, while the message only has an append
    ''' count.
    ''' </summary>
    Public RandomCharsPrependSubject As Integer
    Public RandomCharsAppendSubject As Integer
    Public RandomCharsSubjectType As RandomCharsType

    Public RandomCharsAppendMessage As Integer
    Public RandomCharsMessageType As RandomCharsType


End Class
