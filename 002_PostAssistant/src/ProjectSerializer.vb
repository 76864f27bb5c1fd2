' Writes a MessageSettings object to a file and reads it back with BinaryFormatter. Serialization
' errors are shown in a message box rather than thrown.
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Module ProjectSerializer

    Public Sub Serialize(ByVal strPath As String, ByVal myProps As MessageSettings)
        Dim strStream As New FileStream(strPath, FileMode.OpenOrCreate)
        Dim binFormat As New BinaryFormatter()
        Try
            ' Exceptions other than SerializationException pass to the caller, and the Finally
            ' block still closes the stream.
            binFormat.Serialize(strStream, myProps)
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            strStream.Close()
        End Try
    End Sub
    Public Function Deserialize(ByVal strPath As String) As MessageSettings
        ' This stream is opened outside the Try, so an exception from opening the file, such as a
        ' missing file, goes straight to the caller.
        Dim strStream As New FileStream(strPath, FileMode.Open)
        Dim binFormat As BinaryFormatter
        Dim myProps As New MessageSettings
        Try
            binFormat = New BinaryFormatter()
            binFormat.Binder = New SettingsBinder
            myProps = CType(binFormat.Deserialize(strStream), MessageSettings)
            Return myProps
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A failed read returns the default-constructed MessageSettings, so the caller cannot
            ' tell it apart from loaded data.
            Return myProps
        Finally
            strStream.Close()
        End Try
    End Function
End Module
