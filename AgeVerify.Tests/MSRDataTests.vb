''' <summary>
''' Hands MSRData a track 1 and a track 2 through Parse, which sets both and runs ParseUSLicense,
''' then checks the fields it fills. Track 2 reads as a six-digit IIN, the licence number up to '=',
''' a YYMM expiry and a yyyyMMdd birth date, so 999999011111111=280719800715 gives IIN 999999,
''' expiry 07/28 and birth date 19800715. For CA cards, leading digits 01 become A while 77 stays as
''' digits. Birth month 99 borrows the expiry month, and the age rises only on the birthday itself.
''' An unreadable birth date gives 1900-01-01 and age -1, while a blank track 2 or a track 1 without
''' a letter state throws.
''' </summary>
Public Class MSRDataTests

    Private Const CaliforniaTrack1 As String = "CAIRVINE^PERSON$TEST$TEST^1234 TEST STREET^  "

    Private Shared Function Parse(ByVal track1 As String, ByVal track2 As String) As MSRData
        Dim data As New MSRData
        data.Track1Data = track1
        data.Track2Data = track2
        data.ParseUSLicense()
        Return data
    End Function

    <Fact()> Public Sub CaliforniaSplitsTrack2OnEqualsAndTurnsTheFirstTwoDigitsIntoALetter()
        Dim data As MSRData = Parse(CaliforniaTrack1, "999999011111111=280719800715")
        Assert.Equal("IRVINE", data.City)
        Assert.Equal("1234 TEST STREET", data.StreetAddress)
        Assert.Equal("999999", data.IIN)
        Assert.Equal("A1111111", data.DriversLicenseNumber)
        Assert.Equal("771111111", Parse(CaliforniaTrack1, "999999771111111=280719800715").DriversLicenseNumber)
    End Sub

    <Fact()> Public Sub OtherStatesSplitTrack2OnEqualsAndKeepTheNumber()
        Dim data As MSRData = Parse("TXAUSTIN^DOE$JOHN^1 MAIN ST^", "636015011234567=280719800715")
        Assert.Equal("AUSTIN", data.City)
        Assert.Equal("011234567", data.DriversLicenseNumber)
        Assert.Equal(New Date(1980, 7, 15), data.BirthDate)
    End Sub

    <Fact()> Public Sub Track1WithFewerThanFourGroupsTakesTheCityFromFixedPlaces()
        Dim data As MSRData = Parse("CASACRAMENTO   DOE$JANE^12 K ST", "999999011111111=280719800715")
        Assert.Equal("SACRAMENTO   ", data.City)
        Assert.Equal("DOE", data.LastName)
        Assert.Equal("JANE", data.FirstName)
        Assert.Equal("12 K ST", data.StreetAddress)
    End Sub

    <Fact()> Public Sub BirthMonth99TakesTheMonthOfTheExpiry()
        Assert.Equal(New Date(1980, 7, 15), Parse(CaliforniaTrack1, "999999011111111=280719809915").BirthDate)
    End Sub

    <Fact()> Public Sub UnparseableBirthDateGivesAgeMinusOne()
        Dim data As MSRData = Parse(CaliforniaTrack1, "999999011111111=2807ABCD0715")
        Assert.Equal(New Date(1900, 1, 1), data.BirthDate)
        Assert.Equal(-1, data.Age())
    End Sub

    <Fact()> Public Sub AgeCountsTheYearOnlyOnceTheBirthdayIsReached()
        Dim birthday As Date = Date.Today.AddYears(-30)
        Assert.Equal(30, Parse(CaliforniaTrack1, "999999011111111=2807" & birthday.ToString("yyyyMMdd")).Age())
        Assert.Equal(29, Parse(CaliforniaTrack1, "999999011111111=2807" & birthday.AddDays(1).ToString("yyyyMMdd")).Age())
    End Sub

    <Fact()> Public Sub ExpirationDateReadsAsMonthSlashYear()
        Assert.Equal("07/28", Parse(CaliforniaTrack1, "999999011111111=280719800715").ExpirationDate)
    End Sub

    <Fact()> Public Sub MissingTracksAndANonLetterStateAreRejected()
        Assert.Equal("Insufficient Data.", Assert.Throws(Of InvalidOperationException)(Sub() Parse(CaliforniaTrack1, " ")).Message)
        Assert.Equal("Invalid card type.", Assert.Throws(Of FormatException)(Sub() Parse("12IRVINE^A$B^C^", "999999011111111=280719800715")).Message)
    End Sub

End Class
