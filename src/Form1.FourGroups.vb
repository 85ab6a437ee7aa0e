Partial Public Class Form1
    ''' <summary>
    ''' Returns the largest of the four branch path values for layout Skhema and fills zp and zpRez for
    ''' display. The function is declared without As, so the result comes back as Object holding the
    ''' value of the Vrem field. Skhema must be a whole number from 1 to 24. Any other value, including
    ''' a fraction such as 4.5, matches no block: nothing is written and the Vrem left by an earlier
    ''' call is returned.
    ''' </summary>
    Function Formula41(ByVal Skhema As Decimal)
        ' Vrez holds only the branch sum being worked out. Every block overwrites it before each
        ' comparison, and the running maximum is carried in the Vrem field, which is what the
        ' function hands back.
        Dim Vrez As Decimal
        ' The 0 placed here never reaches the result. Each block assigns Vrez before reading it,
        ' and when no block matches, the return still reads Vrem rather than Vrez.
        Vrez = 0
        ' Layout 1 has one PoteriSplittera(4) stage on every branch, so the branches differ only in
        ' zsMax and their length term.
        If Skhema = 1 Then
            ' Each branch path is the sum of four parts: its stage terms (PoteriSplittera with 2, 3
            ' or 4), zsMax for that branch, PoteriSplittera of the branch box's character count, and
            ' one v1 per stage. Branches 1 to 4 always pair zsMax(1) to zsMax(4) with TextBox11,
            ' TextBox14, TextBox15 and TextBox16 in that order.
            Vrez = PoteriSplittera(4) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            ' Branch 1 is assigned, not compared, so a larger Vrem kept from an earlier call
            ' cannot leak into this layout's maximum. Every block starts with this same
            ' first-assign step and must keep it.
            Vrem = Vrez
            Vrez = PoteriSplittera(4) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            ' The comparison is strict, so on a tie the earlier branch stays, which holds the same
            ' value anyway. Branch values 10, 14, 12, 14 leave Vrem at 14.
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(4) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' The fourth branch is compared last, so after this test Vrem holds the largest of the
            ' four sums. The zpRez and zp writes below read the boxes again instead of reusing
            ' those sums.
            Vrez = PoteriSplittera(4) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Row 4 of zpRez and of zp is written the same way in all 24 layouts, with index 0 to
            ' 3 standing for branches 1 to 4.
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            ' zpRez(4, i) holds PoteriSplittera of the length on its own, without zsMax, the stage
            ' terms or v1, so it is only one of the parts that were added into that branch's path
            ' value.
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            ' For Skhema 1 the maximum goes in zpRez(3, 0). The two-level layouts 2, 3, 7, 11 and 15
            ' use zpRez(2, 0), and all other layouts use zpRez(1, 0). The rows a layout does not
            ' write keep the values from earlier calls.
            zpRez(3, 0) = Vrem
            ' Len returns the character count of the box text, not a number read from it. "250"
            ' gives 3 and an empty box gives 0, so PoteriSplittera(0) lands in zpRez(4, i) for an
            ' empty branch.
            zp(4, 0) = Len(TextBox11.Text)
            ' zp(4, i) keeps the raw length while zpRez(4, i) keeps PoteriSplittera of it. A box
            ' holding "1024" puts 4 in zp(4, i) and PoteriSplittera(4) in zpRez(4, i).
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            ' Only zp(3, 0) is set for this single-stage layout. zp(3, 1) to zp(3, 3) and rows 1
            ' and 2 of zp stay as an earlier call left them.
            zp(3, 0) = 4
        End If
        ' In layout 2 all four branches pass through the same two PoteriSplittera(2) stages, so again
        ' only zsMax and the length term separate them.
        If Skhema = 2 Then
            ' The multiplier of v1 must equal the number of stage terms in the same sum. There are
            ' two PoteriSplittera(2) terms here, so the sum uses 2 * v1. Keep the two in step
            ' whenever a layout changes.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            ' The two PoteriSplittera(2) terms and 2 * v1 are identical on all four branches, so
            ' they shift every sum by the same amount. The ranking of the branches here comes from
            ' zsMax(i) plus PoteriSplittera of the box length alone.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Vrez only ever holds a whole branch sum, so these per-branch length terms are
            ' recomputed from the boxes. The four branch totals themselves are not kept by this
            ' function, only their maximum in Vrem.
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(2, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            ' In the two-level layouts zp(2, 0) holds the first stage argument. zp(3, i) holds the
            ' second stage argument on branch i, or 1 where that branch has no second stage.
            zp(3, 0) = 2
            zp(3, 1) = 2
            zp(3, 2) = 2
            zp(3, 3) = 2
            ' The two-level layouts write only zp(2, 0). zp(2, 1) to zp(2, 3) and zp(1, 0) keep
            ' whatever a three-level layout last put there, such as 2.2 or 2.
            zp(2, 0) = 2
        End If
        ' Each layout is tested by a separate If, not ElseIf, so all 24 comparisons run on every
        ' call. Skhema is never assigned inside a block, so at most one block's body executes.
        If Skhema = 3 Then
            ' Branch 1 has only the PoteriSplittera(2) stage, while branches 2 to 4 add
            ' PoteriSplittera(3). That is why zp(3, 0) is 1 below and zp(3, 1) to zp(3, 3) are 3.
            Vrez = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Hypothetically, branch sums of 9, 12, 15 and 11 in this layout end with Vrem at 15,
            ' which is then stored in zpRez(2, 0) and returned.
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(2, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 3
            zp(3, 2) = 3
            zp(3, 3) = 3
            zp(2, 0) = 2
        End If
        ' Layouts 4 to 6, 8 to 10, 12 to 14 and 16 to 18 give the four branches 1, 2, 3 and 3
        ' PoteriSplittera(2) stages in some order. The twelve blocks cover each of the 12 possible
        ' orderings exactly once. Here branches 1 to 4 have 1, 2, 3 and 3 stages.
        If Skhema = 4 Then
            Vrez = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            ' Branch 2 has two PoteriSplittera(2) stages and so adds 2 * v1. The per-branch stage
            ' counts in this block, 1, 2, 3 and 3, are what the zp(3, i) and zp(2, i) rows below
            ' encode.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' A three-stage branch adds three PoteriSplittera(2) terms and 3 * v1. If v1 were 0.5,
            ' the v1 part alone would add 1.5 to this branch and 0.5 to branch 1.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            ' As in the other three-level layouts, the maximum goes to zpRez(1, 0), the same cell
            ' Formula59 to Formula62 write. Whichever of these functions ran last decides what
            ' that cell holds.
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            ' In three-level layouts zp(3, i) is 2 only on the branches with three stages and 1
            ' elsewhere.
            zp(3, 0) = 1
            ' zp(3, i) alone cannot tell a one-stage branch from a two-stage one, since both get
            ' 1. Here branches 1 and 2 differ only in zp(2, i), which is 1 for branch 1 and 2 for
            ' branch 2.
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 2
            ' zp(2, i) follows the stage count of branch i: 1 for one stage, 2 for two and 2.2D
            ' for three. This holds in all twelve three-level layouts. The D suffix makes 2.2 a
            ' Decimal literal.
            zp(2, 0) = 1
            zp(2, 1) = 2
            zp(2, 2) = 2.2D
            zp(2, 3) = 2.2D
            ' zp(1, 0) is 2 in every three-level layout, matching the first PoteriSplittera(2) stage
            ' that all four branches share.
            zp(1, 0) = 2
        End If
        If Skhema = 5 Then
            Vrez = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            ' Branch 2 now has three stages and branch 3 two, the reverse of layout 4. zp(3, 1)
            ' and zp(3, 2), and likewise zp(2, 1) and zp(2, 2), trade values below to match.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 2
            zp(2, 0) = 1
            zp(2, 1) = 2.2D
            zp(2, 2) = 2
            zp(2, 3) = 2.2D
            zp(1, 0) = 2
        End If
        ' The stages here are 1, 3, 3 and 2. The two-stage branch moves to branch 4, and the
        ' single-stage branch stays at branch 1 as in layouts 4 and 5.
        If Skhema = 6 Then
            Vrez = PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' With v1 = 0.5, the v1 parts across branches 1 to 4 are 0.5, 1.5, 1.5 and 1.0. Branch
            ' 4 also carries one PoteriSplittera(2) term fewer than branches 2 and 3.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 1
            zp(2, 1) = 2.2D
            zp(2, 2) = 2.2D
            zp(2, 3) = 2
            zp(1, 0) = 2
        End If
        ' This layout has the same shape as layout 3, with the single-stage branch moved to branch
        ' 2. Hence zp(3, 1) is 1 below and the other three entries are 3.
        If Skhema = 7 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            ' Branch 2 is the only branch without the PoteriSplittera(3) stage, so it adds v1 once
            ' against 2 * v1 on the other three.
            Vrez = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            ' zpRez(1, 0) is not touched in this layout. A maximum from an earlier three-level
            ' layout, or from Formula59 to Formula62, stays in it next to this layout's value in
            ' zpRez(2, 0).
            zpRez(2, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 3
            zp(3, 1) = 1
            zp(3, 2) = 3
            zp(3, 3) = 3
            zp(2, 0) = 2
        End If
        ' The stages are 2, 1, 3 and 3: branch 1 takes the two-stage path and branch 2 the single
        ' one, the opposite of layout 4's first two branches.
        If Skhema = 8 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 2
            ' zp(2, 0) is 2 here rather than 1 as in layouts 4 to 6, because branch 1 now has two
            ' stages. zp(3, 0) stays 1 in both cases.
            zp(2, 0) = 2
            zp(2, 1) = 1
            zp(2, 2) = 2.2D
            zp(2, 3) = 2.2D
            zp(1, 0) = 2
        End If
        ' Here branches 1 to 4 have 3, 1, 2 and 3 stages. The v1 multipliers 3, 1, 2 and 3 follow
        ' the same counts.
        If Skhema = 9 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 1
            zp(3, 3) = 2
            ' zp(2, 0) = 2.2D, together with zp(3, 0) = 2 above, marks branch 1 as a three-stage
            ' branch. Layouts 1 to 8 never give branch 1 that form.
            zp(2, 0) = 2.2D
            zp(2, 1) = 1
            zp(2, 2) = 2
            zp(2, 3) = 2.2D
            zp(1, 0) = 2
        End If
        ' The stages are 3, 1, 3 and 2, which is layout 9 with branches 3 and 4 swapped. zp(3, 2)
        ' and zp(3, 3), and the matching zp(2, i) entries, swap along with them.
        If Skhema = 10 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Hypothetically, sums of 20, 11, 21.5 and 18 leave Vrem at 21.5 from branch 3, and
            ' that value goes to zpRez(1, 0).
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 2.2D
            zp(2, 1) = 1
            zp(2, 2) = 2.2D
            zp(2, 3) = 2
            zp(1, 0) = 2
        End If
        ' This is a two-level layout with the single-stage branch at branch 3. Layouts 3, 7, 11
        ' and 15 place that branch at branches 1, 2, 3 and 4 in turn.
        If Skhema = 11 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Hypothetically, with PoteriSplittera(2) at 3.5, PoteriSplittera(3) at 5.0 and v1 at
            ' 0.5, the stage part is 9.5 on branches 1, 2 and 4 and 4.0 on branch 3, before zsMax
            ' and the length term are added.
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(2, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 3
            zp(3, 1) = 3
            zp(3, 2) = 1
            zp(3, 3) = 3
            zp(2, 0) = 2
        End If
        ' The stages are 2, 3, 1 and 3. The single-stage branch is now branch 3, which zp(2, 2) =
        ' 1 records below.
        If Skhema = 12 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 2
            zp(2, 0) = 2
            zp(2, 1) = 2.2D
            zp(2, 2) = 1
            zp(2, 3) = 2.2D
            zp(1, 0) = 2
        End If
        ' The stages are 3, 2, 1 and 3, which is layout 12 with branches 1 and 2 swapped, together
        ' with their zp(3, i) and zp(2, i) entries.
        If Skhema = 13 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            ' Using the same hypothetical values, PoteriSplittera(2) at 3.5 and v1 at 0.5, the
            ' stage parts here come to 12.0, 8.0, 4.0 and 12.0 for branches 1 to 4.
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 1
            zp(3, 3) = 2
            zp(2, 0) = 2.2D
            zp(2, 1) = 2
            zp(2, 2) = 1
            zp(2, 3) = 2.2D
            zp(1, 0) = 2
        End If
        ' The stages are 3, 3, 1 and 2. With v1 = 0.5, the v1 parts are 1.5, 1.5, 0.5 and 1.0.
        If Skhema = 14 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 1
            zp(2, 0) = 2.2D
            zp(2, 1) = 2.2D
            zp(2, 2) = 1
            zp(2, 3) = 2
            zp(1, 0) = 2
        End If
        If Skhema = 15 Then
            ' Branch 1 writes PoteriSplittera(3) before PoteriSplittera(2), while branches 2 and 3
            ' write them in the other order. All three carry the same two stage terms and 2 * v1.
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Branch 4 is the single-stage branch in this layout, so it adds v1 once, and zp(3, 3)
            ' below is 1 while the other three entries are 3.
            Vrez = PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(2, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 3
            zp(3, 1) = 3
            zp(3, 2) = 3
            zp(3, 3) = 1
            zp(2, 0) = 2
        End If

        ' Layouts 4 to 6, 8 to 10, 12 to 14 and 16 to 18 place the single-stage branch at branch
        ' 1, 2, 3 and 4 respectively. Here the stages are 2, 3, 3 and 1.
        If Skhema = 16 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 2
            zp(2, 1) = 2.2D
            zp(2, 2) = 2.2D
            zp(2, 3) = 1
            zp(1, 0) = 2
        End If
        ' The stages are 3, 2, 3 and 1, so the two-stage branch is branch 2. That is why zp(2, 1)
        ' is 2 while zp(3, 1) is 1.
        If Skhema = 17 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 2.2D
            zp(2, 1) = 2
            zp(2, 2) = 2.2D
            zp(2, 3) = 1
            zp(1, 0) = 2
        End If
        ' The stages are 3, 3, 2 and 1, falling from branch 1 to branch 4. This is the last of the
        ' twelve three-level orderings.
        If Skhema = 18 Then
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 3 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 3 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 1
            zp(2, 0) = 2.2D
            zp(2, 1) = 2.2D
            zp(2, 2) = 2
            zp(2, 3) = 1
            zp(1, 0) = 2
        End If
        ' Layouts 19 to 24 start every branch with PoteriSplittera(3) and add PoteriSplittera(2) on
        ' exactly two branches. The pairs are 1 and 2 here, then 1 and 3, 2 and 3, 1 and 4, 2 and
        ' 4, and 3 and 4, so the six blocks cover each pair once.
        If Skhema = 19 Then
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            ' Branches 3 and 4 lack the extra PoteriSplittera(2) and add v1 once. With v1 = 0.5,
            ' the v1 parts are 1.0, 1.0, 0.5 and 0.5.
            Vrez = PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            ' These layouts store their result in zpRez(1, 0), as the three-level layouts do, even
            ' though each branch has at most two stage terms. zpRez(2, 0) keeps whatever an
            ' earlier call left there.
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            ' In layouts 19 to 24 a zp(3, i) of 2 marks the added PoteriSplittera(2). In layouts
            ' 3, 7, 11 and 15, a second stage of PoteriSplittera(3) is marked with 3 instead.
            zp(3, 0) = 2
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 1
            ' zp(2, 0) = 3 records the shared PoteriSplittera(3) stage. zp(3, i) is 2 on the branches
            ' with the extra stage and 1 elsewhere. Row 1 of zp is not written in these layouts,
            ' even though the result goes to zpRez(1, 0).
            zp(2, 0) = 3
        End If
        ' The extra PoteriSplittera(2) is on branches 1 and 3 here, so those two add 2 * v1 and
        ' branches 2 and 4 add v1 once.
        If Skhema = 20 Then
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 3
        End If
        ' The extra stage is on branches 2 and 3. Branches 1 and 4 carry only PoteriSplittera(3)
        ' and one v1.
        If Skhema = 21 Then
            Vrez = PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            ' Hypothetically, with PoteriSplittera(3) at 5.0, PoteriSplittera(2) at 3.5 and v1 at
            ' 0.5, the stage part is 9.5 on branches 2 and 3 and 5.5 on branches 1 and 4.
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 2
            zp(3, 3) = 1
            zp(2, 0) = 3
        End If
        ' The extra stage is on branches 1 and 4, the outer pair. zp(3, 0) and zp(3, 3) are 2
        ' below and the middle two entries are 1.
        If Skhema = 22 Then
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + 2 * v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 2
            zp(3, 1) = 1
            zp(3, 2) = 1
            zp(3, 3) = 2
            zp(2, 0) = 3
        End If
        ' The extra stage is on branches 2 and 4, so the 2 * v1 sums and the zp(3, i) = 2 entries
        ' both sit at indexes 1 and 3.
        If Skhema = 23 Then
            Vrez = PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            zp(3, 0) = 1
            zp(3, 1) = 2
            zp(3, 2) = 1
            zp(3, 3) = 2
            zp(2, 0) = 3
        End If
        ' The extra stage is on branches 3 and 4. This is the last of the 24 tests, after which
        ' control goes straight to the return of Vrem.
        If Skhema = 24 Then
            Vrez = PoteriSplittera(3) + zsMax(1) + PoteriSplittera(Len(TextBox11.Text)) + v1
            Vrem = Vrez
            Vrez = PoteriSplittera(3) + zsMax(2) + PoteriSplittera(Len(TextBox14.Text)) + v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(3) + PoteriSplittera(Len(TextBox15.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            Vrez = PoteriSplittera(3) + PoteriSplittera(2) + zsMax(4) + PoteriSplittera(Len(TextBox16.Text)) + 2 * v1
            If Vrem < Vrez Then
                Vrem = Vrez
            End If
            zpRez(4, 0) = PoteriSplittera(Len(TextBox11.Text))
            zpRez(4, 1) = PoteriSplittera(Len(TextBox14.Text))
            zpRez(4, 2) = PoteriSplittera(Len(TextBox15.Text))
            zpRez(4, 3) = PoteriSplittera(Len(TextBox16.Text))
            zpRez(1, 0) = Vrem
            zp(4, 0) = Len(TextBox11.Text)
            zp(4, 1) = Len(TextBox14.Text)
            zp(4, 2) = Len(TextBox15.Text)
            zp(4, 3) = Len(TextBox16.Text)
            ' zp(3, 2) and zp(3, 3) are 2 for the two branches that carry PoteriSplittera(2),
            ' matching the 2 * v1 in those sums. Branches 1 and 2 get 1.
            zp(3, 0) = 1
            zp(3, 1) = 1
            zp(3, 2) = 2
            zp(3, 3) = 2
            zp(2, 0) = 3
        End If
        ' The value returned is the Vrem field, so it also stays readable after the call. Nothing
        ' in this function resets it beforehand.
        Formula41 = Vrem
    End Function

End Class
