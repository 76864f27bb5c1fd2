Imports System.Reflection
Imports System.Runtime.Serialization

''' <summary>
''' Set on each BinaryFormatter that reads the program's .ini files, so a file can name only the
''' types those files hold: the program's settings classes and the lists, strings and enums in
''' them. Any other type is refused with a SerializationException. Assemblies are matched by name,
''' as the formatter's own binding does, so files written by an earlier build still read.
''' </summary>
Public Class SettingsBinder
    Inherits SerializationBinder

    Private Shared ReadOnly AllowedTypes() As Type = {GetType(ProgramSettings.Settings), GetType(ProgramSettings.NewsServerSettings),
        GetType(List(Of ProgramSettings.NewsServerSettings)), GetType(ProjectLists), GetType(ProjectLists.Project), GetType(ProjectLists.Message),
        GetType(List(Of ProjectLists.Project)), GetType(List(Of ProjectLists.Message)), GetType(ProjectSettings), GetType(ProjectSettings.RandomCharsType),
        GetType(MessageSettings), GetType(MessageSettings.FILE_SIZE_TYPE), GetType(MessageSettings.Message_Format), GetType(List(Of String)),
        GetType(List(Of ArrayList)), GetType(ArrayList), GetType(String)}

    Public Overrides Function BindToType(ByVal assemblyName As String, ByVal typeName As String) As Type
        Dim t As Type = Type.GetType(typeName & ", " & assemblyName, AddressOf FindAssembly, Nothing)
        If Array.IndexOf(AllowedTypes, t) < 0 Then Throw New SerializationException("The file holds a type that is not a setting: " & typeName)
        Return t
    End Function

    Private Shared Function FindAssembly(ByVal name As AssemblyName) As Assembly
        For Each a As Assembly In New Assembly() {GetType(String).Assembly, GetType(SettingsBinder).Assembly}
            If a.GetName().Name = name.Name Then Return a
        Next
        Return Nothing
    End Function
End Class
