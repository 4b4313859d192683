' Stand-in for the barcode font vendor's encoder functions (IDAutomation_Uni_*, Code93, Code39Mod43): each turns data into the text a barcode font draws.
'
' The text this stand-in gives (its own mapping of symbols to printable characters):
'   Code 39 / LOGMARS: "*" start and stop round the data characters themselves (0-9 A-Z - . space $ / + %), the mod-43 check before the stop.
'   Codabar:  start letter (A-D), data (0-9 - $ : / . +), stop letter (A-D).
'   MSI:      "(" digits, the mod-10 check digit(s), ")".
'   Code 93:  "(" data, check C, check K, ")"; values 0-42 are their own characters, the shift values 43-46 ($) (%) (/) (+) are ! " # &.
'   Code 128 and UCC/EAN-128: one character a symbol value v: 0 -> ChrW(194), 1-94 -> ChrW(v + 32), 95-106 -> ChrW(v + 100)
'             (start A/B/C = ChrW(203)/ChrW(204)/ChrW(205), FNC1 = ChrW(202), stop = ChrW(206)).
'   Interleaved 2 of 5: ChrW(203) start, one character a digit pair p: 0-93 -> ChrW(p + 33), 94-99 -> ChrW(p + 103), ChrW(204) stop.
'   Postnet / Planet: the bars themselves, "|" a full bar and "." a half bar, with a full frame bar at each end.
'   OneCode: see IDAutomation_Uni_OneCode.
' Characters a symbology cannot carry are left out. N_Dimension (the wide-to-narrow bar ratio) is the font's business: the text does not depend on it.
Public Module Barcodes

    Private Const Digits As String = "0123456789"
    Private Const C39Set As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%"
    Private Const C93Set As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. $/+%!""#&"

    ' The characters of s that are in allowed.
    Private Function Keep(ByVal s As String, ByVal allowed As String) As String
        Dim r As String = ""
        For Each ch As Char In If(s, "")
            If allowed.IndexOf(ch) >= 0 Then r &= ch
        Next
        Return r
    End Function

    Public Function IDAutomation_Uni_C39(ByVal DataToEncode As String, Optional ByVal N_Dimension As Double = 2, Optional ByVal IncludeCheckDigit As Boolean = False) As String
        Dim d As String = Keep(UCase(DataToEncode), C39Set)
        If IncludeCheckDigit Then
            Dim sum As Integer = 0
            For Each ch As Char In d : sum += C39Set.IndexOf(ch) : Next
            d &= C39Set.Chars(sum Mod 43)
        End If
        Return "*" & d & "*"
    End Function

    ' LOGMARS: Code 39 with its mod-43 check character.
    Public Function Code39Mod43(ByVal DataToEncode As String, Optional ByVal N_Dimension As Double = 0) As String
        Return IDAutomation_Uni_C39(DataToEncode, N_Dimension, True)
    End Function

    Public Function IDAutomation_Uni_Codabar(ByVal DataToEncode As String, Optional ByVal N_Dimension As Double = 2, Optional ByVal StartChar As String = "A", Optional ByVal StopChar As String = "B") As String
        Dim st As String = UCase(Left(StartChar & "A", 1)), sp As String = UCase(Left(StopChar & "B", 1))
        If "ABCD".IndexOf(st) < 0 Then st = "A"
        If "ABCD".IndexOf(sp) < 0 Then sp = "B"
        Return st & Keep(DataToEncode, "0123456789-$:/.+") & sp
    End Function

    ' MSI mod 10: every other digit from the rightmost is doubled; the check digit brings the sum of the digits to a multiple of 10.
    Private Function MsiMod10(ByVal d As String) As Char
        Dim sum As Integer = 0
        For i As Integer = 0 To d.Length - 1
            Dim v As Integer = AscW(d.Chars(d.Length - 1 - i)) - 48
            sum += If(i Mod 2 = 0, (2 * v) \ 10 + (2 * v) Mod 10, v)
        Next
        Return ChrW(48 + (10 - sum Mod 10) Mod 10)
    End Function

    ' SecondMod10: a second mod-10 digit over the data and the first (MSI mod 10/10).
    Public Function IDAutomation_Uni_MSI(ByVal DataToEncode As String, Optional ByVal SecondMod10 As Boolean = False, Optional ByVal IncludeCheckDigit As Boolean = True) As String
        Dim d As String = Keep(DataToEncode, Digits)
        If IncludeCheckDigit Then
            d &= MsiMod10(d)
            If SecondMod10 Then d &= MsiMod10(d)
        End If
        Return "(" & d & ")"
    End Function

    ' Code 93 check: values weighted 1, 2, ... maxW, 1, ... from the rightmost, sum mod 47.
    Private Function Mod47(ByVal d As String, ByVal maxW As Integer) As Char
        Dim sum As Integer = 0
        For i As Integer = 0 To d.Length - 1
            sum += (i Mod maxW + 1) * C93Set.IndexOf(d.Chars(d.Length - 1 - i))
        Next
        Return C93Set.Chars(sum Mod 47)
    End Function

    Public Function Code93(ByVal DataToEncode As String) As String
        Dim d As String = Keep(UCase(DataToEncode), C39Set)
        d &= Mod47(d, 20)
        d &= Mod47(d, 15)
        Return "(" & d & ")"
    End Function

    ' Start value, data values, then the mod-103 check (start + sum of position * value) and the stop, as font characters.
    Private Function C128Text(ByVal v As List(Of Integer)) As String
        Dim sum As Integer = v(0)
        For i As Integer = 1 To v.Count - 1 : sum += i * v(i) : Next
        v.Add(sum Mod 103) : v.Add(106)
        Dim r As String = ""
        For Each x As Integer In v
            r &= If(x = 0, ChrW(194), ChrW(If(x < 95, x + 32, x + 100)))
        Next
        Return r
    End Function

    Public Function IDAutomation_Uni_C128a(ByVal DataToEncode As String) As String
        Dim v As New List(Of Integer) From {103}
        For Each ch As Char In If(DataToEncode, "")
            Dim c As Integer = AscW(ch)
            If c < 32 Then
                v.Add(c + 64)
            ElseIf c < 96 Then
                v.Add(c - 32)
            End If
        Next
        Return C128Text(v)
    End Function

    Public Function IDAutomation_Uni_C128b(ByVal DataToEncode As String) As String
        Dim v As New List(Of Integer) From {104}
        For Each ch As Char In If(DataToEncode, "")
            If AscW(ch) >= 32 AndAlso AscW(ch) < 128 Then v.Add(AscW(ch) - 32)
        Next
        Return C128Text(v)
    End Function

    ' Digit pairs; an odd count gets a leading 0.
    Public Function IDAutomation_Uni_C128c(ByVal DataToEncode As String) As String
        Dim d As String = Keep(DataToEncode, Digits)
        If d.Length Mod 2 = 1 Then d = "0" & d
        Dim v As New List(Of Integer) From {105}
        For i As Integer = 0 To d.Length - 2 Step 2 : v.Add(CInt(d.Substring(i, 2))) : Next
        Return C128Text(v)
    End Function

    ' Any Code 128 data: set C for a run of four or more digits (two or more while in C), set A for control characters, else set B.
    ' UccEan puts FNC1 after the start (UCC/EAN-128).
    Public Function IDAutomation_Uni_C128(ByVal DataToEncode As String, Optional ByVal UccEan As Boolean = False) As String
        Dim d As String = If(DataToEncode, "")
        Dim v As New List(Of Integer), cur As Char = " "c, i As Integer = 0
        While i < d.Length
            Dim run As Integer = 0
            While i + run < d.Length AndAlso Digits.IndexOf(d.Chars(i + run)) >= 0 : run += 1 : End While
            Dim c As Integer = AscW(d.Chars(i))
            Dim want As Char = If(run >= 4 OrElse (cur = "C"c AndAlso run >= 2), "C"c, If(c < 32 OrElse (cur = "A"c AndAlso c < 96), "A"c, "B"c))
            If c > 127 Then i += 1 : Continue While
            If want <> cur Then
                If cur = " "c Then
                    v.Add(AscW(want) - AscW("A"c) + 103)
                    If UccEan Then v.Add(102)
                Else
                    v.Add(If(want = "A"c, 101, If(want = "B"c, 100, 99)))
                End If
                cur = want
            End If
            If want = "C"c Then
                v.Add(CInt(d.Substring(i, 2))) : i += 2
            Else
                v.Add(If(c < 32, c + 64, c - 32)) : i += 1
            End If
        End While
        If v.Count = 0 Then
            v.Add(104)
            If UccEan Then v.Add(102)
        End If
        Return C128Text(v)
    End Function

    ' GS1 data: the parentheses round the application identifiers are for people and are not encoded.
    Public Function IDAutomation_Uni_UCC128(ByVal DataToEncode As String) As String
        Return IDAutomation_Uni_C128(Replace(Replace(If(DataToEncode, ""), "(", ""), ")", ""), True)
    End Function

    ' Check digit: weights 3, 1, 3, ... from the rightmost digit; it brings the weighted sum to a multiple of 10.
    Public Function IDAutomation_Uni_I2of5(ByVal DataToEncode As String, Optional ByVal N_Dimension As Double = 0, Optional ByVal IncludeCheckDigit As Boolean = False) As String
        Dim d As String = Keep(DataToEncode, Digits)
        If IncludeCheckDigit Then
            Dim sum As Integer = 0
            For i As Integer = 0 To d.Length - 1
                sum += (AscW(d.Chars(d.Length - 1 - i)) - 48) * If(i Mod 2 = 0, 3, 1)
            Next
            d &= ChrW(48 + (10 - sum Mod 10) Mod 10)
        End If
        If d.Length Mod 2 = 1 Then d = "0" & d
        Dim r As String = ChrW(203)
        For i As Integer = 0 To d.Length - 2 Step 2
            Dim p As Integer = CInt(d.Substring(i, 2))
            r &= ChrW(If(p < 94, p + 33, p + 103))
        Next
        Return r & ChrW(204)
    End Function

    ' Postnet: each digit is five bars, two full, with weights 7 4 2 1 0 (0 is written 7 + 4); the check digit brings the sum of
    ' the digits to a multiple of 10. Planet uses the same weights with the full and half bars swapped.
    Private Function PostalBars(ByVal DataToEncode As String, ByVal IncludeCheckDigit As Boolean, ByVal planet As Boolean) As String
        Dim d As String = Keep(DataToEncode, Digits)
        Dim sum As Integer = 0
        For Each ch As Char In d : sum += AscW(ch) - 48 : Next
        If IncludeCheckDigit Then d &= ChrW(48 + (10 - sum Mod 10) Mod 10)
        Dim r As String = "|"
        For Each ch As Char In d
            Dim rest As Integer = If(ch = "0"c, 11, AscW(ch) - 48), full As Integer = 0
            For Each w As Integer In {7, 4, 2, 1, 0}
                Dim isFull As Boolean = w <= rest AndAlso full < 2
                If isFull Then rest -= w : full += 1
                r &= If(isFull Xor planet, "|", ".")
            Next
        Next
        Return r & "|"
    End Function

    Public Function IDAutomation_Uni_Postnet(ByVal DataToEncode As String, Optional ByVal IncludeCheckDigit As Boolean = True) As String
        Return PostalBars(DataToEncode, IncludeCheckDigit, False)
    End Function

    Public Function IDAutomation_Uni_Planet(ByVal DataToEncode As String, Optional ByVal IncludeCheckDigit As Boolean = True) As String
        Return PostalBars(DataToEncode, IncludeCheckDigit, True)
    End Function

    ' b = b * m + a on a big-endian byte number.
    Private Sub MulAdd(ByVal b() As Byte, ByVal m As Long, ByVal a As Long)
        For i As Integer = b.Length - 1 To 0 Step -1
            Dim t As Long = b(i) * m + a
            b(i) = CByte(t And 255) : a = t >> 8
        Next
    End Sub

    ' USPS Intelligent Mail (OneCode): a 20-digit tracking code (barcode ID, whose second digit is 0-4, service type, mailer ID,
    ' serial) and a routing code of 0, 5, 9 or 11 digits; spaces and dashes between them are allowed. NOT A FULL ENCODER: this
    ' stand-in checks the fields, builds the 102-bit binary value and its 11-bit CRC frame check sequence (generator 0xF35), but
    ' does not turn them into the 65 four-state bars (that needs the specification's codeword, character and bar tables, not
    ' carried here). It returns "tracking-routing:FCS" (FCS as three hex digits), or "" when the data is not valid.
    Public Function IDAutomation_Uni_OneCode(ByVal DataToEncode As String) As String
        Dim d As String = Replace(Replace(If(DataToEncode, ""), " ", ""), "-", "")
        If d Is Nothing OrElse Keep(d, Digits) <> d OrElse Array.IndexOf({20, 25, 29, 31}, d.Length) < 0 OrElse d.Chars(1) > "4"c Then Return ""
        Dim tracking As String = d.Substring(0, 20), routing As String = d.Substring(20)
        Dim b(12) As Byte
        Select Case routing.Length
            Case 5 : MulAdd(b, 1, CLng(routing) + 1)
            Case 9 : MulAdd(b, 1, CLng(routing) + 100001)
            Case 11 : MulAdd(b, 1, CLng(routing) + 1000100001)
        End Select
        MulAdd(b, 10, AscW(tracking.Chars(0)) - 48)
        MulAdd(b, 5, AscW(tracking.Chars(1)) - 48)
        For i As Integer = 2 To 19 : MulAdd(b, 10, AscW(tracking.Chars(i)) - 48) : Next
        Dim fcs As Integer = &H7FF
        For i As Integer = 0 To 12
            Dim data As Integer = CInt(b(i)) << If(i = 0, 5, 3)
            For bit As Integer = If(i = 0, 2, 0) To 7
                fcs = If(((fcs Xor data) And &H400) <> 0, (fcs << 1) Xor &HF35, fcs << 1) And &H7FF
                data <<= 1
            Next
        Next
        Return tracking & If(routing = "", "", "-" & routing) & ":" & Hex(fcs).PadLeft(3, "0"c)
    End Function

End Module
