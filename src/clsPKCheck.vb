' Validates a 24-character product key against a numeric product code and derives a display serial
' number from a key. CheckProductKey reads the key as four six-character groups; each group
' computes a check character from its first five characters, and the codes of those twenty
' characters must also add up to the product code. GetSerialNumber does no validation: it seeds
' Rnd from each half of the key and formats the sum behind the product code.
Option Explicit On
Option Strict On

Public Class clsPKCheck

    '------------------------------------------------
    'Check that the product key is valid.
    'Return:    TRUE if number is valid.
    '------------------------------------------------
    Public Function CheckProductKey(ByVal cProductKey As String, ByVal iProductCode As Integer) As Boolean
        Dim iKeyCharacter As Integer
        Dim bIsValid As Boolean
        Dim iCheckSum As Integer
        Dim iVersionNum As Integer

        bIsValid = False
        ' Dashes and spaces are removed and letters upper-cased before the length test, so grouped
        ' or lower-case keys count the same as a bare 24-character key.
        cProductKey = cProductKey.Replace("-", "")
        cProductKey = cProductKey.Replace(" ", "")
        cProductKey = cProductKey.ToUpper()
        If cProductKey.Length = 24 And iProductCode <> 0 Then
            Dim ixTime As Integer
            Dim ixCalc As Integer
            Dim iComparison As Integer

            iVersionNum = 0
            For ixTime = 0 To 18 Step 6
                'VB.NET can handle only Characters instead of Bytes
                'It's converted to INT in the Integer calculations
                For ixCalc = 0 To 5 'perform six steps
                    iComparison = Asc(cProductKey.Chars(ixTime + ixCalc))
                    Select Case iComparison
                        ' Only codes 50-57 ('2' to '9') and 65-90 ('A' to 'Z') pass; any other
                        ' character leaves the step loop early.
                        Case Asc("2") To Asc("9"), Asc("A") To Asc("Z")
                            Exit Select
                        Case Else 'error
                            Exit For
                    End Select
                    ' The sum covers the first five characters of every group, twenty codes in
                    ' all.
                    If ixCalc < 5 Then iVersionNum += iComparison 'for the last step don't add the version number

                    Select Case ixCalc
                        Case 0 'code character
                            iKeyCharacter = iComparison
                            Exit Select
                        Case 1 'minus num
                            iKeyCharacter -= iComparison
                            Exit Select
                        Case 2 'mult
                            iKeyCharacter = iKeyCharacter * iComparison
                            Exit Select
                        Case 3 'add num
                            iKeyCharacter += iComparison
                            Exit Select
                        Case 4 'divide
                            ' This is integer division by a character code of at least 50, so the
                            ' divisor is never zero.
                            iKeyCharacter \= iComparison
                            Exit Select
                        Case 5 'check character
                            ' The value is folded into 0..33, then 0-7 map to '2'-'9' and 8-33 map
                            ' to 'A'-'Z'. For example, -70 becomes 70, then 37, then 4, and 4 + 50
                            ' = 54, which is '6'; exactly 33 is not reduced and gives 90, 'Z'.
                            iKeyCharacter = Math.Abs(iKeyCharacter) 'absolute value
                            Do While iKeyCharacter > 33
                                iKeyCharacter -= 33
                            Loop
                            Select Case iKeyCharacter
                                Case 0 To 7    '+50
                                    iKeyCharacter += Asc("2")
                                    Exit Select
                                Case 8 To 33  '+57
                                    iKeyCharacter += Asc("9")
                                    Exit Select
                            End Select
                            If iKeyCharacter <> iComparison Then Exit For
                            Exit Select
                    End Select 'ixStep
                Next 'ixCalc
            Next 'ixTime

            ' The final test uses the last check character and code that were compared, together
            ' with the total sum.
            If (iVersionNum = iProductCode) And (iKeyCharacter = iComparison) Then bIsValid = True
        End If
        CheckProductKey = bIsValid
    End Function

    '----------------------------------------
    'Calculate the serial number implicit
    'in the product code and product key.
    'Return:    The serial number, or "(Unknown)".
    '----------------------------------------
    Public Function GetSerialNumber(ByVal iProductCode As Integer, _
                                                ByVal cProductKey As String _
                                                ) As String
        Dim iTemp As Integer
        Dim iSerialNum As Double
        Dim cSerialNum As String
        Dim cTemp As String

        cSerialNum = "(Unknown)"
        cProductKey = cProductKey.Replace("-", "")
        cProductKey = cProductKey.Replace(" ", "")
        cProductKey = cProductKey.ToUpper()
        If iProductCode > 0 And cProductKey.Length = 24 Then
            iSerialNum = 0
            For iTemp = 0 To 12 Step 12
                cTemp = ""
                For jTemp As Integer = 0 To 11
                    ' Each character's code is appended as decimal text, so "AB" contributes
                    ' "6566".
                    cTemp &= Asc(cProductKey.Substring(iTemp + jTemp, 1)).ToString()
                Next
                ' Rnd with a negative argument reseeds from that number and returns the same value
                ' in [0, 1) each time, so a key always gives the same serial.
                iSerialNum += Rnd(-CSng(cTemp))
            Next 'iTemp

            ' With fifteen decimals, 0.123456789012345 becomes "0123456789012345" once the point
            ' is removed. It then becomes "01234567-89012345", and with product code 1378 the
            ' result is "1378-01234-567-89012345".
            cSerialNum = Format(iSerialNum, "0.000000000000000")
            cSerialNum = cSerialNum.Replace(".", "")
            cSerialNum = cSerialNum.Insert(8, "-")
            cSerialNum = iProductCode.ToString() & "-" & cSerialNum.Insert(5, "-")
        End If
        GetSerialNumber = cSerialNum
    End Function

End Class
