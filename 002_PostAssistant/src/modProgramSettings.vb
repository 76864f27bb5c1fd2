Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary


Module modProgramSettings

    ''' <summary>
    ''' Writes the settings with BinaryFormatter to settings.ini beside the executable. Only a
    ''' SerializationException is caught and shown with its stack trace; other errors, such as an
    ''' I/O failure, propagate to the caller.
    ''' </summary>
    Public Sub SerializeProgramSettings(ByVal myProps As ProgramSettings.Settings)
        Dim fileName As String
        fileName = Application.StartupPath & "\settings.ini"

        Dim fmt As BinaryFormatter
        Dim myFile As New FileStream(fileName, FileMode.OpenOrCreate)
        fmt = New BinaryFormatter
        Try
            fmt.Serialize(myFile, myProps)
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        Finally
            myFile.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Opening with FileMode.Open throws when settings.ini is missing, and that happens outside the
    ''' Try, so the caller must handle it. If the content cannot be deserialized, the message is
    ''' shown and a new default Settings instance is returned instead.
    ''' </summary>
    Public Function DeserializeProgramSettings() As ProgramSettings.Settings

        Dim fileName As String = Application.StartupPath & "\settings.ini"

        ' Open a file
        Dim myFile As New FileStream(fileName, FileMode.Open, FileAccess.Read)


        Dim p As New ProgramSettings.Settings
        ' Deserialize the settings from the file and 
        ' assign the reference to the local variable.
        Try
            Dim fmt As New BinaryFormatter
            fmt.Binder = New SettingsBinder
            p = CType(fmt.Deserialize(myFile), ProgramSettings.Settings)

            Return p
        Catch ex As SerializationException
            MessageBox.Show(ex.StackTrace, ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Return p
        Finally
            myFile.Close()
        End Try

    End Function

End Module
