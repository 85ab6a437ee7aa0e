Partial Public Class Form1
    ''' <summary>
    ''' Evaluates five candidate sums, one per group index x1..x5, and keeps the largest in the
    ''' shared field Vrem. Vrem is reset from the first candidate, so values from earlier calls do
    ''' not carry into it. Each sum adds some fixed PoteriSplittera terms, zsMax(x), PoteriSplittera
    ''' of Len(Gruppu(x)), and v1 times the number of fixed terms, which is two here. The function
    ''' has no As clause, so it returns Object.
    ''' </summary>
    Public Function Formula59(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal) ' АФЗ АЗПРО
        Dim f59 As Decimal = 0
        f59 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + (2 * v1)
        Vrem = f59
        f59 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + (2 * v1)
        ' The strict less-than means a tie keeps the earlier candidate, which changes nothing
        ' because the value is the same. For example, candidates 10, 12, 11, 9, 12 leave Vrem at
        ' 12.
        If Vrem < f59 Then
            Vrem = f59
        End If
        f59 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + (2 * v1)
        If Vrem < f59 Then
            Vrem = f59
        End If
        ' Groups x4 and x5 use PoteriSplittera(2) where x1..x3 use PoteriSplittera(3). The values
        ' written below follow the same split: 3 against 2 in zp row 3, and 2.3 against 2.2 in row
        ' 2.
        f59 = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + (2 * v1)
        If Vrem < f59 Then
            Vrem = f59
        End If
        f59 = PoteriSplittera(2) + PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + (2 * v1)
        If Vrem < f59 Then
            Vrem = f59
        End If

        ' The maximum is stored in zpRez(1, 0) as well as returned. The zp writes use column x -
        ' 1, so each x is 1-based and an x of 0 would index column -1 and throw. Only these five
        ' columns are written, and the other columns keep what earlier calls left. If two x values
        ' are equal, the later assignment wins: x1 = x4 leaves zp(3, x1 - 1) at 2.
        zpRez(1, 0) = Vrem
        zp(4, x1 - 1) = Len(Gruppu(x1))
        zp(4, x2 - 1) = Len(Gruppu(x2))
        zp(4, x3 - 1) = Len(Gruppu(x3))
        zp(4, x4 - 1) = Len(Gruppu(x4))
        zp(4, x5 - 1) = Len(Gruppu(x5))

        zp(3, x1 - 1) = 3
        zp(3, x2 - 1) = 3
        zp(3, x3 - 1) = 3
        zp(3, x4 - 1) = 2
        zp(3, x5 - 1) = 2

        zp(2, x1 - 1) = 2.3
        zp(2, x2 - 1) = 2.3
        zp(2, x3 - 1) = 2.3
        zp(2, x4 - 1) = 2.2
        zp(2, x5 - 1) = 2.2

        ' Unlike the per-group rows, this entry is always column 0.
        zp(1, 0) = 2
        Return Vrem
    End Function
    ''' <summary>
    ''' Uses the same running-maximum scheme as Formula59, with three, three, two, two and one fixed
    ''' terms for x1..x5 and v1 multiplied by the same counts. The table layout adds a per-group row
    ''' 1 and a single zp(0, 0) entry.
    ''' </summary>
    Public Function Formula60(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal) ' НФЗ АЗПРО
        Dim f60 As Decimal = 0
        f60 = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + (3 * v1)
        Vrem = f60
        f60 = PoteriSplittera(2) + PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + (3 * v1)
        If Vrem < f60 Then
            Vrem = f60
        End If
        f60 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + (2 * v1)
        If Vrem < f60 Then
            Vrem = f60
        End If
        f60 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + (2 * v1)
        If Vrem < f60 Then
            Vrem = f60
        End If
        ' x5 has only the PoteriSplittera(3) term, so its candidate carries a single v1.
        f60 = PoteriSplittera(3) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If Vrem < f60 Then
            Vrem = f60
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
        zp(1, x4 - 1) = 3
        zp(1, x5 - 1) = 3

        ' Here the fixed-column entry is in row 0, whereas Formula59 and Formula62 write zp(1, 0).
        zp(0, 0) = 3

        Return Vrem
    End Function
    ''' <summary>
    ''' Has the same v1 multipliers as Formula60 (3, 3, 2, 2, 1) but different PoteriSplittera terms
    ''' and table values.
    ''' </summary>
    Public Function Formula61(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal) ' ПФЗ АЗПРО
        Dim f61 As Decimal = 0
        f61 = PoteriSplittera(2) + PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + (3 * v1)
        Vrem = f61
        f61 = PoteriSplittera(2) + PoteriSplittera(3) + PoteriSplittera(2) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + (3 * v1)
        If Vrem < f61 Then
            Vrem = f61
        End If
        f61 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + (2 * v1)
        If Vrem < f61 Then
            Vrem = f61
        End If
        f61 = PoteriSplittera(2) + PoteriSplittera(3) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + (2 * v1)
        If Vrem < f61 Then
            Vrem = f61
        End If
        ' For x5 the single fixed term is PoteriSplittera(2), whereas Formula60 uses
        ' PoteriSplittera(3) in that place.
        f61 = PoteriSplittera(2) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If Vrem < f61 Then
            Vrem = f61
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

        zp(2, x1 - 1) = 3.2
        zp(2, x2 - 1) = 3.2
        zp(2, x3 - 1) = 3
        zp(2, x4 - 1) = 3
        zp(2, x5 - 1) = 1

        zp(1, x1 - 1) = 2.3
        zp(1, x2 - 1) = 2.3
        zp(1, x3 - 1) = 2.3
        zp(1, x4 - 1) = 2.3
        zp(1, x5 - 1) = 2

        zp(0, 0) = 2

        Return Vrem
    End Function
    ''' <summary>
    ''' PoteriSplittera(4) is the term shared by all five candidates. x1 and x2 also add
    ''' PoteriSplittera(2) and 2 * v1, while x3..x5 carry only that one term and a single v1.
    ''' </summary>
    Public Function Formula62(ByVal x1 As Decimal, ByVal x2 As Decimal, ByVal x3 As Decimal, ByVal x4 As Decimal, ByVal x5 As Decimal) ' ТФЗ АЗПРО
        Dim f62 As Decimal = 0
        f62 = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x1) + PoteriSplittera(Len(Gruppu(x1))) + (2 * v1)
        Vrem = f62
        f62 = PoteriSplittera(2) + PoteriSplittera(4) + zsMax(x2) + PoteriSplittera(Len(Gruppu(x2))) + (2 * v1)
        If Vrem < f62 Then
            Vrem = f62
        End If
        f62 = PoteriSplittera(4) + zsMax(x3) + PoteriSplittera(Len(Gruppu(x3))) + v1
        If Vrem < f62 Then
            Vrem = f62
        End If
        f62 = PoteriSplittera(4) + zsMax(x4) + PoteriSplittera(Len(Gruppu(x4))) + v1
        If Vrem < f62 Then
            Vrem = f62
        End If
        f62 = PoteriSplittera(4) + zsMax(x5) + PoteriSplittera(Len(Gruppu(x5))) + v1
        If Vrem < f62 Then
            Vrem = f62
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

        ' Row 2 gets 4.2 for the two groups with the extra PoteriSplittera(2) term and 4 for the
        ' other three.
        zp(2, x1 - 1) = 4.2
        zp(2, x2 - 1) = 4.2
        zp(2, x3 - 1) = 4
        zp(2, x4 - 1) = 4
        zp(2, x5 - 1) = 4

        zp(1, 0) = 4

        Return Vrem
    End Function

    ''' <summary>
    ''' Asks for confirmation in a Yes/No box. On Yes, the End statement stops the whole application
    ''' at once, so FormClosing and similar events of open forms do not run.
    ''' </summary>
    Private Sub ВыходToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ВыходToolStripMenuItem.Click
        ' выход 
        Dim a As Integer
        a = MsgBox("Вы уверены, что хотите выйти?", vbQuestion + vbYesNo)
        If a = vbYes Then
            End
        End If
    End Sub

    ''' <summary>
    ''' Opens the default instance of Help1 without blocking this form. The other Связь handler
    ''' below carries the same comment but opens Svyaz instead.
    ''' </summary>
    Private Sub СвязьToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СвязьToolStripMenuItem.Click
        ' Связь 
        Help1.Show()
    End Sub

    ''' <summary>
    ''' Opens the default Help form instance, modeless like the other menu handlers.
    ''' </summary>
    Private Sub ПомощьToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ПомощьToolStripMenuItem.Click
        ' Помощь 
        Help.Show()
    End Sub

    Private Sub СвязьToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles СвязьToolStripMenuItem1.Click
        ' Связь 
        Svyaz.Show()

    End Sub
End Class
