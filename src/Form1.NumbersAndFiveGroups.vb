Partial Public Class Form1
    Public v2 As Decimal
    ''' <summary>
    ''' Parses text such as "12.34" by hand, using only "." as the decimal separator. The integer
    ''' part is taken before the first dot, and every later character counts as a fractional digit.
    ''' Val reads an empty part as 0, so "" gives 0, ".5" 0.5 and "5." 5. Besides returning the
    ''' value, it stores it in v2.
    ''' </summary>
    Public Function TextVChislo(ByVal Tekst As String)
        Dim Schet, Tsel, drob, dts As Decimal
        Dim ss As String = ""
        Schet = 0
        Tsel = 0
        drob = 0
        dts = 1
        While (Schet < Len(Tekst))
            Schet = Schet + 1
            If (Mid(Tekst, Schet, 1) <> "."c) Then
                ss = ss & Mid(Tekst, Schet, 1)
            Else
                Tsel = Val(ss)
                ss = ""
                While (Schet < Len(Tekst))
                    Schet = Schet + 1
                    ' Each fractional character scales by ten, so leading zeros survive. For
                    ' "1.05", ss is "05", Val gives 5 and dts is 100, so the value is 1 + 5/100 =
                    ' 1.05.
                    dts = dts * 10
                    ss = ss & Mid(Tekst, Schet, 1)
                End While
            End If
        End While
        drob = Val(ss)
        ' For "12.34", Tsel is 12, drob is 34 and dts is 100, giving 12.34. Without a dot, dts
        ' stays 1 and the whole text is the integer. For "-1.5" the fraction takes the sign too.
        If Mid(Tekst, 1, 1) = "-" AndAlso dts > 1 Then drob = -drob
        v2 = Tsel + (drob / dts)
        Return v2
    End Function
    ''' <summary>
    ''' True when the box is empty or holds digits with at most one ".", as the hand parsers read
    ''' them. Otherwise says so, puts the focus on the box and gives False.
    ''' </summary>
    Public Function ProverkaChisla(ByVal box As System.Windows.Forms.TextBox) As Boolean
        If System.Text.RegularExpressions.Regex.IsMatch(box.Text, "^([0-9]+\.?[0-9]*|\.[0-9]+)?$") Then Return True
        MsgBox("Введите число с точкой, например 10.4", vbExclamation)
        box.Focus()
        Return False
    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim sb As Integer
        sb = MsgBox("Вы уверены, что хотите выйти?", vbQuestion + vbYesNo)
        ' End stops the program at once, so FormClosing handlers and the normal form shutdown do
        ' not run.
        If (sb = vbYes) Then
            End
        End If
    End Sub
    ''' <summary>
    ''' Each branch total adds v1 once for every PoteriSplittera stage ahead of zsMax. If a stage is
    ''' added or removed, the v1 multiplier must change with it. x1..x5 index Gruppu and zsMax
    ''' directly, and the zp column is the index minus one.
    ''' </summary>
    Public Function Formula51(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(5) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + v1
        ' Vrem is seeded from the first branch rather than zero, so the maximum is right even if
        ' every total is negative. It is a shared field that keeps the result after the call.
        Vrem = Vrez
        Vrez = PoteriSplittera(5) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(5) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(5) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(5) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        ' Rows of zp that a formula does not write keep values from any earlier formula call.
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 5
        zp(3, x2 - 1) = 5
        zp(3, x3 - 1) = 5
        zp(3, x4 - 1) = 5
        zp(3, x5 - 1) = 5
        ' Column 0 is also the column for index 1, so this later write takes precedence over any
        ' branch at index 1.
        zp(2, 0) = 5
        Return Vrem
    End Function
    Public Function Formula52(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 2 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        ' The fifth branch passes through one stage fewer than the others, so it adds v1 only
        ' once.
        Vrez = PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 4
        zp(3, x2 - 1) = 4
        zp(3, x3 - 1) = 4
        zp(3, x4 - 1) = 4
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 2.4
        zp(2, x2 - 1) = 2.4
        zp(2, x3 - 1) = 2.4
        zp(2, x4 - 1) = 2.4
        zp(2, x5 - 1) = 2
        zp(1, 0) = 2
        Return Vrem
    End Function
    Public Function Formula53(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 3 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 3
        zp(3, x2 - 1) = 3
        zp(3, x3 - 1) = 3
        zp(3, x4 - 1) = 1
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 2.3
        zp(2, x2 - 1) = 2.3
        zp(2, x3 - 1) = 2.3
        zp(2, x4 - 1) = 2
        zp(2, x5 - 1) = 1
        zp(1, x1 - 1) = 2.2
        zp(1, x2 - 1) = 2.2
        zp(1, x3 - 1) = 2.2
        zp(1, x4 - 1) = 2.2
        zp(1, x5 - 1) = 2
        ' The root 1x2 is noted in column 0, which no branch of this tree uses.
        zp(0, 0) = 2
        Return Vrem
    End Function
    Public Function Formula54(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 4 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 4 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 2
        zp(3, x2 - 1) = 2
        zp(3, x3 - 1) = 1
        zp(3, x4 - 1) = 1
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 2.2
        zp(2, x2 - 1) = 2.2
        zp(2, x3 - 1) = 2
        zp(2, x4 - 1) = 1
        zp(2, x5 - 1) = 1
        zp(1, x1 - 1) = 2.2
        zp(1, x2 - 1) = 2.2
        zp(1, x3 - 1) = 2.2
        zp(1, x4 - 1) = 2
        zp(1, x5 - 1) = 1
        zp(0, x1 - 1) = 2.2
        zp(0, x2 - 1) = 2.2
        zp(0, x3 - 1) = 2.2
        zp(0, x4 - 1) = 2.2
        zp(0, x5 - 1) = 1

        Return Vrem
    End Function
    ''' <summary>
    ''' The tree is a 1x3 root; one port feeds a 1x3 to x1, x2, x3, and x4, x5 hang on the root.
    ''' </summary>
    Public Function Formula55(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(3) + PoteriSplittera(3) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 2 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(3) + PoteriSplittera(3) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + PoteriSplittera(3) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 3
        zp(3, x2 - 1) = 3
        zp(3, x3 - 1) = 3
        zp(3, x4 - 1) = 1
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 3.3
        zp(2, x2 - 1) = 3.3
        zp(2, x3 - 1) = 3.3
        zp(2, x4 - 1) = 3
        zp(2, x5 - 1) = 3
        zp(1, 0) = 3
        Return Vrem
    End Function
    ''' <summary>
    ''' The tree is a 1x3 root; two ports feed a 1x2 each, to x1, x2 and to x3, x4, and x5 hangs on
    ''' the root.
    ''' </summary>
    Public Function Formula56(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 2 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(3) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 2
        zp(3, x2 - 1) = 2
        zp(3, x3 - 1) = 2
        zp(3, x4 - 1) = 2
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 3.2
        zp(2, x2 - 1) = 3.2
        zp(2, x3 - 1) = 3.2
        zp(2, x4 - 1) = 3.2
        zp(2, x5 - 1) = 3
        zp(1, 0) = 3
        Return Vrem
    End Function
    ''' <summary>
    ''' The tree is a 1x2 root; one port feeds a 1x2 whose two ports feed a 1x2 each, to x1, x2 and
    ''' to x3, x4, and x5 hangs on the root.
    ''' </summary>
    Public Function Formula57(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 3 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 2
        zp(3, x2 - 1) = 2
        zp(3, x3 - 1) = 2
        zp(3, x4 - 1) = 2
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 2.2
        zp(2, x2 - 1) = 2.2
        zp(2, x3 - 1) = 2.2
        zp(2, x4 - 1) = 2.2
        zp(2, x5 - 1) = 1
        zp(1, x1 - 1) = 2.2
        zp(1, x2 - 1) = 2.2
        zp(1, x3 - 1) = 2.2
        zp(1, x4 - 1) = 2.2
        zp(1, x5 - 1) = 2
        zp(0, 0) = 2
        Return Vrem
    End Function
    ''' <summary>
    ''' The tree is a 1x2 root; one port feeds a 1x2 that feeds a 1x2 to x1, x2 and x3 directly, and
    ''' the other port feeds a 1x2 to x4, x5.
    ''' </summary>
    Public Function Formula58(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal)
        Dim Vrez As Decimal = 0
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + 3 * v1
        Vrem = Vrez
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + 3 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + 2 * v1
        If (Vrem < Vrez) Then
            Vrem = Vrez
        End If
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))
        zp(3, x1 - 1) = 2
        zp(3, x2 - 1) = 2
        zp(3, x3 - 1) = 1
        zp(3, x4 - 1) = 1
        zp(3, x5 - 1) = 1
        zp(2, x1 - 1) = 2.2
        zp(2, x2 - 1) = 2.2
        zp(2, x3 - 1) = 2
        zp(2, x4 - 1) = 2
        zp(2, x5 - 1) = 2
        zp(1, x1 - 1) = 2.2
        zp(1, x2 - 1) = 2.2
        zp(1, x3 - 1) = 2.2
        zp(1, x4 - 1) = 2.2
        zp(1, x5 - 1) = 2.2
        zp(0, 0) = 2
        Return Vrem
    End Function
End Class
