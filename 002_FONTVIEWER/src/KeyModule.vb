''' <summary>
''' Creates and checks license identifiers and keys kept in My.Settings. GetID builds an identifier
''' from a 2-character software code, a 1-character type code and a 10-character timestamp code,
''' each encoded against PUBLICKEY_TOID; a matching key encodes the same values against
''' PUBLICKEY_TOKEY. KeyCheck splits both strings at those lengths, decodes each part with its own
''' table and accepts only when all three decoded values agree. Each public Convert function passes
''' its table to a private worker that turns any exception into an empty string.
''' </summary>
Module KeyModule

    ''' <summary>
    ''' Encoding table for identifiers; a position from 0 to 35 in it stands for a number, and type
    ''' codes are always looked up by their position in this table.
    ''' </summary>
    Private Const PUBLICKEY_TOID As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"

    'Key 생성용 코드 key 배포시 이 부분을 주의하여 할것
    Private Const PUBLICKEY_TOKEY As String = "UDFEI4KOPQ56WGJ3HXV10RN27BCY8STLM9AZ"

    '사용하기 위한 키 체크
    Public Function KeyCheck(ByVal strType As String) As Boolean

        'ID가 생성되어 있는지 확인 생성되어 있지 않으면 ID생성후 넘어감
        If strType = "U" AndAlso My.Settings.UserID = "" Then 'User
            ' A user identifier is created on first use, while a missing expanded identifier
            ' simply fails the check.
            My.Settings.UserID = GetID(strType)
        End If

        If strType = "S" AndAlso My.Settings.ExpandedID = "" Then 'Expanded
            Return False
        End If

        Dim ID, SW, Page, Typ, Key, strDate, strPass, KeyDate As String
        ID = "" : Key = ""

        If strType = "U" Then
            ID = My.Settings.UserID
            Key = My.Settings.UserKey
        Else
            ID = My.Settings.ExpandedID
            Key = My.Settings.ExpandedKey
        End If

        ' Identifier and key share one layout: software code, type code, then the date code. An
        ' empty key leaves every key part empty, and the software comparison below then always
        ' fails.
        SW = ID.Substring(0, 2) : Typ = ID.Substring(2, 1) : strDate = ID.Substring(3) '프로그램ID
        strPass = "" : If Key <> "" Then strPass = Key.Substring(0, 2) '라이센스키
        Page = "" : If Key <> "" Then Page = Key.Substring(2, 1)
        KeyDate = "" : If Key <> "" Then KeyDate = Key.Substring(3)

        ' The key matches only if it decodes to the same software number, type letter and
        ' timestamp as the identifier. Or evaluates all three comparisons, and each decoder
        ' catches its own errors.
        If ConvertIDtoSoftware(SW) <> ConvertKeytoSoftware(strPass) Or _
           ConvertIDtoType(Typ) <> ConvertKeytoType(Page) Or _
           ConvertIDtoDate(strDate) <> ConvertKeytoDate(KeyDate) Then

            ' A key that does not match is erased and saved, so later checks start without it.
            If strType = "U" Then
                My.Settings.UserKey = ""
            Else
                My.Settings.ExpandedKey = ""
            End If
            My.Settings.Save()
            Return False
        End If

        Return True

    End Function

    'ID 생성
    Function GetID(ByVal strType As String) As String

        ' The time goes out as text and is parsed back with CDate in ConvertFromDate, so both
        ' steps use the current culture's format.
        Dim strDate As String = Now.ToString()

        Return ConvertSoftwaretoID(My.Settings.SoftwareID.ToString()) & _
                ConvertTypetoID(strType) & _
                ConvertDatetoID(strDate)

    End Function

    'Date값을 ID로 변환
    Public Function ConvertDatetoID(ByVal strDate As String) As String

        Return ConvertFromDate(strDate, PUBLICKEY_TOID) '2012-01-05 14:36:35

    End Function
    'Date값을 KEY로 변환
    Public Function ConvertDatetoKey(ByVal strDate As String) As String

        Return ConvertFromDate(strDate, PUBLICKEY_TOKEY) '2012-01-05 14:36:35

    End Function
    ''' <summary>
    ''' Spreads the 14 digits of yyyyMMddHHmmss over 10 characters. Digits and digit pairs become
    ''' table positions, the seconds units digit is kept as is, and the seconds tens digit is stored
    ''' as 9 minus itself. For 2012-01-05 14:36:35 (digits 20120105143635), the output is positions
    ''' 10, 26 and 1, the literal 5, positions 1, 5, 3 and 2, the digit 6, then position 4.
    ''' </summary>
    Private Function ConvertFromDate(ByVal strDate As String, ByVal PublicKey As String) As String

        Try
            Dim returnValue As String = ""
            Dim dDate As Date = CDate(strDate)

            '문자길이를 맞추고
            strDate = Format(dDate.Year, "0000") & Format(dDate.Month, "00") & Format(dDate.Day, "00") & Format(dDate.Hour, "00") & Format(dDate.Minute, "00") & Format(dDate.Second, "00")

            returnValue = ""
            ' Each digit pair must stay below 36, the table length. A pair above 35, such as one
            ' whose first digit is 4 or more, throws, and the catch returns "".
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(8)) & CStr(strDate.Chars(1))))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(0)) & CStr(strDate.Chars(11))))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(5))))
            returnValue &= strDate.Chars(13)
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(2))))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(4)) & CStr(strDate.Chars(7))))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(6)) & CStr(strDate.Chars(10))))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(3))))
            returnValue &= 9 - CInt(CStr(strDate.Chars(12)))
            returnValue &= PublicKey(CInt(CStr(strDate.Chars(9))))

            Return returnValue

        Catch ex As Exception
            Return ""
        End Try

    End Function

    'ID을 Date값으로변환
    Public Function ConvertIDtoDate(ByVal strID As String) As String

        Return ConvertToDate(strID, PUBLICKEY_TOID)

    End Function
    'KEY을 Date값으로변환
    Public Function ConvertKeytoDate(ByVal strKey As String) As String

        Return ConvertToDate(strKey, PUBLICKEY_TOKEY)

    End Function
    ''' <summary>
    ''' Reverses ConvertFromDate by reformatting each position with "00" and splitting it back into
    ''' its digits, giving yyyy/MM/dd HH:mm:ss. For the example above this is 2012/01/05 14:36:35,
    ''' so an identifier and a key holding the same timestamp decode to equal strings.
    ''' </summary>
    Private Function ConvertToDate(ByVal buf As String, ByVal PublicKey As String) As String

        Try
            Dim returnValue As String = ""

            returnValue = (Format(PublicKey.IndexOf(buf.Chars(1)), "00")).Chars(0)  'Year
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(0)), "00")).Chars(1)
            returnValue &= CStr(PublicKey.IndexOf(buf.Chars(4)))
            returnValue &= CStr(PublicKey.IndexOf(buf.Chars(7))) & "/"
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(5)), "00")).Chars(0) 'Month
            returnValue &= CStr(PublicKey.IndexOf(buf.Chars(2))) & "/"
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(6)), "00")).Chars(0) 'Day
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(5)), "00")).Chars(1) & " "
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(0)), "00")).Chars(0)
            returnValue &= CStr(PublicKey.IndexOf(buf.Chars(9))) & ":"
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(6)), "00")).Chars(1)
            returnValue &= (Format(PublicKey.IndexOf(buf.Chars(1)), "00")).Chars(1) & ":"
            returnValue &= 9 - CInt(CStr(buf.Chars(8)))
            returnValue &= buf.Chars(3)

            ' Decoded text that is not a date becomes "", which never equals a valid decoded date.
            If IsDate(returnValue) = True Then
                Return returnValue
            Else
                Return ""
            End If

        Catch ex As Exception
            Return ""
        End Try

    End Function

    'SoftwareID을 ID로 변환
    Public Function ConvertSoftwaretoID(ByVal strID As String) As String

        Return ConvertFromSoftware(strID, PUBLICKEY_TOID)

    End Function
    Public Function ConvertSoftwaretoKey(ByVal stID As String) As String

        Return ConvertFromSoftware(stID, PUBLICKEY_TOKEY)

    End Function
    ''' <summary>
    ''' The first character sits at the software ID divided by 36, rounded to the nearest whole
    ''' number by CInt; the second sits at the remainder. For ID 75 these are positions 2 and 3.
    ''' Non-numeric or negative IDs throw, as do IDs large enough to round past position 35, and all
    ''' of these return "".
    ''' </summary>
    Private Function ConvertFromSoftware(ByVal strID As String, ByVal PublicKey As String) As String

        Try
            Dim returnValue As String = ""

            returnValue &= PublicKey.Chars(CInt(CInt(strID) / PublicKey.Length))
            returnValue &= PublicKey.Chars(CInt(strID) Mod PublicKey.Length)

            Return returnValue

        Catch ex As Exception
            Return ""
        End Try

    End Function

    'ID을 SoftwareID로 변환
    Public Function ConvertIDtoSoftware(ByVal strID As String) As String

        Return ConvertToSoftware(strID, PUBLICKEY_TOID)

    End Function
    Public Function ConvertKeytoSoftware(ByVal strKey As String) As String

        Return ConvertToSoftware(strKey, PUBLICKEY_TOKEY)

    End Function
    ''' <summary>
    ''' Rebuilds a number as the first position times 36 plus the second, so positions 2 and 3 give
    ''' 75. A character missing from the table counts as -1 instead of throwing; only input shorter
    ''' than two characters returns "".
    ''' </summary>
    Private Function ConvertToSoftware(ByVal buf As String, ByVal PublicKey As String) As String

        Try
            Dim returnvalue As String
            returnvalue = ((PublicKey.IndexOf(buf.Chars(0)) * PublicKey.Length) + PublicKey.IndexOf(buf.Chars(1))).ToString
            Return returnvalue
        Catch ex As Exception
            Return ""
        End Try

    End Function

    'Type을 ID로 변환
    Public Function ConvertTypetoID(ByVal strType As String) As String

        Return ConvertFromType(strType, PUBLICKEY_TOID)

    End Function
    'Type을 KEY로 변환
    Public Function ConvertTypetoKey(ByVal strType As String) As String

        Return ConvertFromType(strType, PUBLICKEY_TOKEY)

    End Function
    ''' <summary>
    ''' Finds the type letter in PUBLICKEY_TOID and returns the character at the same position of
    ''' the chosen table, so with PUBLICKEY_TOID itself "U" stays "U". A letter not found gives -1,
    ''' and the catch returns "".
    ''' </summary>
    Private Function ConvertFromType(ByVal strType As String, ByVal PublicKey As String) As String

        If strType = "" Then Return ""
        Try
            Return PublicKey(PUBLICKEY_TOID.IndexOf(strType))
        Catch ex As Exception
            Return ""
        End Try

    End Function

    'KEY을 Type으로 변환
    Public Function ConvertKeytoType(ByVal strKey As String) As String

        Return ConvertToType(strKey, PUBLICKEY_TOKEY)

    End Function
    'ID을 Type으로 변환
    Public Function ConvertIDtoType(ByVal strID As String) As String

        Return ConvertToType(strID, PUBLICKEY_TOID)

    End Function
    ''' <summary>
    ''' Inverse lookup: the character's position in the chosen table picks a letter from
    ''' PUBLICKEY_TOID. IndexOf finds an empty string at position 0, so empty input returns "A".
    ''' </summary>
    Private Function ConvertToType(ByVal buf As String, ByVal PublicKey As String) As String

        Try
            Return PUBLICKEY_TOID(PublicKey.IndexOf(buf))
        Catch ex As Exception
            Return ""
        End Try

    End Function

End Module
