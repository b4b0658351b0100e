Option Explicit

Module modLicenseCalc

    ''' <summary>
    ''' Largest license count that DecodeLicenseCount accepts.
    ''' </summary>
    Public Const LIC_COUNTMAX As Integer = 255

    ' Bit-Mask for 32 bit
    Public Const Mask32 As Long = &HFFFFFFFFL

    ''' <summary>
    ''' Character-code sum and the XOR mask derived from it; BasisKey sets both, and
    ''' EncodeLicenseCount and DecodeLicenseCount read them, so BasisKey must run first for the same
    ''' owner.
    ''' </summary>
    Dim mlQuersumme As Long
    Dim lXOR As Long

    Friend mLicensedOwner As String
    Friend mLicenseCount As Integer
    Friend mChancesLeft As Integer = 3
    ''' <summary>
    ''' Cleared by the UDP timer check when more concurrent users are seen than mLicenseCount
    ''' allows.
    ''' </summary>
    Friend IsLicensed As Boolean = False

    ''' <summary>
    ''' Returns the sum, over the owner's characters, of each character code times the table entry
    ''' at its 1-based position, so entry 0 is never used. As a side effect it sums the character
    ''' codes into mlQuersumme and builds lXOR from that sum.
    ''' </summary>
    Public Function BasisKey(ByVal sLicenseOwner As String) As Long

        Dim ii As Long
        Dim lPasskey As Long
        Dim iBasisKey() As Int32
        Dim CH1 As Char
        Dim lLenKeyString As Integer

        ' Placeholder values for the basis key table
        ReDim iBasisKey(99)
        iBasisKey(0) = 0
        iBasisKey(1) = 0
        iBasisKey(2) = 0
        iBasisKey(3) = 0
        iBasisKey(4) = 0
        iBasisKey(5) = 0
        iBasisKey(6) = 0
        iBasisKey(7) = 0
        iBasisKey(8) = 0
        iBasisKey(9) = 0
        iBasisKey(10) = 0
        iBasisKey(11) = 0
        iBasisKey(12) = 0
        iBasisKey(13) = 0
        iBasisKey(14) = 0
        iBasisKey(15) = 0
        iBasisKey(16) = 0
        iBasisKey(17) = 0
        iBasisKey(18) = 0
        iBasisKey(19) = 0
        iBasisKey(20) = 0
        iBasisKey(21) = 0
        iBasisKey(22) = 0
        iBasisKey(23) = 0
        iBasisKey(24) = 0
        iBasisKey(25) = 0
        iBasisKey(26) = 0
        iBasisKey(27) = 0
        iBasisKey(28) = 0
        iBasisKey(29) = 0
        iBasisKey(30) = 0
        iBasisKey(31) = 0
        iBasisKey(32) = 0
        iBasisKey(33) = 0
        iBasisKey(34) = 0
        iBasisKey(35) = 0
        iBasisKey(36) = 0
        iBasisKey(37) = 0
        iBasisKey(38) = 0
        iBasisKey(39) = 0
        iBasisKey(40) = 0
        iBasisKey(41) = 0
        iBasisKey(42) = 0
        iBasisKey(43) = 0
        iBasisKey(44) = 0
        iBasisKey(45) = 0
        iBasisKey(46) = 0
        iBasisKey(47) = 0
        iBasisKey(48) = 0
        iBasisKey(49) = 0
        iBasisKey(50) = 0
        iBasisKey(51) = 0
        iBasisKey(52) = 0
        iBasisKey(53) = 0
        iBasisKey(54) = 0
        iBasisKey(55) = 0
        iBasisKey(56) = 0
        iBasisKey(57) = 0
        iBasisKey(58) = 0
        iBasisKey(59) = 0
        iBasisKey(60) = 0
        iBasisKey(61) = 0
        iBasisKey(62) = 0
        iBasisKey(63) = 0
        iBasisKey(64) = 0
        iBasisKey(65) = 0
        iBasisKey(66) = 0
        iBasisKey(67) = 0
        iBasisKey(68) = 0
        iBasisKey(69) = 0
        iBasisKey(70) = 0
        iBasisKey(71) = 0
        iBasisKey(72) = 0
        iBasisKey(73) = 0
        iBasisKey(74) = 0
        iBasisKey(75) = 0
        iBasisKey(76) = 0
        iBasisKey(77) = 0
        iBasisKey(78) = 0
        iBasisKey(79) = 0
        iBasisKey(80) = 0
        iBasisKey(81) = 0
        iBasisKey(82) = 0
        iBasisKey(83) = 0
        iBasisKey(84) = 0
        iBasisKey(85) = 0
        iBasisKey(86) = 0
        iBasisKey(87) = 0
        iBasisKey(88) = 0
        iBasisKey(89) = 0
        iBasisKey(90) = 0
        iBasisKey(91) = 0
        iBasisKey(92) = 0
        iBasisKey(93) = 0
        iBasisKey(94) = 0
        iBasisKey(95) = 0
        iBasisKey(96) = 0
        iBasisKey(97) = 0
        iBasisKey(98) = 0
        iBasisKey(99) = 0

        mlQuersumme = 0

        'cut the owner name to fit in iBasisKey
        lLenKeyString = sLicenseOwner.Length
        If lLenKeyString > iBasisKey.Length Then
            lLenKeyString = iBasisKey.Length
        End If

        For ii = 1 To lLenKeyString

            CH1 = sLicenseOwner.Chars(ii - 1)
            ' Convert.ToInt16 throws OverflowException for a character code above 32767.
            lPasskey = lPasskey + CLng(iBasisKey(ii)) * Convert.ToInt16(CH1)
            mlQuersumme = mlQuersumme + Convert.ToInt16(CH1)
        Next ii

        mlQuersumme = (mlQuersumme And &H7FFF&)
        ' Example: owner "AB" gives 65 + 66 = 131, which the 15-bit mask keeps, and lXOR = 131 +
        ' 131 * 65536 = 8585347; the 30-bit mask leaves that product unchanged because it is below
        ' 2^30.
        lXOR = mlQuersumme + (((&H10000 * mlQuersumme) And &H3FFFFFFF))

        Return lPasskey

    End Function

    '-> convert lCount
    Private Function EncodeLicenseCount(ByVal lCount As Integer) As Integer

        ' Xor binds more loosely than *, so the product is formed first: count 2 for owner "AB"
        ' gives 131 * 2 * 100 = 26200, which is then XORed with lXOR.
        EncodeLicenseCount = CInt(mlQuersumme * lCount * 100 Xor lXOR)

    End Function

    ' Calculates the license count for lKey.
    Private Function DecodeLicenseCount(ByVal lKey As Long) As Integer

        Dim decodedCount As Single

        ' Reverses the encoding: undo the XOR, then divide by mlQuersumme and by 100. Only a whole
        ' result from 1 to LIC_COUNTMAX is accepted; anything else yields 0.
        decodedCount = (lKey Xor lXOR) / mlQuersumme / 100
        If Int(decodedCount) = decodedCount And decodedCount <= LIC_COUNTMAX And decodedCount > 0 Then
            DecodeLicenseCount = decodedCount
        Else
            DecodeLicenseCount = 0
        End If

    End Function

    ''' <summary>
    ''' The key is the owner's passkey plus the encoded count; CalcLicenseCount reverses this when
    ''' given the same owner name.
    ''' </summary>
    Public Function CalcKey(ByVal sLicenseOwner As String, ByVal lLicenseCount As Integer) As Integer
        'Encoded by program, sent to user

        Dim lPasskey As Long
        Dim lEncodedCount As Long

        lPasskey = BasisKey(sLicenseOwner)
        lEncodedCount = EncodeLicenseCount(lLicenseCount)
        CalcKey = lPasskey + lEncodedCount
    End Function

    Public Function CalcLicenseCount(ByVal sLicenseOwner As String, ByVal lKey As Long) As Integer
        'Decodes the number of licenses the user has purchased

        Dim lPasskey As Long
        Dim lEncodedCount As Long

        lPasskey = BasisKey(sLicenseOwner)
        ' Subtracting the passkey recovers the encoded count; the 32-bit mask turns a negative
        ' difference into its unsigned 32-bit form.
        lEncodedCount = (lKey - lPasskey) And Mask32
        CalcLicenseCount = DecodeLicenseCount(lEncodedCount)
    End Function

    ''' <summary>
    ''' Parses a key written as two decimal numbers joined by a dash: "12-34" gives 12 * 65536 + 34
    ''' = 786466. Any other number of parts returns 0, and a non-numeric part makes CInt throw.
    ''' </summary>
    Public Function UnformatKey(ByVal Key As String) As Long
        Dim Parts() As String
        Parts = Split(Key, "-")
        If Parts.Length <> 2 Then Return 0

        Dim Low As Integer = CInt(Parts(0))
        Dim High As Integer = CInt(Parts(1))

        UnformatKey = (Low * 65536L) + High
        UnformatKey = UnformatKey And &HFFFFFFFF
    End Function


End Module
