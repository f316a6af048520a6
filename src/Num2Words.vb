''' <summary>
''' Spells a number as Romanian words, all joined with no spaces. GetAllLitera splits the value into
''' three-digit groups for trillions, billions, millions, thousands and the rest. It writes a count
''' of 1 or 2 of each scale word directly, and hands every other group to GetLitera along with its
''' scale word. GetLitera spells a 0–999 group from its hundreds, tens and units, and GetDigit
''' supplies single digits in one of two forms chosen by a flag.
''' </summary>
Module Num2Words
    Public Function GetAllLitera(ByVal pNr As Double) As String
        ' With On Error Resume Next, a statement that raises an error is skipped and the text
        ' built so far is still returned.
        On Error Resume Next
        GetAllLitera = ""
        Dim Trilioane As Double
        Dim Miliarde As Double
        Dim Milioane As Double
        Dim Mii As Double
        Dim Sute As Double

        ' Zero and negative values return "zero". Each step divides by the scale, truncates with
        ' Int and subtracts, so 2005021 gives Milioane 2, Mii 5, Sute 21.
        If pNr > 0 Then
            Trilioane = Int(pNr / 1000000000000.0)
            pNr -= Trilioane * 1000000000000.0
            Miliarde = Int(pNr / 1000000000.0)
            pNr -= Miliarde * 1000000000.0
            Milioane = Int(pNr / 1000000.0)
            pNr -= Milioane * 1000000.0
            Mii = Int(pNr / 1000.0)
            pNr -= Mii * 1000.0
            ' Sute keeps any fractional part, and Int drops it below, so 12.7 is spelled as
            ' twelve.
            Sute = pNr
            If Trilioane = 1 Then
                GetAllLitera += "untrilion"
            ElseIf Trilioane = 2 Then
                GetAllLitera += "douătrilione"
            ElseIf Trilioane > 2 Then
                GetAllLitera += GetLitera(Int(Trilioane), "trilioane")
            End If

            If Miliarde = 1 Then
                GetAllLitera += "unmiliard"
            ElseIf Miliarde = 2 Then
                GetAllLitera += "douămiliarde"
            ElseIf Miliarde > 2 Then
                GetAllLitera += GetLitera(Int(Miliarde), "miliarde")
            End If
            If Milioane = 1 Then
                GetAllLitera += "unmilion"
            ElseIf Milioane = 2 Then
                GetAllLitera += "douămilione"
            ElseIf Milioane > 2 Then
                GetAllLitera += GetLitera(Int(Milioane), "milioane")
            End If

            If Mii = 1 Then
                GetAllLitera += "unamie"
            ElseIf Mii = 2 Then
                GetAllLitera += "douămii"
            ElseIf Mii > 1 Then
                GetAllLitera += GetLitera(Int(Mii), "mii")
            End If

            ' For 2005021 this appends "douăzecișiunu" after "douămilione" and "cincimii", giving
            ' "douămilionecincimiidouăzecișiunu".
            GetAllLitera += GetLitera(Int(Sute), "")
        Else
            GetAllLitera = "zero"
        End If

    End Function
    ''' <summary>
    ''' tip True gives "", "unu" and "doi" for 0 to 2, and False gives "zero", "una" and "două".
    ''' Digits 3 to 9 are the same either way, and any other value gives "".
    ''' </summary>
    Public Function GetDigit(ByVal i As Byte, ByVal tip As Boolean) As String
        Dim werr As String = ""
        'numere intregi
        If tip Then
            Select Case i
                Case 0
                    werr = ""
                Case 1
                    werr = "unu"
                Case 2
                    werr = "doi"
            End Select
        Else
            Select Case i
                Case 0
                    werr = "zero"
                Case 1
                    werr = "una"
                Case 2
                    werr = "două"
            End Select
        End If
        Select Case i
            Case 3
                werr = "trei"
            Case 4
                werr = "patru"
            Case 5
                werr = "cinci"
            Case 6
                werr = "șase"
            Case 7
                werr = "șapte"
            Case 8
                werr = "opt"
            Case 9
                werr = "nouă"
        End Select
        Return werr
    End Function

    ''' <summary>
    ''' mesaj is always appended, so a zero group yields mesaj alone.
    ''' </summary>
    Public Function GetLitera(ByVal pNr As Integer, ByVal mesaj As String) As String
        Dim werr As String = ""
        ' Int truncates each Double division, so 345 splits into sute 3, zeci 4, unit 5.
        If pNr > 0 Then
            ' sute
            Dim sute As Byte = Int(pNr / 100)
            pNr = pNr - sute * 100
            Dim zeci As Byte = Int(pNr / 10)
            pNr = pNr - zeci * 10
            Dim unit As Byte = pNr

            If sute = 1 Then
                werr = GetDigit(1, False) + "suta"
            ElseIf sute > 1 Then
                werr = GetDigit(sute, False) + "sute"
            End If
            ' zeci
            If zeci > 1 Then
                ' For 345 this builds "treisute" + "patruzeci" + "și" + "cinci".
                werr += GetDigit(zeci, False) + "zeci"
                If zeci > 0 And unit > 0 Then
                    werr += "și"
                End If
                If unit > 0 Then
                    werr += GetDigit(unit, True)
                End If
            ElseIf zeci = 1 Then
                ' Ten to nineteen use the "sprezece" forms, so 14 becomes "patrusprezece", while
                ' 11 is written out as its own word.
                If unit = 0 Then
                    werr += "zece"
                ElseIf unit = 1 Then
                    werr += "unsprezece"
                ElseIf unit > 1 Then
                    werr += GetDigit(unit, True) + "sprezece"
                End If
            ElseIf zeci = 0 Then
                If unit > 0 Then
                    werr += GetDigit(unit, True)
                End If
            End If
        End If
        werr += mesaj
        Return werr
    End Function


End Module
