<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as a user does: the form is shown, the text boxes are typed into and the buttons
' are clicked. The losses are 3.5, 5.5, 7 and 9 for 1x2 to 1x5 and 0.5 per stage unless a test
' says otherwise.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly form As New Form1()

    Public Sub New()
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
    End Sub

    Private Sub Group(tolerance As String, readings As String)
        Dim values = readings.Split(" "c)
        For i = 0 To 9
            form.Controls("TextBox" & (i + 1)).Text = If(i < values.Length, values(i), "")
        Next
        form.TextBox20.Text = tolerance
        form.Button2.PerformClick()
    End Sub

    Private Function Calculate(Optional losses As String = "3.5 5.5 7 9 10 11 12 13 14", Optional stage As String = "0.5") As Decimal
        Dim values = losses.Split(" "c)
        For k = 0 To values.Length - 1
            form.Controls("TextBox" & (26 + k)).Text = values(k)
        Next
        form.TextBox13.Text = stage
        form.Button1.PerformClick()
        Return CDec(form.TextBox18.Text)
    End Function

    Private Shared Function Rows(box As TextBox) As String()
        Return box.Text.Split(ControlChars.Lf).Select(Function(r) String.Join(" ", r.Split({" "c, ControlChars.Cr}, StringSplitOptions.RemoveEmptyEntries))).Where(Function(r) r <> "").ToArray()
    End Function

    <Fact>
    Public Sub StartShowsBothTablesAsFiveRowsOfZeros()
        Assert.Equal(Enumerable.Repeat("0 0 0 0 0", 5), Rows(form.TextBox12))
        Assert.Equal(Enumerable.Repeat("0 0 0 0 0", 5), Rows(form.TextBox19))
    End Sub

    <Fact>
    Public Sub GroupingMovesAReadingToTheCloserSeed()
        Group("0.5", "10 10.4 10.7 15 15.2 20")
        Assert.Equal({"0", "21", "34", "5", ""}, {form.TextBox11.Text, form.TextBox14.Text, form.TextBox15.Text, form.TextBox16.Text, form.TextBox17.Text})
        Assert.Equal({10D, 10.7D, 15.2D, 20D}, {CDec(form.TextBox21.Text), CDec(form.TextBox22.Text), CDec(form.TextBox23.Text), CDec(form.TextBox24.Text)})
        Assert.Equal("6", form.Label22.Text)
        Assert.Equal("4", form.Label25.Text)
        ' Reading 4 joined group 3 as a free reading and still moves to group 4's closer seed.
        Group("1", "0 10 20 21.5 20.9")
        Assert.Equal({"0", "1", "2", "34"}, {form.TextBox11.Text, form.TextBox14.Text, form.TextBox15.Text, form.TextBox16.Text})
        ' With no free reading left there is no group 2 for reading 1 to move to.
        Group("0.5", "0.3 0.1")
        Assert.Equal({"01", ""}, {form.TextBox11.Text, form.TextBox14.Text})
        Assert.Equal("1", form.Label25.Text)
    End Sub

    <Fact>
    Public Sub GroupingTwoReadingsMovedAwayLeavesTheOtherMembers()
        Group("1", "10 20 20.6 20.7 21")
        Assert.Equal({"0", "1", "423"}, {form.TextBox11.Text, form.TextBox14.Text, form.TextBox15.Text})
        Assert.Equal("3", form.Label25.Text)
    End Sub

    <Fact>
    Public Sub EmptyToleranceBecomesZeroAndJoinsNothing()
        Group("", "10 10")
        Assert.Equal("0", form.TextBox20.Text)
        Assert.Equal({"0", "1"}, {form.TextBox11.Text, form.TextBox14.Text})
        Assert.Equal("2", form.Label25.Text)
    End Sub

    ' One group: 10.2 + 1x2 (two readings) + 0.5. Two groups: 1x2 + 12 + 1 stage each.
    ' Three groups: a 1x2 root with group 3 on it and groups 1, 2 on a second 1x2: 11 + 8.
    ' Four groups: a 1x3 root with groups 3, 4 on it and groups 1, 2 on a 1x2: 11 + 10. With group
    ' 4 at 9, a 1x2 root with group 4 on it and groups 1-3 on a 1x3: 3.5 + 5.5 + 3 + 1.
    <Theory>
    <InlineData("10 10.2", 14.2)>
    <InlineData("10 12", 16.5)>
    <InlineData("10 11 14", 19)>
    <InlineData("10 11 12 14", 21)>
    <InlineData("1 2 3 9", 13)>
    Public Sub CalculationForOneToFourGroups(readings As String, expected As Double)
        Group("0.5", readings)
        Assert.Equal(CDec(expected), Calculate())
    End Sub

    ' Groups 1 to 5 with highest readings 1 to 5. The best of the twelve trees is a 1x2 root
    ' feeding a 1x3 (groups 1-3, 10 each) and a 1x2 (groups 4, 5, 8 each): 5 + 8.
    <Fact>
    Public Sub CalculationForFiveGroupsTakesTheBestTree()
        Group("0.5", "1 2 3 4 5")
        Assert.Equal("5", form.Label25.Text)
        Assert.Equal(13D, Calculate())
        ' With losses of 1000 every tree costs over 1000, and the single 1x5 is still found.
        Assert.Equal(1005.5D, Calculate("1000 1000 1000 1000 1000 1000 1000 1000 1000"))
    End Sub

    ' An empty side of the dot, or an empty field, counts as 0: "10." is 10 and ".5" is 0.5.
    <Fact>
    Public Sub EmptyPartOfANumberCountsAsZero()
        Group("0.5", "10. .2")
        Assert.Equal({10D, 0.2D}, {CDec(form.TextBox21.Text), CDec(form.TextBox22.Text)})
        Assert.Equal(14D, Calculate("3.", ".5"))
        Assert.Equal(13D, Calculate("3.", ""))
    End Sub

    ' Only digits with at most one dot are read: "10,4" and "0,5" are refused with a message
    ' before anything changes.
    <Fact>
    Public Sub TextThatIsNotAPlainNumberIsRefused()
        Dim messages = 0
        Using closer As New Timer With {.Interval = 50}
            AddHandler closer.Tick, Sub()
                                        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot form).ToList()
                                            messages += 1
                                            f.Close()
                                        Next
                                    End Sub
            closer.Start()
            Group("0.5", "10,4 10")
            Assert.Equal("", form.Label22.Text)
            Group("0.5", "10 12")
            form.TextBox13.Text = "0,5"
            form.Button1.PerformClick()
            Assert.Equal("", form.TextBox18.Text)
        End Using
        Assert.Equal(2, messages)
    End Sub

    ' With a cheap 1x3 the best tree is a 1x3 root with groups 4, 5 on it (1.5 each) and
    ' groups 1-3 on a second 1x3 (3 each): 5 + 1.5. With group 5 far above the rest it is a 1x2
    ' root with group 5 on it, 3.5 + 20.5, and the root is noted in column 0 of group 1's row.
    <Theory>
    <InlineData("1 2 3 4 5", "10 1 10 10 10 10 10 10 10", 6.5, "0 3 3.3 3 1|0 0 3.3 3 1|0 0 3.3 3 1|0 0 3 1 1|0 0 3 1 1")>
    <InlineData("1 2 3 4 20", "3.5 5.5 30 9 10 11 12 13 14", 24, "2 2.2 2.3 3 1|0 2.2 2.3 3 1|0 2.2 2.3 3 1|0 2.2 2 1 1|0 2 1 1 1")>
    Public Sub CalculationForFiveGroupsShowsTheChosenTree(readings As String, losses As String, expected As Double, tree As String)
        Group("0.5", readings)
        Assert.Equal(CDec(expected), Calculate(losses))
        Assert.Equal(tree.Split("|"c), Rows(form.TextBox12))
    End Sub

    <Fact>
    Public Sub MenuItemsOpenTheirWindows()
        form.ПомощьToolStripMenuItem.PerformClick()
        form.СвязьToolStripMenuItem.PerformClick()
        form.СвязьToolStripMenuItem1.PerformClick()
        Dim open = Application.OpenForms.Cast(Of Form)().ToList()
        Assert.Contains(open, Function(f) TypeOf f Is Help AndAlso f.Text = "Помощь")
        Assert.Contains(open, Function(f) f.GetType() Is GetType(Help1))
        Assert.Contains(open, Function(f) TypeOf f Is Svyaz)
        For Each f In open.Where(Function(o) o IsNot form)
            f.Close()
        Next
        form.ПомощьToolStripMenuItem.PerformClick()
        Dim reopened = Application.OpenForms.OfType(Of Help)().Single()
        Assert.False(open.Contains(reopened))
        reopened.Close()
    End Sub
End Class
