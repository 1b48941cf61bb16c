''' <summary>
''' Builds a random scramble text of 25 moves, each made of a face letter and an optional suffix.
''' ReturnFormula fills the face table through DimLoadFormula before any draw. Each GenFormula call
''' then picks a move kind, and the matching Gen routine picks a face and shifts it into a two-slot
''' history that is shared across calls. While CheckFormula rejects that pair, the routine draws
''' again by calling itself.
''' </summary>
Module daluanformula
    Dim DLH(4) As String
    Dim FormulaCache(1) As String
    Public Function DimLoadFormula()
        DLH(0) = "R"
        DLH(1) = "L"
        DLH(2) = "F"
        DLH(3) = "U"
        DLH(4) = "D"
    End Function

    Public Function GenFormula()
        Dim TypeFormula
        TypeFormula = GenRandNum(5)
        ' TypeFormula runs from 0 to 4, so a half turn has odds 1/5, a prime turn 2/5 (values 2 or
        ' 3) and a plain turn 2/5.
        If TypeFormula = 4 Then
            Return Gen180()
        ElseIf TypeFormula = 2 Or TypeFormula = 3 Then
            Return GenF90()
        Else
            Return Gen90()
        End If

    End Function
    Public Function ReturnFormula()
        DimLoadFormula()
        Return GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula() & GenFormula()
    End Function
    Public Function GenRandNum(ByVal a As Integer)
        Randomize()
        ' Int(Rnd() * a) yields 0 to a-1, so with a = 5 it covers DLH(0) to DLH(4).
        Return Int(Rnd() * a)
    End Function


    Public Function Gen180()
        Dim a As String
        Dim b As Integer
        b = GenRandNum(5)
        a = DLH(b)
        FormulaCache(0) = FormulaCache(1)
        FormulaCache(1) = a
        If CheckFormula() = False Then Return Gen180()
        ' Two trailing spaces separate moves, giving text such as "R2  U'  F  ".
        a = a & "2" & "  "
        Return a
    End Function
    Public Function Gen90()
        Dim a As String
        Dim b As Integer
        b = GenRandNum(5)
        a = DLH(b)
        FormulaCache(0) = FormulaCache(1)
        FormulaCache(1) = a
        If CheckFormula() = False Then Return Gen90()
        a = a & "  "
        Return a
    End Function


    Public Function GenF90()
        Dim a As String
        Dim b As Integer
        b = GenRandNum(5)
        a = DLH(b)
        FormulaCache(0) = FormulaCache(1)
        FormulaCache(1) = a
        If CheckFormula() = False Then Return GenF90()
        a = a & "'" & "  "
        Return a
    End Function
    Public Function CheckFormula()
        ' Rejects the same face twice in a row, and an R/L or U/D pair in either order.
        If FormulaCache(1) = FormulaCache(0) Then Return False
        If FormulaCache(0) = "R" And FormulaCache(1) = "L" Then Return False
        If FormulaCache(0) = "U" And FormulaCache(1) = "D" Then Return False
        If FormulaCache(0) = "L" And FormulaCache(1) = "R" Then Return False
        If FormulaCache(0) = "D" And FormulaCache(1) = "U" Then Return False
        Return True
    End Function
End Module
