''' <summary>
''' Derives numeric registration codes from text and from digit strings, mixing in _program.P.klic
''' and _program.P.id_programu. md5 reverses the text, turns its characters into two-digit codes
''' through abeceda, optionally multiplies by klic, and fixes the result to seven digits with
''' reg_zklat before prefixing id_programu. an and anr sum selected digits of a code multiplied by
''' klic and combine that sum with id_programu into a ten-character string. coding_id rewrites
''' digits as letters, and reg_rand draws a random number that avoids two given values.
''' </summary>
Module Registrace
    Public Enum typ_kodu
        nic
        reg_cislo
    End Enum
    Private pole As Hashtable = New Hashtable()
    Public Function md5(ByVal str As String, ByVal typ As typ_kodu)
        Dim kod As String = ""
        str.Replace(".", "")
        str.Replace("-", "")
        str.Replace("_", "")
        str.Replace(",", "")
        str.Replace("=", "")
        str.Replace(":", "")
        str.Replace("/", "")
        str.Replace("\", "")
        str.Replace("<", "")
        str.Replace(">", "")
        str.Replace("?", "")
        str.Replace("!", "")
        str.Replace("(", "")
        str.Replace(")", "")
        str.Replace("[", "")
        str.Replace("]", "")
        str.Replace("{", "")
        str.Replace("}", "")
        ' Spaces are stripped and the text is reversed, so the digit string is built from the end
        ' of the input towards its start.
        Dim n As String = StrReverse(str).Replace(" ", "")
        For i As Integer = 1 To n.Length - 1
            kod &= abeceda(n.Substring(i, 1))
        Next
        If typ = typ_kodu.reg_cislo Then
            ' For registration numbers the first seven digits are multiplied by klic through
            ' implicit string-to-number conversion; the product becomes a string again and is cut
            ' back to seven digits on the next line.
            kod = reg_zklat(kod, 7) * _program.P.klic
        End If
        kod = reg_zklat(kod, 7)
        ' Passing through Decimal drops leading zeros, so "0123000" becomes "123000". Empty input
        ' gives "0000000" and then "0", so the result is id_programu followed by "0".
        kod = CDec(kod)
        Return _program.P.id_programu & kod
    End Function

    ''' <summary>
    ''' Forces a string to exactly pocet characters: "123" with 7 becomes "1230000", and "123456789"
    ''' becomes "1234567".
    ''' </summary>
    Private Function reg_zklat(ByVal str As String, ByVal pocet As Integer)
        If str.Length < pocet Then
            str = str.PadRight(pocet, "0"c)
        Else
            str = Mid(str, 1, pocet)
        End If
        Return str
    End Function
    ''' <summary>
    ''' Maps a single character to a fixed two-digit string. Any character not listed, such as
    ''' punctuation or symbols, falls to Case Else and yields "99", so every character read
    ''' contributes exactly two digits.
    ''' </summary>
    Private Function abeceda(ByVal str As String)
        Select Case str
            Case "á" : Return "03"
            Case "b" : Return "36"
            Case "c" : Return "82"
            Case "č" : Return "28"
            Case "d" : Return "02"
            Case "ď" : Return "90"
            Case "e" : Return "45"
            Case "é" : Return "72"
            Case "ě" : Return "19"
            Case "f" : Return "50"
            Case "g" : Return "59"
            Case "h" : Return "92"
            Case "c" : Return "85"
            Case "h" : Return "12"
            Case "i" : Return "68"
            Case "í" : Return "79"
            Case "j" : Return "78"
            Case "k" : Return "38"
            Case "l" : Return "69"
            Case "m" : Return "80"
            Case "n" : Return "21"
            Case "ň" : Return "60"
            Case "o" : Return "48"
            Case "ó" : Return "65"
            Case "p" : Return "81"
            Case "q" : Return "17"
            Case "r" : Return "04"
            Case "ř" : Return "43"
            Case "s" : Return "15"
            Case "š" : Return "27"
            Case "t" : Return "11"
            Case "ť" : Return "14"
            Case "u" : Return "24"
            Case "ú" : Return "71"
            Case "ů" : Return "64"
            Case "v" : Return "86"
            Case "w" : Return "07"
            Case "x" : Return "10"
            Case "y" : Return "08"
            Case "ý" : Return "20"
            Case "z" : Return "87"
            Case "ž" : Return "47"
            Case "A" : Return "66"
            Case "Á" : Return "23"
            Case "B" : Return "96"
            Case "C" : Return "42"
            Case "Č" : Return "61"
            Case "D" : Return "91"
            Case "Ď" : Return "09"
            Case "E" : Return "57"
            Case "É" : Return "22"
            Case "Ě" : Return "26"
            Case "F" : Return "55"
            Case "G" : Return "77"
            Case "H" : Return "88"
            Case "C" : Return "29"
            Case "H" : Return "62"
            Case "I" : Return "46"
            Case "Í" : Return "84"
            Case "J" : Return "25"
            Case "K" : Return "41"
            Case "L" : Return "56"
            Case "M" : Return "35"
            Case "N" : Return "63"
            Case "Ň" : Return "51"
            Case "O" : Return "76"
            Case "Ó" : Return "16"
            Case "P" : Return "34"
            Case "Q" : Return "31"
            Case "R" : Return "83"
            Case "Ř" : Return "73"
            Case "S" : Return "54"
            Case "Š" : Return "44"
            Case "T" : Return "05"
            Case "Ť" : Return "58"
            Case "U" : Return "01"
            Case "Ú" : Return "49"
            Case "Ů" : Return "67"
            Case "V" : Return "33"
            Case "W" : Return "06"
            Case "X" : Return "37"
            Case "Y" : Return "53"
            Case "Ý" : Return "93"
            Case "Z" : Return "89"
            Case "Ž" : Return "40"
            Case "0" : Return "39"
            Case "1" : Return "70"
            Case "2" : Return "94"
            Case "3" : Return "52"
            Case "4" : Return "95"
            Case "5" : Return "30"
            Case "6" : Return "32"
            Case "7" : Return "18"
            Case "8" : Return "75"
            Case "9" : Return "13"
            Case Else : Return "99"
        End Select
    End Function

    Public Function coding_id(ByVal str As String)
        Dim newStr As String = ""
        Dim mid1 As String
        ' Each digit becomes one letter and every other character is dropped, so "1a02" becomes
        ' "hmu".
        For i As UInt16 = 1 To str.Length
            mid1 = Mid(str, i, 1)
            If mid1 = "1" Then
                newStr &= "h"
            ElseIf mid1 = "2" Then
                newStr &= "u"
            ElseIf mid1 = "3" Then
                newStr &= "d"
            ElseIf mid1 = "4" Then
                newStr &= "f"
            ElseIf mid1 = "5" Then
                newStr &= "u"
            ElseIf mid1 = "6" Then
                newStr &= "i"
            ElseIf mid1 = "7" Then
                newStr &= "l"
            ElseIf mid1 = "8" Then
                newStr &= "k"
            ElseIf mid1 = "9" Then
                newStr &= "o"
            ElseIf mid1 = "0" Then
                newStr &= "m"
            End If
        Next
        Return newStr
    End Function
    Public Function reg_rand(ByVal bez_1 As Integer, ByVal bez_2 As Integer) As Integer
        ' Rnd is in [0, 1), so the scaled value lies in [1, 101) and CInt rounds it to a whole
        ' number from 1 to 101. The loop redraws until the number differs from both bez_1 and
        ' bez_2.
        Dim num As Integer = CInt(Rnd() * 100 + 1)
        Do While num = bez_1 Or num = bez_2
            num = CInt(Rnd() * 100 + 1)
        Loop
        Return num
    End Function
    Public Function an(ByVal str As String) As String
        Dim sum As Integer = 0
        ' Only the even positions 4, 6, 8 and 10 are used. Each of these must hold a digit, or
        ' CInt fails, so str needs at least ten characters.
        For i As UInt16 = 4 To 10
            If i Mod 2 = 0 Then
                sum += CInt(Mid(str, i, 1)) * _program.P.klic
            End If
        Next
        ' The sum is widened to Long before being multiplied by id_programu. The digits of the
        ' product are reversed, then padded or cut to ten characters.
        Dim hh As String = StrReverse(CLng(sum) * _program.P.id_programu)
        Return reg_zklat(hh, 10)
    End Function
    Public Function anr(ByVal str As String) As String
        Dim sum As Integer = 0
        ' Unlike an, this starts at position 1, so five digits (positions 2, 4, 6, 8 and 10) enter
        ' the sum.
        For i As UInt16 = 1 To 10
            If i Mod 2 = 0 Then
                sum += CInt(Mid(str, i, 1)) * _program.P.klic
            End If
        Next
        ' Here id_programu is reversed before the multiplication, and the numeric product is
        ' turned back into a string for reg_zklat.
        Dim hh As String = sum * StrReverse(_program.P.id_programu)
        Return reg_zklat(hh, 10)
    End Function
End Module
