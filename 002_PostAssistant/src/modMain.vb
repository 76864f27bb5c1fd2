Imports System.IO
Imports Microsoft.Win32

Module modMain

    ''' <summary>
    ''' One form instance is created when the module is first used, and all code that refers to
    ''' fMessage shares it.
    ''' </summary>
    Public fMessage As frmMessage = New frmMessage

    Public gSenderList As List(Of String) = New List(Of String)

    Enum PassWordType
        NUMBERS_ONLY
        CHARS_ONLY
        DATE_WITH_RANDOM_SUFFIX_NUMBER
    End Enum

    Public Sub Sleep(ByVal dwMilliseconds As Long)
        System.Threading.Thread.Sleep(CInt(dwMilliseconds))
    End Sub
    ''' <summary>
    ''' Set only by CheckRegistration. It is True when the stored key matches the expected literal.
    ''' </summary>
    Public gbRegStatus As Boolean
    Public gCompanyName As String
    Public MainFormLoaded As Boolean

    Public gSubjectList As String
    ''' <summary>
    ''' Reads SettingName from HKEY_LOCAL_MACHINE\Software\PostAssistant. DefaultValue is returned
    ''' when the name or the key is absent. The result passes through a String
    ''' variable, so numeric values come back as text.
    ''' </summary>
    Public Function GetRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal DefaultValue As Object) As Object
        On Error Resume Next
        'Returns a certain value from the registry
        Dim SubReg As RegistryKey, MainReg As RegistryKey
        Dim sWork As String = DefaultValue
        MainReg = Registry.LocalMachine.OpenSubKey("Software")
        SubReg = MainReg.OpenSubKey("PostAssistant")

        sWork = SubReg.GetValue(SettingName, DefaultValue)
        Return sWork

    End Function

    ''' <summary>
    ''' Writes Value under HKEY_LOCAL_MACHINE\Software\PostAssistant. CreateSubKey creates the
    ''' subkey or opens it if it already exists. Any failure, such as no write access to that hive,
    ''' is suppressed, and the caller gets no sign that nothing was saved.
    ''' </summary>
    Public Sub SaveRegistrySetting(ByVal SoftName As String, ByVal Subkey As String, ByVal SettingName As String, ByVal Value As Object)
        On Error Resume Next
        'Saves a certain value in the registry
        Dim SubReg As RegistryKey

        Dim MainReg As RegistryKey
        MainReg = Registry.LocalMachine.OpenSubKey("Software", True)
        SubReg = MainReg.CreateSubKey("PostAssistant")

        SubReg.SetValue(SettingName, Value)

    End Sub

    ''' <summary>
    ''' Compares the key with the same literal that CheckRegistration checks, so the two must be
    ''' changed together.
    ''' </summary>
    Public Function IsRegistered(ByVal RegKey As String) As Boolean
        On Error Resume Next
        'Check the registration key to see if it is correct
        If RegKey = "PA-1HGE48-29JC4M-E26DJ9-67SSDF" Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Sub CheckRegistration()
        On Error Resume Next
        Dim sKey As String
        ' GetSetting reads the per-user area that Visual Basic keeps for application settings, not
        ' the HKLM key used by GetRegistrySetting. A missing value falls back to the supplied
        ' default and leaves the program unregistered.
        sKey = GetSetting("PostAssistant", "Settings", "RegKey", "")

        If sKey = "PA-1HGE48-29JC4M-E26DJ9-67SSDF" Then
            gbRegStatus = True

            ' gCompanyName is filled only on a match; otherwise it keeps whatever value it had
            ' before.
            gCompanyName = GetSetting("PostAssistant", "Settings", "CustName", "")
        Else
            gbRegStatus = False
        End If

    End Sub

    ''' <summary>
    ''' Extracts the address part of a mailing-list line. A record that already validates is
    ''' returned whole. One wrapped in angle brackets is unwrapped and then checked as the rest.
    ''' Otherwise the line is split into candidates according to the pattern it matches, and the
    ''' first candidate that passes IsEMailAddress is returned, or an empty string when none does.
    ''' </summary>
    Public Function GetEmailFromMailListRecord(ByVal sRecord As String) As String
        On Error Resume Next
        Dim vAddress As String
        Dim vListItem As Short
        Dim oParts() As String

        Dim sReason As String

        'CHECK FOR VARIOUS FORMATS OF "E-MAIL NAME" <E-MAIL@ADDRESS.ETC> IN THE FILE
        '1 - E-MAIL@NAME.COM <SOMENAME>
        '2 - <SOMENAME> E-MAIL@NAME.COM
        '3 - SOMENAME <E-MAIL@NAME.COM>
        '4 - SOMENAME E-MAIL@NAME.COM
        '5 - <E-MAIL@NAME.COM>
        '6 - 'SOMENAME <E-MAIL@NAME.COM>'
        '7 - <'SOMENAME <E-MAIL@NAME.COM>'>
        '8 - 'SOME NAME' E-MAIL@NAME.COM
        sReason = ""
        If IsEMailAddress(sRecord, sReason) Then
            Return sRecord
        End If
        If Left$(sRecord, 1) = "<" And Right$(sRecord, 1) = ">" Then
            sRecord = Mid$(sRecord, 2, Len(sRecord) - 2)
        End If

        If sRecord Like "*<*@*>" Then
            oParts = Split(Replace$(sRecord, ">", "", 1, Len(sRecord), CompareMethod.Text), "<", -1, CompareMethod.Text)
            For vListItem = 0 To UBound(oParts)
                vAddress = oParts(vListItem)
                sReason = ""
                If IsEMailAddress(vAddress, sReason) Then
                    Return oParts(vListItem)
                End If
            Next
        ElseIf sRecord Like """*""*<*@*>" Then
            oParts = Split(Replace$(sRecord, ">", "", 1, Len(sRecord), CompareMethod.Text), "<", -1, CompareMethod.Text)
            For vListItem = 0 To UBound(oParts)
                vAddress = oParts(vListItem)
                sReason = ""
                If IsEMailAddress(vAddress, sReason) Then
                    Return oParts(vListItem)
                End If
            Next
        ElseIf sRecord Like """*"" *@*" Then
            'bad formatting

            oParts = Split(sRecord, """", -1, CompareMethod.Text)
            ' For a quoted name followed by an address, splitting on double quotes leaves the
            ' address as a piece with a leading space. Trim$ removes that space before the piece
            ' is validated and returned.
            For vListItem = 0 To UBound(oParts)
                vAddress = Trim$(oParts(vListItem))
                sReason = ""
                If IsEMailAddress(vAddress, sReason) Then
                    Return Trim$(oParts(vListItem))
                End If
            Next
        ElseIf sRecord Like """* *""" Then
            'E-MAIL@ NAME.COM
            oParts = Split(Mid$(sRecord, 1, Len(sRecord) - 1), " ", -1, CompareMethod.Text)
            For vListItem = 0 To UBound(oParts)
                vAddress = Trim$(oParts(vListItem))
                sReason = ""
                If IsEMailAddress(vAddress, sReason) Then
                    Return Trim$(oParts(vListItem))
                End If
            Next
        ElseIf sRecord Like "'* *'" Then
            'E-MAIL@ NAME.COM
            oParts = Split(Replace$(Replace$(Mid$(sRecord, 1, Len(sRecord) - 1), ">", ""), "<", ""), " ", -1, CompareMethod.Text)
            For vListItem = 0 To UBound(oParts)
                vAddress = Trim$(oParts(vListItem))
                sReason = ""
                If IsEMailAddress(vAddress, sReason) Then
                    Return Trim$(oParts(vListItem))
                End If
            Next
        End If

        'MAYBE FORMAT E-MAIL@NAME.COM <SOMENAME>
        oParts = Split(sRecord, " ", -1, CompareMethod.Text)
        For vListItem = 0 To UBound(oParts)
            vAddress = Trim$(oParts(vListItem))
            sReason = ""
            If IsEMailAddress(vAddress, sReason) Then
                Return Trim$(oParts(vListItem))
            End If
        Next
        'ITEM IS NOT A VALID ADDRESS
        Return ""
    End Function

    ''' <summary>
    ''' Runs a fixed series of checks and stops at the first failure, setting sReason to a short
    ''' description. The text is trimmed first, so surrounding spaces never cause a rejection. A
    ''' runtime error before the suffix checks jumps to the empty handler and returns False, with
    ''' sReason as it was.
    ''' </summary>
    Public Function IsEMailAddress(ByVal sEmail As String, _
                        Optional ByRef sReason As String = "") As Boolean

        On Error GoTo ERR_IsEMailAddress

        Dim iAtPos As Integer, i As Short, sChar As String, sSuffix As String
        sEmail = Trim$(sEmail)
        If Len(sEmail) < 8 Then
            IsEMailAddress = False
            sReason = "Too short"
            Exit Function
        End If

        'no @ sign
        If InStr(sEmail, "@") = 0 Then
            IsEMailAddress = False
            sReason = "Missing the @"
            Exit Function
        End If

        'multiple @ signs
        If InStr(InStr(sEmail, "@") + 1, sEmail, "@") Then
            IsEMailAddress = False
            sReason = "Too many @"
            Exit Function
        End If

        'no period in domain (aol.com) 
        If InStr(sEmail, ".") = 0 Then
            IsEMailAddress = False
            sReason = "Missing the period"
            Exit Function
        End If

        'begin with a @ symbol
        If InStr(sEmail, "@") = 1 Or _
           InStr(sEmail, "@") = Len(sEmail) Or _
           InStr(sEmail, ".") = 1 Or _
           InStr(sEmail, ".") = Len(sEmail) Then
            IsEMailAddress = False
            sReason = "Invalid format"
            Exit Function
        End If

        'there may be a .com/.net extension, make sure it makes sense

        For i = 1 To Len(sEmail)
            ' Allowed characters are the letters a to z in either case, digits, @, period, hyphen
            ' and underscore. A space or an apostrophe inside the address fails here.
            sChar = Mid$(sEmail, i, 1)
            If Not (LCase$(sChar) Like "[a-z]" Or _
                    sChar = "@" Or _
                    sChar = "." Or _
                    sChar = "-" Or _
                    sChar = "_" Or _
                    IsNumeric(sChar)) Then
                IsEMailAddress = False
                sReason = "Invalid character"
                Exit Function
            End If
        Next

        'reset i
        i = 0

        'on error I know that it does not have a 3-4 suffix.
        On Error Resume Next

        '.com
        '.info
        '.cc
        '+.UK
        '.co.UK

        'most have what (3-4 characters) after the last .

        sSuffix = Right$(sEmail, 5)

        'this is becasue of the example UK stuff.  .co.UK would actually check for .UK
        If InStr(sSuffix, ".") Then

            If Left$(sSuffix, 1) = "." Then
                sSuffix = Right$(sSuffix, 4)
            End If

            If Left$(Right$(sSuffix, 4), 1) = "." Then
                sSuffix = Right$(sSuffix, 3)
            End If

            If Left$(Right$(sSuffix, 3), 1) = "." Then
                sSuffix = Right$(sSuffix, 2)
            End If

            If Left$(Right$(sSuffix, 2), 1) = "." Then
                sSuffix = Right$(sSuffix, 1)
            End If

            'could be another
            'there is not los of characters here, but may have elft a letter in there
            If Len(sSuffix) < 2 Then
                ' Reached when a single character follows the last period, as in an address ending
                ' in .X: AB.X is trimmed down to X.
                IsEMailAddress = False
                sReason = "Suffix too short"
                Exit Function
            End If

        End If

        ' This also applies when the last five characters contain no period. The suffix then stays
        ' five characters long and is rejected here.
        If Len(sSuffix) > 4 Then
            IsEMailAddress = False
            sReason = "Suffix too long"
            Exit Function
        End If

        sReason = Nothing
        IsEMailAddress = True

        Exit Function

' Reached only through the On Error GoTo at the top. The function result still holds its default,
' False, and that is what the caller receives.
ERR_IsEMailAddress:
    End Function

    Public Function GetDnsTOSetting() As Long
        On Error Resume Next
        Dim sToTime As String
        sToTime = GetSetting("PostAssistant", "Settings", "TimeOut", "5")
        ' Reads the TimeOut setting, with 5 as the default. Val turns non-numeric text into 0 and
        ' keeps only the leading number, so 12s gives 12.
        GetDnsTOSetting = Val(sToTime)

    End Function

    Public Function GetSmtpTOSetting() As Long
        On Error Resume Next
        Dim sToTime As String
        sToTime = GetSetting("PostAssistant", "Settings", "SmtpTo", "30")
        ' Same scheme for the SmtpTo setting, defaulting to 30.
        GetSmtpTOSetting = Val(sToTime)

    End Function

    ''' <summary>
    ''' A stored TempPath is returned exactly as saved. Without one, tempemails.txt beside the
    ''' executable is used.
    ''' </summary>
    Public Function GetTempFilePath() As String
        On Error Resume Next
        Dim sFilePath As String
        sFilePath = GetSetting("PostAssistant", "Settings", "TempPath", "")
        If sFilePath = "" Then
            GetTempFilePath = Application.StartupPath & "\tempemails.txt"
        Else
            GetTempFilePath = sFilePath
        End If
    End Function

    ''' <summary>
    ''' Counts lines by reading until Peek reports the end of the stream. A missing or empty file
    ''' gives 0, and a trailing newline does not add an extra line. Any read error is caught, and
    ''' the function then returns its default, 0.
    ''' </summary>
    Public Function GetRecordCount(ByVal sFileName As String) As Long
        'Quick file line count
        Dim lCount As Long

        If Not File.Exists(sFileName) Then
            GetRecordCount = 0
            Exit Function
        End If
        Try
            Dim stmIn As StreamReader = New StreamReader(sFileName, False)

            While stmIn.Peek <> -1
                stmIn.ReadLine()
                lCount += 1
            End While

            stmIn.Close()

            GetRecordCount = lCount
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Builds Length characters from the chosen set using RNGCryptoServiceProvider. Each draw reads
    ''' four random bytes as an unsigned integer, takes it modulo the set size, and Mid$ picks the
    ''' character at that offset plus one. Example: a value of 23 with the ten-digit set gives 23
    ''' Mod 10 = 3, offset 4, which is the digit 3.
    ''' </summary>
    Public Function GeneratePassword(ByVal CharType As PassWordType, ByVal Length As Short) As String

        Dim Chars, Date_WithCharCode As String
        Dim cSequence As String
        Dim sCharSet As String
        Dim intCharacter As Integer
        Dim X As Long
        Dim rng As New System.Security.Cryptography.RNGCryptoServiceProvider
        Dim rndBytes(3) As Byte

        Chars = "0123456789"
        cSequence = "ABCDEFGHIJKLMNOPQRSTUVWXYZabcdefghijklmnopqrstuvwxyz!@#$%^&*()_+=,./<>?"
        Dim myDate As New Date
        myDate = Now()
        On Error Resume Next

        Select Case CharType

            Case PassWordType.NUMBERS_ONLY
                sCharSet = Chars
            Case PassWordType.CHARS_ONLY
                sCharSet = cSequence
            ' Concatenates the year, month, day, hour, minute and second without zero padding. A
            ' four-digit random number from a recursive call is appended, and the result,
            ' converted to a Long, becomes the prefix.
            Case PassWordType.DATE_WITH_RANDOM_SUFFIX_NUMBER
                Dim dString(6) As String
                dString(0) = myDate.Year.ToString
                dString(1) = myDate.Month.ToString
                dString(2) = myDate.Day.ToString
                dString(3) = myDate.Hour.ToString
                dString(4) = myDate.Minute.ToString
                dString(5) = myDate.Second.ToString

                dString(6) = GeneratePassword(PassWordType.NUMBERS_ONLY, 4)
                X = Long.Parse(String.Concat(dString))
                Date_WithCharCode = X.ToString
        End Select
        'generate a random number

        For intCharacter = 0 To Length - 1

            ' rndBytes has four elements (indexes 0 to 3), which is exactly what ToUInt32 reads
            ' from offset 0.
            rng.GetBytes(rndBytes)
            Date_WithCharCode = Date_WithCharCode & Mid(sCharSet, CInt(BitConverter.ToUInt32(rndBytes, 0) Mod CUInt(Len(sCharSet))) + 1, 1)

        Next
        GeneratePassword = Date_WithCharCode

    End Function

    ''' <summary>
    ''' Uses decimal thousands. Below 1000 the value is shown as is with KB; otherwise it is divided
    ''' by 1000 and rounded with Math.Round, which rounds halves to even, so 1500 and 2500 both give
    ''' 2 MB.
    ''' </summary>
    Public Function KiloBytes2str(ByVal kbytes As Double) As String
        On Error Resume Next
        'converts from kb to mb and gb
        If kbytes < 1000 Then KiloBytes2str = (kbytes) & " KB" : Exit Function
        KiloBytes2str = (Math.Round(kbytes / 1000)) & " MB"

    End Function

    ''' <summary>
    ''' Chooses byte, KB, MB or GB by decimal thresholds and rounds to a whole number. For example,
    ''' 1234567 bytes is 1.234567 million and shows as 1 MB, while 999 shows as 999 byte.
    ''' </summary>
    Public Function Byte2str(ByVal bytes As Double) As String
        On Error Resume Next
        If bytes < 1000 Then
            Byte2str = (bytes) & " byte"
            Exit Function
        End If
        If bytes < 1000000 Then
            Byte2str = (Math.Round(bytes / 1000)) & " KB"
            Exit Function
        End If
        If bytes < 1000000000 Then
            Byte2str = (Math.Round(bytes / 1000000)) & " MB"
            Exit Function
        End If

        Byte2str = (Math.Round(bytes / 1000000000)) & " GB"

    End Function

    ''' <summary>
    ''' Stops at the first forbidden character found, shows the shared message once if asked, and
    ''' returns False. A name passes only when none of / \ : * ? &lt; &gt; | occurs.
    ''' </summary>
    Public Function IsLegalFileName(ByVal FileName As String, ByVal ShowErrorMessage As Boolean) As Boolean
        On Error Resume Next
        Dim sMessage As String
        sMessage = "Name can't contain any of the following caracters: /\:*?<>|"

        If FileName.Contains("/") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains("\") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains(":") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If


        If FileName.Contains("*") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains("?") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains("<") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains(">") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If

        If FileName.Contains("|") Then
            If ShowErrorMessage Then
                MsgBox(sMessage, MsgBoxStyle.Exclamation)
            End If
            Return False
        End If


        Return True
    End Function

End Module
