' Keeps a set of public Decimal arrays and two 5 by 5 matrices, zero-fills them when the form
' loads, and writes the two matrices into TextBox12 and TextBox19 as text grids. Button1_Click
' checks ten input fields, copies five group strings and parses TextBox13 into v1. It then picks a
' result by the value of zsn: a direct sum for 1, the larger of two group sums for 2, and for 3, 4
' and 5 the smallest value found among Formula31, Formula41 or Formula51 to Formula62. The result
' goes into zpRezult and TextBox18, and every click ends by calling Button3_Click. zsn and zsMax
' are read by the click but never assigned by it, so their values must already be in place.
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' v1 holds the number parsed from TextBox13 on the latest click and is added into every group
    ''' sum. Vrem is set to 0 at the start of each click.
    ''' </summary>
    Public v, v1, Vrem As Decimal
    ''' <summary>
    ''' Each array declared with bound 10 has 11 elements, indexed 0 to 10. Form1_Load's loops clear
    ''' only 0 to 9, so index 10 keeps the Decimal default of 0. z has 11 rows of two columns.
    ''' Inside Button1_Click a local Integer also named z hides this field.
    ''' </summary>
    Public Svobodnue(10), zMax(10), zMin(10), z(10, 1), zx(10) As Decimal
    ''' <summary>
    ''' Only slots 1 to 5 are used, one per group field, filled from TextBox11 and TextBox14 to
    ''' TextBox17 on each click. Slot 0 is never assigned in this code.
    ''' </summary>
    Public Gruppu(5) As String
    ''' <summary>
    ''' zsMax(1) and zsMax(2) supply the base value of each group in the one- and two-group cases.
    ''' zsn selects which case Button1_Click runs, and values outside 1 to 5 run none.
    ''' </summary>
    Public zs(10), zsMax(10), zsMin(10), zn, zsn As Decimal
    ''' <summary>
    ''' Both matrices are 5 by 5 with indices 0 to 4. The one- and two-group cases write single
    ''' cells, the three-, four- and five-group cases zero them entirely, and the grid loops print
    ''' them row by row.
    ''' </summary>
    Public zp(4, 4), zpRez(4, 4) As Decimal
    ''' <summary>
    ''' zpRezult is the value put into TextBox18. zpRezVrem holds the best candidate while a case
    ''' compares formulas. Both are zeroed at the start of every click.
    ''' </summary>
    Public zpRezult, zpRezVrem, zpRezFormulaVrem As Decimal

    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Resets the scalar counters and arrays to zero and then builds both grid texts. TextBox12 and
    ''' TextBox19 are emptied first because the grid loops only append to them.
    ''' </summary>
    Private Sub Form1_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        v = 0
        Gruppu(1) = ""
        Gruppu(2) = ""
        Gruppu(3) = ""
        Gruppu(4) = ""
        Gruppu(5) = ""
        TextBox12.Text = ""
        TextBox19.Text = ""
        v1 = 0
        zpRezult = 0
        zn = 0
        zsn = 0
        zpRezVrem = 0
        zpRezFormulaVrem = 0

        Dim i As Integer = 0
        Dim j As Integer = 0

        ' Each of the following single loops clears one array, or one column of z, for indices 0
        ' to 9. j is reset between them but never used until the matrix loops.
        While i < 10

            Svobodnue(i) = 0

            i += 1
        End While

        i = 0


        j = 0

        While i < 10

            zx(i) = 0

            i += 1
        End While

        i = 0
        j = 0
        While i < 10

            zsMin(i) = 0

            i += 1
        End While

        i = 0


        j = 0

        While i < 10

            zsMax(i) = 0

            i += 1
        End While

        i = 0
        j = 0
        While i < 10

            zs(i) = 0

            i += 1
        End While

        i = 0


        j = 0

        While i < 10

            z(i, 0) = 0

            i += 1
        End While

        i = 0
        j = 0
        While i < 10

            z(i, 1) = 0

            i += 1
        End While

        i = 0


        j = 0

        While i < 10

            zMax(i) = 0

            i += 1
        End While

        i = 0
        j = 0
        While i < 10

            zMin(i) = 0

            i += 1
        End While

        i = 0


        j = 0

        ' Zeroes every cell of zp, rows 0 to 4 and columns 0 to 4, before it is printed.
        While i < 5
            j = 0
            While j < 5
                zp(i, j) = 0
                j += 1
            End While
            i += 1
        End While
        i = 0
        j = 0
        ' Each row becomes five values, each preceded by two spaces, followed by a CRLF. With all
        ' zeros, every one of the five lines reads "  0  0  0  0  0".
        While i < 5
            j = 0
            While j < 5
                TextBox12.Text = TextBox12.Text + "  " + CStr(zp(i, j))
                j += 1
            End While
            TextBox12.Text = TextBox12.Text + vbCrLf
            i += 1
        End While

        i = 0
        j = 0

        While i < 5
            j = 0
            While j < 5
                zpRez(i, j) = 0
                j += 1
            End While
            i += 1
        End While
        i = 0
        j = 0
        ' Prints zpRez into TextBox19 in the same layout as the zp grid above.
        While i < 5
            j = 0
            While j < 5
                TextBox19.Text = TextBox19.Text + "  " + CStr(zpRez(i, j))
                j += 1
            End While
            TextBox19.Text = TextBox19.Text + vbCrLf
            i += 1
        End While
    End Sub

    ''' <summary>
    ''' Runs its steps in this order: validate, copy the group names, default the tolerance field,
    ''' clear the displays, parse TextBox13, compute the case chosen by zsn, then call
    ''' Button3_Click. Because validation comes first, an early exit leaves all fields and both
    ''' displays untouched.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Text that the parse below and TextVChislo can't read, such as "0,5", is refused before
        ' anything changes.
        For Each box As System.Windows.Forms.TextBox In {TextBox13, TextBox26, TextBox27, TextBox28, TextBox29, TextBox30, TextBox31, TextBox32, TextBox33, TextBox34}
            If Not ProverkaChisla(box) Then Exit Sub
        Next

        ' TextBox11 and TextBox14 hold the same text as Gruppu(1) and Gruppu(2). Their character
        ' lengths are what the one- and two-group cases pass to PoteriSplittera.
        Gruppu(1) = TextBox11.Text
        Gruppu(2) = TextBox14.Text
        Gruppu(3) = TextBox15.Text
        Gruppu(4) = TextBox16.Text
        Gruppu(5) = TextBox17.Text
        ' An empty tolerance field is set to "0" here, before Button3_Click runs at the end of this
        ' method.
        If TextBox20.Text = "" Then
            TextBox20.Text = "0"
        End If
        Vrem = 0
        ' The matrix displays are emptied at the start of each click, and Button3_Click fills them
        ' again at the end.
        TextBox12.Text = ""
        TextBox19.Text = ""
        zpRezult = 0
        zpRezVrem = 0
        Dim string1 As String

        Dim a, b, d As Decimal
        string1 = ""
        a = 0
        b = 0
        d = 0
        Dim x As Decimal
        ' x starts at 1, so text without a "." is divided by 1. For "7", b stays 0, string1 = "7"
        ' and d = 0 + 7 / 1 = 7.
        x = 1


        ' Hand-parses TextBox13 into a Decimal: digits before the first "." become b, and x grows
        ' by 10 for every character after it. For "12.5", b = 12, string1 = "5" and x = 10, so d =
        ' 12 + 5/10 = 12.5. For "0.05", x = 100, so the leading zero is kept and d = 0.05. Val
        ' reads an empty side as 0, so ".5" gives 0.5 and an empty field 0.
        While a < Len(TextBox13.Text)
            a += 1

            If Mid(TextBox13.Text, a, 1) = "." Then
                b = Val(string1)
                string1 = ""
                While a < Len(TextBox13.Text)
                    a = a + 1
                    x = x * 10

                    string1 = string1 + Mid(TextBox13.Text, a, 1)
                End While
            Else
                string1 = string1 + Mid(TextBox13.Text, a, 1)
            End If
        End While


        ' After the loop, string1 holds either the whole text, when no "." was found, or only the
        ' digits after the first ".".
        d = Val(string1)
        d = b + d / x
        v1 = d

        ' In the one-group case the result is zsMax(1) + PoteriSplittera(length of TextBox11) +
        ' v1. If zsMax(1) = 3, the splitter loss is p and v1 = 0.5, the result is 3.5 + p. The
        ' matrices are not cleared here, so their other cells keep earlier values.
        If zsn = 1 Then
            zp(4, 0) = Len(TextBox11.Text)

            zpRez(4, 0) = zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            zpRezult = zpRez(4, 0)
            TextBox18.Text = zpRezult

        End If

        ' zp(4, 0) and zp(4, 1) record the two entry lengths and zp(3, 0) records the group count
        ' 2. zpRez row 4 holds each group's sum with v1 added once and no PoteriSplittera(2) term.
        If zsn = 2 Then

            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)

            zp(3, 0) = 2

            zpRez(4, 0) = zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            zpRez(4, 1) = zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1

            ' Each of the two groups costs PoteriSplittera(2) + its zsMax + PoteriSplittera(entry
            ' length) + 2 * v1. The larger of the two sums is kept as the result.
            zpRezVrem = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1

            ' If the first group's full sum is 7 and the second's is 9, zpRezVrem becomes 9. If
            ' they are equal, the first sum stays, which has the same value.
            If zpRezVrem < PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1 Then
                zpRezVrem = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            End If

            ' zpRez(3, 0) holds the larger full sum, and the same value becomes the displayed
            ' result.
            zpRez(3, 0) = zpRezVrem
            zpRezult = zpRezVrem
            TextBox18.Text = zpRezult


        End If

        ' From here to the end of the method, z names this Integer, and the field array z cannot
        ' be reached by that name.
        Dim z As Integer = 0
        ' Formula31 is evaluated for indices 1 to 4, and a candidate replaces the best only when
        ' it is strictly smaller. On a tie the lower index stays: values 5, 4, 4, 6 give z = 2.
        ' Each formula that wins is called twice, once to compare and once to store.
        If zsn = 3 Then
            z = 1
            zpRezVrem = Formula31(1)
            If zpRezVrem > Formula31(2) Then
                zpRezVrem = Formula31(2)
                z = 2
            End If
            If zpRezVrem > Formula31(3) Then
                zpRezVrem = Formula31(3)
                z = 3
            End If
            If zpRezVrem > Formula31(4) Then
                zpRezVrem = Formula31(4)
                z = 4
            End If

            ' Both matrices are zeroed before the winning formula runs again. Their contents then
            ' hold nothing from the search or from earlier clicks except what that last call may
            ' set.
            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zp(a, b) = 0
                    b += 1
                End While
                a += 1
            End While
            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zpRez(a, b) = 0
                    b += 1
                End While
                a += 1
            End While

            ' zpRezult comes from a fresh call with the winning index, made after the zeroing,
            ' rather than from the stored zpRezVrem.
            zpRezult = Formula31(z)
            TextBox18.Text = zpRezult


        End If

        ' Works the same way as the three-group case, over Formula41 indices 1 to 24. Ties keep
        ' the lowest index, and the first candidate, Formula41(1), is always the starting best.
        If zsn = 4 Then
            z = 1
            zpRezVrem = Formula41(1)
            If zpRezVrem > Formula41(2) Then
                zpRezVrem = Formula41(2)
                z = 2
            End If
            If zpRezVrem > Formula41(3) Then
                zpRezVrem = Formula41(3)
                z = 3
            End If
            If zpRezVrem > Formula41(4) Then
                zpRezVrem = Formula41(4)
                z = 4
            End If
            If zpRezVrem > Formula41(5) Then
                zpRezVrem = Formula41(5)
                z = 5
            End If
            If zpRezVrem > Formula41(6) Then
                zpRezVrem = Formula41(6)
                z = 6
            End If
            If zpRezVrem > Formula41(7) Then
                zpRezVrem = Formula41(7)
                z = 7
            End If
            If zpRezVrem > Formula41(8) Then
                zpRezVrem = Formula41(8)
                z = 8
            End If
            If zpRezVrem > Formula41(9) Then
                zpRezVrem = Formula41(9)
                z = 9
            End If
            If zpRezVrem > Formula41(10) Then
                zpRezVrem = Formula41(10)
                z = 10
            End If
            If zpRezVrem > Formula41(11) Then
                zpRezVrem = Formula41(11)
                z = 11
            End If
            If zpRezVrem > Formula41(12) Then
                zpRezVrem = Formula41(12)
                z = 12
            End If
            If zpRezVrem > Formula41(13) Then
                zpRezVrem = Formula41(13)
                z = 13
            End If
            If zpRezVrem > Formula41(14) Then
                zpRezVrem = Formula41(14)
                z = 14
            End If
            If zpRezVrem > Formula41(15) Then
                zpRezVrem = Formula41(15)
                z = 15
            End If
            If zpRezVrem > Formula41(16) Then
                zpRezVrem = Formula41(16)
                z = 16
            End If
            If zpRezVrem > Formula41(17) Then
                zpRezVrem = Formula41(17)
                z = 17
            End If
            If zpRezVrem > Formula41(18) Then
                zpRezVrem = Formula41(18)
                z = 18
            End If
            If zpRezVrem > Formula41(19) Then
                zpRezVrem = Formula41(19)
                z = 19
            End If
            If zpRezVrem > Formula41(20) Then
                zpRezVrem = Formula41(20)
                z = 20
            End If
            If zpRezVrem > Formula41(21) Then
                zpRezVrem = Formula41(21)
                z = 21
            End If
            If zpRezVrem > Formula41(22) Then
                zpRezVrem = Formula41(22)
                z = 22
            End If
            If zpRezVrem > Formula41(23) Then
                zpRezVrem = Formula41(23)
                z = 23
            End If
            If zpRezVrem > Formula41(24) Then
                zpRezVrem = Formula41(24)
                z = 24
            End If

            ' Zeroing comes before the final Formula41(z) call, as in the three-group case.
            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zp(a, b) = 0
                    b += 1
                End While
                a += 1
            End While
            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zpRez(a, b) = 0
                    b += 1
                End While
                a += 1
            End While

            zpRezult = Formula41(z)
            TextBox18.Text = zpRezult

        End If

        ' Five nested loops visit every ordering of 1 to 5 with no repeated value, 5 × 4 × 3 × 2 ×
        ' 1 = 120 orderings. Twelve formulas are tried on each, giving 1440 candidates. Orderings
        ' are visited from (1,2,3,4,5) up to (5,4,3,2,1). Ties keep the earliest ordering and,
        ' within one ordering, the lower-numbered formula.
        If zsn = 5 Then

            Dim z1 As Decimal = 0
            Dim z2 As Decimal = 0
            Dim z3 As Decimal = 0
            Dim z4 As Decimal = 0
            Dim z5 As Decimal = 0
            Dim case5 As Decimal = 0
            Dim i5 As Decimal = 0
            Dim i4 As Decimal = 0
            Dim i3 As Decimal = 0
            Dim i2 As Decimal = 0
            Dim i1 As Decimal = 0

            ' The search starts above any result and keeps only strictly smaller ones, so the
            ' first formula tried is always taken and case5 is never left at 0.
            zpRezVrem = Decimal.MaxValue

            ' Each counter is set to 0 and incremented at the top of its loop, so the loop body
            ' sees the values 1 to 5.
            i5 = 0
            While i5 < 5
                i5 += 1
                i4 = 0
                While i4 < 5
                    i4 += 1
                    If i4 <> i5 Then

                        i3 = 0
                        While i3 < 5
                            i3 += 1
                            If i3 <> i5 AndAlso i3 <> i4 Then

                                i2 = 0
                                While i2 < 5
                                    i2 += 1

                                    If i2 <> i5 AndAlso i2 <> i4 AndAlso i2 <> i3 Then

                                        i1 = 0

                                        While i1 < 5
                                            i1 += 1
                                            ' The innermost body runs only when i1 to i5 are all
                                            ' different, that is, once per ordering.
                                            If i1 <> i5 AndAlso i1 <> i4 AndAlso i1 <> i3 AndAlso i1 <> i2 Then
                                                '***********************check 1*5**************
                                                If zpRezVrem > Formula51(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula51(i5, i4, i3, i2, i1)

                                                    ' z1 to z5 record the winning ordering and case5
                                                    ' records which of the twelve formulas won, so the
                                                    ' search result can be replayed after the matrices
                                                    ' are cleared.
                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 1

                                                End If

                                                '****************************************check 2*5
                                                If zpRezVrem > Formula52(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula52(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 2

                                                End If


                                                ' ***********************************check 3*5
                                                If zpRezVrem > Formula53(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula53(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 3

                                                End If

                                                '*****************************************check 4*5 
                                                If zpRezVrem > Formula54(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula54(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 4

                                                End If


                                                '***************************check 5*5                                                        
                                                If zpRezVrem > Formula55(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula55(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 5

                                                End If

                                                '****************************check 6*5                                               
                                                If zpRezVrem > Formula56(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula56(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 6

                                                End If

                                                '*******************************check 7*5                                               
                                                If zpRezVrem > Formula57(i5, i4, i3, i2, i1) Then


                                                    zpRezVrem = Formula57(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 7

                                                End If

                                                '*******************************check 8*5
                                                If zpRezVrem > Formula58(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula58(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 8

                                                End If

                                                '*********************************** check 9*5
                                                If zpRezVrem > Formula59(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula59(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 9

                                                End If

                                                '************************** check 10*5
                                                If zpRezVrem > Formula60(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula60(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 10

                                                End If


                                                '************************* check 11*5
                                                If zpRezVrem > Formula61(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula61(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 11

                                                End If

                                                '*************************** check 12*5
                                                If zpRezVrem > Formula62(i5, i4, i3, i2, i1) Then

                                                    zpRezVrem = Formula62(i5, i4, i3, i2, i1)

                                                    z1 = i5
                                                    z2 = i4
                                                    z3 = i3
                                                    z4 = i2
                                                    z5 = i1
                                                    case5 = 12

                                                End If
                                            End If
                                        End While
                                    End If
                                End While
                            End If
                        End While
                    End If
                End While
            End While

            ' Both matrices are zeroed after the search and before the winning formula is
            ' replayed, as in the three- and four-group cases.
            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zp(a, b) = 0
                    b += 1
                End While
                a += 1
            End While

            a = 0
            b = 0
            While a < 5
                b = 0
                While b < 5
                    zpRez(a, b) = 0
                    b += 1
                End While
                a += 1
            End While

            ' Replays the chosen formula with the recorded ordering. Since case5 is always set by
            ' the search, exactly one of these branches runs.
            Select Case case5
                Case 1
                    zpRezult = Formula51(z1, z2, z3, z4, z5)
                Case 2
                    zpRezult = Formula52(z1, z2, z3, z4, z5)
                Case 3
                    zpRezult = Formula53(z1, z2, z3, z4, z5)
                Case 4
                    zpRezult = Formula54(z1, z2, z3, z4, z5)
                Case 5
                    zpRezult = Formula55(z1, z2, z3, z4, z5)
                Case 6
                    zpRezult = Formula56(z1, z2, z3, z4, z5)
                Case 7
                    zpRezult = Formula57(z1, z2, z3, z4, z5)
                Case 8
                    zpRezult = Formula58(z1, z2, z3, z4, z5)
                Case 9
                    zpRezult = Formula59(z1, z2, z3, z4, z5)
                Case 10
                    zpRezult = Formula60(z1, z2, z3, z4, z5)
                Case 11
                    zpRezult = Formula61(z1, z2, z3, z4, z5)
                Case 12
                    zpRezult = Formula62(z1, z2, z3, z4, z5)
            End Select

            ' The Decimal result is converted to text implicitly for display.
            TextBox18.Text = zpRezult

        End If
        ' Runs after every case, including a zsn outside 1 to 5, such as the 0 set by Form1_Load.
        ' In that situation no case runs, TextBox18 keeps its old text and zpRezult stays 0. The
        ' Integer 1 is passed as the sender object.
        Call Button3_Click(1, e)


    End Sub

End Class
