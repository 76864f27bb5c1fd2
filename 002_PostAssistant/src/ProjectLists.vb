Imports System.Collections.Generic

''' <summary>
''' Marked Serializable so a ProjectLists object and its nested projects and messages can be saved
''' and restored as one object graph. Every nested type it holds needs the attribute too.
''' </summary>
<Serializable()> _
Public Class ProjectLists

    Public Projects As New List(Of Project)


    <Serializable()> _
    Public Class Project
        Public ProjectName As String
        Public FromName As String
        Public FromEmail As String
        Public PostGroupCount As Long
        Public Messages As New List(Of Message)()

        ''' <summary>
        ''' Shared, so there is one list for the Project type rather than one per project, and it is
        ''' not written out when a Project is serialized.
        ''' </summary>
        Public Shared MessagesShared As New List(Of Message)()
    End Class

    <Serializable()> _
    Public Class Message
        Public IsChecked As Boolean
        Public ProjectName As String
        Public MessageName As String
        Public Subject As String
        Public PostGroupCount As Long
        Public LastRunTime As String
    End Class

End Class
