Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Serialization

Module ProjectSerializer

    Public Sub Serialize(ByVal strPath As String, ByVal myProps As MessageSettings)
        Dim strStream As New FileStream(strPath, FileMode.OpenOrCreate)
        Dim binFormat As New BinaryFormatter()
        Try
            binFormat.Serialize(strStream, myProps)
            strStream.Close()
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Public Function Deserialize(ByVal strPath As String) As MessageSettings
        Dim strStream As New FileStream(strPath, FileMode.Open)
        Dim binFormat As BinaryFormatter
        Dim myProps As New MessageSettings
        Try
            binFormat = New BinaryFormatter()
            myProps = CType(binFormat.Deserialize(strStream), MessageSettings)
            strStream.Close()
            Return myProps
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return myProps
        End Try
    End Function
End Module
