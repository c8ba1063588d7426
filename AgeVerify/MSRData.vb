Public Class MSRData
#Region "Member Variables"
    Private m_OPOSDeviceName As String
    ''' <summary>
    ''' Tracks start empty so the Trim check in ParseUSLicense works before any track is set.
    ''' </summary>
    Private m_Track1Data As String = String.Empty
    Private m_Track2Data As String = String.Empty
    Private m_Track3Data As String = String.Empty
    Private m_Track4Data As String = String.Empty
    Private m_State As String = String.Empty
    Private m_City As String = String.Empty
    Private m_LastName As String = String.Empty
    Private m_FirstName As String = String.Empty
    Private m_MiddleName As String = String.Empty
    Private m_StreetAddress As String = String.Empty
    Private m_IIN As String = String.Empty
    Private m_DriversLicenseNumber As String = String.Empty
    Private m_ExpirationDate As String = String.Empty
    Private m_BirthDate As DateTime = DateTime.MinValue
#End Region

#Region "Properties"
    ' Track data
    Public Property OPOSDeviceName() As String
        Get
            Return Me.m_OPOSDeviceName
        End Get
        Set(ByVal Value As String)
            Me.m_OPOSDeviceName = Value
        End Set
    End Property

    Public Property Track1Data() As String
        Get
            Return Me.m_Track1Data
        End Get
        Set(ByVal Value As String)
            Me.m_Track1Data = Value
        End Set
    End Property

    Public Property Track2Data() As String
        Get
            Return Me.m_Track2Data
        End Get
        Set(ByVal Value As String)
            Me.m_Track2Data = Value
        End Set
    End Property

    Public Property Track3Data() As String
        Get
            Return Me.m_Track3Data
        End Get
        Set(ByVal Value As String)
            Me.m_Track3Data = Value
        End Set
    End Property

    Public Property Track4Data() As String
        Get
            Return Me.m_Track4Data
        End Get
        Set(ByVal Value As String)
            Me.m_Track4Data = Value
        End Set
    End Property

    ' Fields derived from track data.
    Public ReadOnly Property State() As String
        Get
            Return Me.m_State
        End Get
    End Property

    Public ReadOnly Property City() As String
        Get
            Return Me.m_City
        End Get
    End Property

    Public ReadOnly Property LastName() As String
        Get
            Return Me.m_LastName
        End Get
    End Property

    Public ReadOnly Property FirstName() As String
        Get
            Return Me.m_FirstName
        End Get
    End Property

    Public ReadOnly Property MiddleName() As String
        Get
            Return Me.m_MiddleName
        End Get
    End Property

    Public ReadOnly Property StreetAddress() As String
        Get
            Return Me.m_StreetAddress
        End Get
    End Property

    Public ReadOnly Property IIN() As String
        Get
            Return Me.m_IIN
        End Get
    End Property

    Public ReadOnly Property DriversLicenseNumber() As String
        Get
            Return Me.m_DriversLicenseNumber
        End Get
    End Property

    Public ReadOnly Property ExpirationDate() As String
        Get
            ' Holds YYMM as read from track 2, so "2807" is shown as "07/28". It must only be
            ' read after ParseUSLicense, since Substring(2) throws on the empty default.
            Return String.Format("{0}/{1}", m_ExpirationDate.Substring(2), m_ExpirationDate.Substring(0, 2))
        End Get
    End Property

    Public ReadOnly Property BirthDate() As DateTime
        Get
            Return Me.m_BirthDate
        End Get
    End Property
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Track 1 gets "^" and track 2 gets the standard "=", for CA and every other state.
    ''' </summary>
    Private Function StateDelimiter(ByVal State As String, ByVal TrackID As Integer) As String
        Dim Delimiter As String = "^"
        Select Case State.ToUpper
            Case "CA"
                Select Case TrackID
                    Case 1
                        Delimiter = "^"
                    Case 2
                        Delimiter = "="
                End Select
            Case Else
                If TrackID = 2 Then Delimiter = "="
        End Select
        Return Delimiter
    End Function

    Public Sub ParseUSLicense()
        ' If both tracks are not present, we can't parse anything
        If (Me.m_Track1Data.Trim = String.Empty OrElse Me.m_Track2Data.Trim = String.Empty) Then
            Throw New InvalidOperationException("Insufficient Data.")
        End If

        Dim tempString1 As String
        Dim tempString2 As String

        ' Get the state portion from track one
        ' This is used to grab the correct BirthDate from track two.
        Me.m_State = Me.m_Track1Data.Substring(0, 2).ToUpper

        ' Ensure that we get no exceptions when getting the data 
        Dim letter As Char
        For Each letter In m_State.ToCharArray
            If Not (Char.IsLetter(letter)) Then
                Throw New FormatException("Invalid card type.")
            End If
        Next

        ' split track 1 up into groups
        Dim grp() As String = Me.m_Track1Data.Split(Me.StateDelimiter(m_State, 1))
        ' With fewer than four groups, the city is taken as the fixed 13 characters after the
        ' state. The rest, from index 15 on, is split again, so track 1 must be at least 15
        ' characters long.
        If (grp.Length < 4) Then

            ' no city names should be less than 3 charachters, so we [should] not have to check for blank strings 
            Me.m_City = Me.m_Track1Data.Substring(2, 13)

            ' if the city name is three chars, the rest of the grp[1]'s contents will be in grp[0]
            tempString2 = Me.m_Track1Data.Substring(15)
            grp = tempString2.Split(Me.StateDelimiter(m_State, 1))

            ' Get the name data
            tempString1 = grp(0)
            Me.m_StreetAddress = grp(1)

        Else
            ' The first two characters of this group are the state, and the city follows them.
            Me.m_City = grp(0).Substring(2)
            tempString1 = grp(1)
            Me.m_StreetAddress = grp(2)

        End If

        ' Get the rest of the name data
        Me.m_LastName = tempString1.Split("$"c)(0)
        ' The name field is last$first[$middle]. Without a '$' the index 1 throws. With no
        ' middle part, MiddleName is cleared.
        Me.m_FirstName = tempString1.Split("$"c)(1)
        If tempString1.Split("$"c).Length > 2 Then
            Me.m_MiddleName = tempString1.Split("$"c)(2)
        Else
            Me.m_MiddleName = String.Empty
        End If

        grp = Me.m_Track2Data.Split(Me.StateDelimiter(m_State, 2))
        ' The first six characters before the delimiter are the IIN and the rest is the
        ' licence number. A group shorter than six characters throws here.
        Me.m_IIN = grp(0).Substring(0, 6)
        Me.m_DriversLicenseNumber = grp(0).Substring(6)

        ' Fix for CA lic number. CA format is a letter plus 7 numbers.
        ' The track holds the letter's position in the alphabet as the
        ' first two digits, so '01' becomes 'A'.
        If m_State = "CA" Then
            Dim alphaNumber As Integer = 0
            Try
                alphaNumber = CInt(Me.m_DriversLicenseNumber.Substring(0, 2))
                If alphaNumber > 0 AndAlso alphaNumber < 27 Then
                    ' 64 plus 1 to 26 maps to 'A' to 'Z', so "011234567" becomes "A1234567".
                    ' Values out of range or not numeric leave the number as it is.
                    Me.m_DriversLicenseNumber = Convert.ToChar(64 + alphaNumber) & Me.m_DriversLicenseNumber.Substring(2)
                End If
            Catch ex As Exception
            End Try
        End If

        ' After the track 2 delimiter, the first four characters are the expiry as YYMM and
        ' the next eight are the birth date as yyyymmdd.
        Me.m_ExpirationDate = grp(1).Substring(0, 4)

        ' Get the yyyymmdd formatted date from track two
        tempString1 = grp(1).Substring(4, 8)

        ' If the month value is set to 99 we use the month
        ' from the expiration date instead.
        If tempString1.Substring(4, 2) = "99" Then
            ' The expiry month goes in place of 99: expiry "2807" and birth "19809915" give
            ' "19800715". The expiry must already be set above for this to work.
            tempString1 = tempString1.Substring(0, 4) & Me.m_ExpirationDate.Substring(2) & tempString1.Substring(6, 2)
        End If

        ' Convert the date in track two to a DateTime.
        ' If this fails default to Jan 1 1900.
        Try
            Me.m_BirthDate = New DateTime(Integer.Parse(tempString1.Substring(0, 4)), Integer.Parse(tempString1.Substring(4, 2)), Integer.Parse(tempString1.Substring(6, 2)))
        Catch ex As Exception
            Me.m_BirthDate = New DateTime(1900, 1, 1)
        End Try
    End Sub

    Public Function Age() As Integer
        ' We'll return -1 if the age can not be determined.
        Dim years As Integer = -1
        If Me.m_BirthDate <> DateTime.MinValue Then
            ' The Jan 1 1900 fallback fails this test, so a birth date that could not be
            ' parsed makes the age -1.
            If Me.m_BirthDate > New DateTime(1900, 1, 1) Then
                Dim today As DateTime = Date.Now
                years = today.Year - Me.m_BirthDate.Year
                ' One year is taken off until the birthday is reached this year. Born on month
                ' 7 day 15, with today month 7 day 14, gives the year difference minus one.
                If (today.Month < Me.m_BirthDate.Month) OrElse (today.Month = Me.BirthDate.Month AndAlso today.Day < Me.BirthDate.Day) Then
                    years -= 1
                End If
            End If
        End If
        Return years
    End Function
#End Region

End Class
