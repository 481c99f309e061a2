''' <summary>
''' Generates a 30-character key of alternating digits and capital letters and derives a numeric
''' serial from a key, which Register compares with a supplied serial for exact equality. Serial and
''' Key return an empty string when an exception occurs instead of raising it.
''' </summary>
Public Class clsRegister

    Public Function Register(ByVal strKey As String, ByVal strSerial As String) As Boolean
        Dim strNewSerial As String

        strNewSerial = Serial(strKey)
        If strNewSerial = strSerial Then Return True
        Return False
    End Function

    Public Function Serial(ByVal strKey As String) As String
        Dim strNewSerial As String
        Dim strNewLetter As String
        Dim strNewNumber As String
        Dim lInt1 As Integer
        Dim lInt2 As Integer
        Dim lInt3 As Integer
        Dim lInt4 As Integer

        strNewSerial = ""
        strNewLetter = ""
        strNewNumber = ""

        Try

            ' Digit and letter are not cleared between positions, so from the second character on
            ' each position appends one value: 1A2B gives 33, then (65+2)/2 = 33.5 rounded to even
            ' as 34, then (66+2)/2 = 34, so 333434.
            For lInt1 = 1 To strKey.Length
                If lInt1 Mod 2 = 1 Then
                    strNewNumber = Mid(strKey, lInt1, 1)
                Else
                    strNewLetter = Mid(strKey, lInt1, 1)
                End If
                If strNewNumber <> "" AndAlso strNewLetter <> "" Then
                    lInt2 = CInt(Asc(strNewLetter))
                    ' A non-digit at an odd position makes CInt throw, and the Catch returns an
                    ' empty serial.
                    lInt3 = CInt(strNewNumber)
                    lInt4 = CInt((lInt2 + lInt3) / 2)
                    strNewSerial = strNewSerial & lInt4.ToString
                End If
            Next

            Return strNewSerial

        Catch ex As Exception
            Return ""
        End Try

    End Function

    Public Function Key() As String
        Dim strNewKey As String
        Dim oRandom As New Random
        Dim strNumbers() As String
        Dim lInt1 As Integer
        Dim lInt2 As Integer
        Dim lInt3 As Integer

        strNewKey = ""

        Try
            strNumbers = New String() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "0"}

            For lInt1 = 1 To 30
                If lInt1 Mod 2 = 1 Then
                    ' Random.Next excludes its upper bound, so the index runs 0 to 8 and letters
                    ' come from codes 65 to 89.
                    lInt2 = oRandom.Next(0, strNumbers.Length - 1)
                    strNewKey = strNewKey & strNumbers(lInt2)
                Else
                    lInt3 = oRandom.Next(65, 90)
                    strNewKey = strNewKey & Chr(lInt3)
                End If
            Next

            Return strNewKey

        Catch ex As Exception
            Return ""
        End Try

    End Function

End Class
