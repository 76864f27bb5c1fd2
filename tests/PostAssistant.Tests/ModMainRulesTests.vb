' Checks modMain's input rules directly, without opening any window. The tests cover every
' rejection reason of IsEMailAddress, finding the address in mailing-list records, reserved file
' name characters, size strings and the character sets of generated passwords. Each case pins an
' exact return value, so a changed message text or unit breaks a test.
Imports Post_Assistant

' The rules of modMain.vb that the jobs rest on: sender addresses, mailing-list records, file names
' of projects and messages, sizes shown in the attachment list, and generated passwords.
Public Class ModMainRulesTests

    ''' <summary>
    ''' Each row expects the reason text, returned through the second argument, to match exactly.
    ''' </summary>
    <Theory>
    <InlineData("a@b.com", "Too short")>
    <InlineData("someone.example.com", "Missing the @")>
    <InlineData("some@one@example", "Too many @")>
    <InlineData("someone@example", "Missing the period")>
    <InlineData("@someone.example.com", "Invalid format")>
    <InlineData("some one@example.com", "Invalid character")>
    <InlineData("someone@example.c", "Suffix too short")>
    <InlineData("someone@example.comms", "Suffix too long")>
    Public Sub IsEMailAddressGivesEachRejectionReason(address As String, reason As String)
        Dim given As String = ""
        Assert.False(modMain.IsEMailAddress(address, given))
        Assert.Equal(reason, given)
    End Sub

    <Fact>
    Public Sub IsEMailAddressAcceptsTrimmedAddressesWithShortSuffixes()
        ' reason starts as "unset", so the Null check proves that an accepted address clears it
        ' rather than leaving it alone.
        Dim reason As String = "unset"
        ' The leading and trailing spaces must be trimmed before the checks run.
        Assert.True(modMain.IsEMailAddress("  someone@example.com ", reason))
        Assert.Null(reason)
        ' A two-letter last part after several periods, and the four-letter "info", both pass. One
        ' letter ("c") and five letters ("comms") are refused above.
        Assert.True(modMain.IsEMailAddress("someone@example.co.uk"))
        Assert.True(modMain.IsEMailAddress("someone@example.info"))
    End Sub

    <Theory>
    <InlineData("someone@example.com", "someone@example.com")>
    <InlineData("<someone@example.com>", "someone@example.com")>
    <InlineData("Some Name <someone@example.com>", "someone@example.com")>
    <InlineData("""Some Name"" someone@example.com", "someone@example.com")>
    <InlineData("someone@example.com <Some Name>", "someone@example.com")>
    <InlineData("Some Name <nobody>", "")>
    Public Sub GetEmailFromMailListRecordFindsTheAddress(record As String, address As String)
        Assert.Equal(address, modMain.GetEmailFromMailListRecord(record))
    End Sub

    <Fact>
    Public Sub IsLegalFileNameRefusesEachReservedCharacter()
        Assert.True(modMain.IsLegalFileName("My project 2", False))
        ' Each of the eight reserved characters is tried between two letters, and the failure
        ' message names the character that got through.
        For Each c As Char In "/\:*?<>|"
            Assert.False(modMain.IsLegalFileName("a" & c & "b", False), "character " & c)
        Next
    End Sub

    <Fact>
    Public Sub SizesAreShownInDecimalUnits()
        ' Units step by 1000: 1500 bytes shows "2 KB" and 1234567 shows "1 MB". The 1500-byte and
        ' 2500 KB cases both fall on a half, so together they fix how halves are rounded.
        Assert.Equal("999 byte", modMain.Byte2str(999))
        Assert.Equal("2 KB", modMain.Byte2str(1500))
        Assert.Equal("1 MB", modMain.Byte2str(1234567))
        Assert.Equal("3 GB", modMain.Byte2str(3000000000.0))
        Assert.Equal("999 KB", modMain.KiloBytes2str(999))
        Assert.Equal("2 MB", modMain.KiloBytes2str(2500))
    End Sub

    <Fact>
    Public Sub GeneratePasswordDrawsFromTheChosenSet()
        Dim digits As String = modMain.GeneratePassword(modMain.PassWordType.NUMBERS_ONLY, 12)
        Assert.Matches("^[0-9]{12}$", digits)
        Dim chars As String = modMain.GeneratePassword(modMain.PassWordType.CHARS_ONLY, 40)
        Assert.Equal(40, chars.Length)
        ' CHARS_ONLY may give letters and the listed symbols but no digits, at the exact length
        ' asked for.
        Assert.Matches("^[A-Za-z!@#$%^&*()_+=,./<>?]+$", chars)
        ' Even with length 0, the dated type gives the current year followed by at least one
        ' digit.
        Dim dated As String = modMain.GeneratePassword(modMain.PassWordType.DATE_WITH_RANDOM_SUFFIX_NUMBER, 0)
        Assert.Matches("^" & Now.Year & "[0-9]+$", dated)
    End Sub

End Class
