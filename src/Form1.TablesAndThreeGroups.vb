Partial Public Class Form1
    ''' <summary>
    ''' TextBox26 to TextBox34 hold the losses for fan-outs 2 to 10 in this order, and
    ''' PoteriSplittera reads them by that order, so swapping two of them swaps which fan-out gets
    ''' which loss.
    ''' </summary>
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The first index of each table becomes the column of the printed text and the second becomes
    ''' the row.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' These are cleared first because the loops below only append.
        TextBox12.Text = ""
        TextBox19.Text = ""

        Dim i, j As Integer
        i = 0
        j = 0
        ' Both tables are read from 0 to 4 in each index, so they must be at least 5 by 5. Each
        ' cell is prefixed with eight spaces, and CStr makes the + a string join rather than an
        ' addition.
        For i = 0 To 4
            For j = 0 To 4
                TextBox12.Text = TextBox12.Text + "        " + CStr(zp(j, i))
            Next j
            TextBox12.Text = TextBox12.Text + vbNewLine
        Next i

        i = 0
        j = 0
        For i = 0 To 4
            For j = 0 To 4
                TextBox19.Text = TextBox19.Text + "        " + CStr(zpRez(j, i))
            Next j
            TextBox19.Text = TextBox19.Text + vbNewLine
        Next i
    End Sub
    ''' <summary>
    ''' Maps a splitter fan-out of 2 to 10 to the loss typed in TextBox26 to TextBox34. A fan-out of
    ''' 1, or any other value, gives 0.
    ''' </summary>
    Public Function PoteriSplittera(ByVal KolichVolokon As Decimal)

        ' The checks are separate Ifs, but the values differ, so at most one matches. A fractional
        ' fan-out such as 2.5, or one above 10, matches none and returns 0.
        Dim rrez As Decimal = 0
        If KolichVolokon = 1 Then
            rrez = 0
        End If
        If KolichVolokon = 2 Then
            ' The box text is reparsed on every call without ProverkaChisla, so an edit takes
            ' effect at the next calculation. Each parse also overwrites v2.
            rrez = TextVChislo(TextBox26.Text)
        End If
        If KolichVolokon = 3 Then
            rrez = TextVChislo(TextBox27.Text)
        End If
        If KolichVolokon = 4 Then
            rrez = TextVChislo(TextBox28.Text)
        End If
        If KolichVolokon = 5 Then
            rrez = TextVChislo(TextBox29.Text)
        End If
        If KolichVolokon = 6 Then
            rrez = TextVChislo(TextBox30.Text)
        End If
        If KolichVolokon = 7 Then
            rrez = TextVChislo(TextBox31.Text)
        End If
        If KolichVolokon = 8 Then
            rrez = TextVChislo(TextBox32.Text)
        End If
        If KolichVolokon = 9 Then
            rrez = TextVChislo(TextBox33.Text)
        End If
        If KolichVolokon = 10 Then
            rrez = TextVChislo(TextBox34.Text)
        End If

        ' Assigning to the function name sets the result. With no As clause, the caller receives
        ' an Object that holds the Decimal.
        PoteriSplittera = rrez
    End Function
    ''' <summary>
    ''' Skhema selects one of four layouts. Each layout builds three branch totals and returns the
    ''' largest. Any other Skhema leaves Vrem unchanged and returns it.
    ''' </summary>
    Public Function Formula31(ByVal Skhema As Decimal)
        ' zsMax(1) to zsMax(3) give the three groups' own terms. Each group's final fan-out is the
        ' text length of TextBox11, TextBox14 or TextBox15. zp and zpRez cells that the chosen
        ' layout does not write keep their earlier values.
        Dim Vrez As Decimal = 0

        If Skhema = 1 Then
            ' The character count of TextBox11, not its numeric value, picks the final splitter
            ' loss, so empty text gives 0.
            Vrez = PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Row 4 of zpRez gets each group's final splitter loss. It comes from a fresh
            ' PoteriSplittera call, so it matches the total only while the boxes are unchanged.
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            ' Layout 1 stores its worst total in column 3, while the other layouts use column 2.
            zpRez(3, 0) = Vrem

            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(3, 0) = 3
        End If

        If Skhema = 2 Then
            ' Layout 2 sends group 1 straight from the 1x2 root, which is one stage and one v1.
            ' Groups 2 and 3 pass a second 1x2, which is two stages and 2 * v1.
            Vrez = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            ' With a 2-way loss of 3.5, zsMax(2) of 1.2, a final loss of 7 and v1 of 0.5, this
            ' branch is 3.5 + 3.5 + 1.2 + 7 + 1 = 16.2.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))

            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            ' Column 3 holds the fan-out of the splitter directly above each group, with 1 for a
            ' group fed from the root. zp(2, 0) holds the 2 of the root.
            zp(3, 1) = 2
            zp(2, 0) = 2
            zp(3, 2) = 2
            zp(3, 0) = 1
            zpRez(2, 0) = Vrem

        End If
        If Skhema = 3 Then
            ' Layout 3 is layout 2 with group 2 as the single-stage branch. Groups 1 and 3 each
            ' pass two 1x2 splitters.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez

            Vrez = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If

            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))

            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            ' Group 2 is fed from the root, so its column 3 value is 1.
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 0) = 2
            zp(2, 0) = 2
            zpRez(2, 0) = Vrem
        End If
        If Skhema = 4 Then
            ' Layout 4 makes group 3 the single-stage branch, and groups 1 and 2 share the second
            ' 1x2.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))

            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(3, 1) = 2
            ' Here group 3 is the branch fed from the root, so its column 3 value is 1.
            zp(3, 2) = 1
            zp(3, 0) = 2
            zp(2, 0) = 2
            zpRez(2, 0) = Vrem
        End If

        Return Vrem
    End Function

End Class
