' Sorts up to ten readings from TextBox1 to TextBox10 into at most five groups, where each group
' holds readings closer than a tolerance to the group's first reading, and shows each group's
' member indices and largest value. Button2_Click parses every filled box into the shared table z,
' marks it free in Svobodnue, and parses the tolerance into v. Group 1 seeds at the first free
' reading. Groups 2 to 5 each seed at the next free one, take free readings in range, and pull an
' already grouped reading over when it lies closer to the new seed than the distance stored for it
' in zx. When a reading is pulled, the earlier group's list and zsMax entry are rebuilt. The steps
' must run in order from 1 to 5, because each one reads and rewrites the group boxes written
' before it.
Partial Public Class Form1
    'Расчет выборки
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Text that the parse below can't read, such as "10,4", is refused before anything changes.
        For Each box As System.Windows.Forms.TextBox In {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox20}
            If Not ProverkaChisla(box) Then Exit Sub
        Next
        ' An empty tolerance becomes "0"; with a tolerance of 0 no reading joins another, because
        ' every group test is a strict "<".
        If TextBox20.Text = "" Then TextBox20.Text = "0"
        ' The parse below only adds to zn and writes z, Svobodnue and zx entries for filled boxes,
        ' so any count or flag left from an earlier click stays unless this call, made with 1 as
        ' its sender, clears it.
        Form1_Load(1, e)
        ' Groups 1 to 5 show their member indices in TextBox11, TextBox14, TextBox15, TextBox16
        ' and TextBox17, and their largest values in TextBox21 to TextBox25. A max box is written
        ' only when its max is nonzero, so clearing them here keeps a value from the last click
        ' from showing for such a group.
        TextBox11.Text = ""
        TextBox14.Text = ""
        TextBox15.Text = ""
        TextBox16.Text = ""
        TextBox17.Text = ""
        TextBox21.Text = ""
        TextBox25.Text = ""
        TextBox24.Text = ""
        TextBox23.Text = ""
        TextBox22.Text = ""
        ' Decimal keeps k / p exact, so "0.1" becomes exactly 0.1; Val returns a Double, which is
        ' converted on assignment to l and k.
        Dim i, l, k, p As Decimal
        Dim n As String = ""
        i = 0
        l = 0
        k = 0
        p = 1
        ' Each filled box stores its value in z(x, 0) and its own index x in z(x, 1), and is
        ' marked free in Svobodnue(x). The digits after the dot are read as a whole number and
        ' scaled by p: "12.05" gives l = 12, n = "05", p = 100, k = 5, value 12.05. Without a dot,
        ' l and p stay 0 and 1, so "12" gives 12. Only "." counts as the separator, and Val reads
        ' an empty side as 0, so ".5" gives 0.5 and "5." gives 5.
        If TextBox1.Text <> "" Then
            Svobodnue(0) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            ' i walks the text one character at a time, and characters before the first dot
            ' collect in n. At the dot, the inner loop takes every remaining character as fraction
            ' text, so the outer loop ends right after it.
            While i < Len(TextBox1.Text)
                i = i + 1
                If Mid(TextBox1.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox1.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox1.Text)
                        i = i + 1
                        ' One factor of 10 is added per fraction character, so p is 10 raised to
                        ' the count of characters after the dot: "3.125" gives p = 1000 and k =
                        ' 125, so 3 + 125 / 1000 = 3.125.
                        p = p * 10
                        n = n + Mid(TextBox1.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            ' The index is stored beside the value because the group boxes list indices, and later
            ' steps turn each listed digit back into a row of z.
            z(0, 0) = l + (k / p)
            z(0, 1) = 0
            ' zn counts the filled readings.
            zn = zn + 1
        End If
        ' TextBox2 to TextBox10 repeat this parse into rows 1 to 9, and the tolerance below uses
        ' it too, so a change to the number rule must be made in all eleven copies.
        If TextBox2.Text <> "" Then
            Svobodnue(1) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox2.Text)
                i = i + 1
                If Mid(TextBox2.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox2.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox2.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox2.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(1, 0) = l + (k / p)
            z(1, 1) = 1
            zn = zn + 1
        End If
        If TextBox3.Text <> "" Then
            Svobodnue(2) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox3.Text)
                i = i + 1
                If Mid(TextBox3.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox3.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox3.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox3.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(2, 0) = l + (k / p)
            z(2, 1) = 2
            zn = zn + 1
        End If
        If TextBox4.Text <> "" Then
            Svobodnue(3) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox4.Text)
                i = i + 1
                If Mid(TextBox4.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox4.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox4.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox4.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(3, 0) = l + (k / p)
            z(3, 1) = 3
            zn = zn + 1
        End If
        If TextBox5.Text <> "" Then
            Svobodnue(4) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox5.Text)
                i = i + 1
                If Mid(TextBox5.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox5.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox5.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox5.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(4, 0) = l + (k / p)
            z(4, 1) = 4
            zn = zn + 1
        End If
        If TextBox6.Text <> "" Then
            Svobodnue(5) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox6.Text)
                i = i + 1
                If Mid(TextBox6.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox6.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox6.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox6.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(5, 0) = l + (k / p)
            z(5, 1) = 5
            zn = zn + 1
        End If
        If TextBox7.Text <> "" Then
            Svobodnue(6) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox7.Text)
                i = i + 1
                If Mid(TextBox7.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox7.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox7.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox7.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(6, 0) = l + (k / p)
            z(6, 1) = 6
            zn = zn + 1
        End If
        If TextBox8.Text <> "" Then
            Svobodnue(7) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox8.Text)
                i = i + 1
                If Mid(TextBox8.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox8.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox8.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox8.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(7, 0) = l + (k / p)
            z(7, 1) = 7
            zn = zn + 1
        End If
        If TextBox9.Text <> "" Then
            Svobodnue(8) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox9.Text)
                i = i + 1
                If Mid(TextBox9.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox9.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox9.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox9.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(8, 0) = l + (k / p)
            z(8, 1) = 8
            zn = zn + 1
        End If
        If TextBox10.Text <> "" Then
            Svobodnue(9) = 1
            n = ""
            i = 0
            l = 0
            k = 0
            p = 1
            While i < Len(TextBox10.Text)
                i = i + 1
                If Mid(TextBox10.Text, i, 1) <> "." Then
                    n = n + Mid(TextBox10.Text, i, 1)
                Else
                    l = Val(n)
                    n = ""
                    While i < Len(TextBox10.Text)
                        i = i + 1
                        p = p * 10
                        n = n + Mid(TextBox10.Text, i, 1)
                    End While
                End If
            End While
            k = Val(n)
            z(9, 0) = l + (k / p)
            z(9, 1) = 9
            zn = zn + 1
        End If
        ' Label22 shows zn after this click's additions.
        Label22.Text = zn
        '----------------------------------------------------
        n = ""
        ' The tolerance gets the same split-at-dot parse; after the empty check above, an empty
        ' box reaches here as "0" and v becomes 0.
        i = 0
        l = 0
        k = 0
        p = 1
        While i < Len(TextBox20.Text)
            i = i + 1
            If Mid(TextBox20.Text, i, 1) <> "." Then
                n = n + Mid(TextBox20.Text, i, 1)
            Else
                l = Val(n)
                n = ""
                While i < Len(TextBox20.Text)
                    i = i + 1
                    p = p * 10
                    n = n + Mid(TextBox20.Text, i, 1)
                End While
            End If
        End While
        k = Val(n)
        ' k is reused to hold the whole tolerance value.
        k = l + (k / p)
        ' v is the distance limit for every group test below, and it is compared only with the
        ' distance to a group's seed.
        v = k
        ' Group 1 is seeded with the first filled reading. Group text boxes list members as one
        ' digit per reading index, seed first, so all later code depends on indices staying 0 to 9.
        i = 0
        ' Finds the first free reading; AndAlso checks i < 10 first, so Svobodnue(10) is never
        ' read, and with no filled box i ends at 10.
        While i < 10 AndAlso Svobodnue(i) = 0
            i = i + 1
        End While
        l = 1
        ' The box gets the seed's index digit, not its value, while zsMax(1) starts at the seed's
        ' value so the max includes the seed.
        TextBox11.Text = z(i, 1)
        zsMax(1) = z(i, 0)
        zsn = 1
        Svobodnue(i) = 0
        ' Group 1 only needs to scan indices after its seed, since the seed is the first free
        ' reading and nothing before it is free.
        l = i + 1
        While l < 10
            ' Distance is measured to the seed, not between members, so members can sit nearly 2v
            ' apart: with v = 1 and seed 10, readings 9.1 and 10.9 both join even though they
            ' differ by 1.8.
            If Math.Abs(z(i, 0) - z(l, 0)) < v AndAlso Svobodnue(l) = 1 Then
                TextBox11.Text = TextBox11.Text & z(l, 1)
                ' zx(l) keeps the distance from reading l to the seed of the group holding it;
                ' groups 2 to 5 compare against it before taking the reading away.
                zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                If z(l, 0) > zsMax(1) Then zsMax(1) = z(l, 0)
                Svobodnue(l) = 0
            End If
            l = l + 1
        End While
        ' A max of 0 leaves TextBox21 empty, as cleared above.
        If zsMax(1) <> 0 Then
            TextBox21.Text = zsMax(1)
        End If
        ''''''''''''''''''''''''''''''''''
        i = 0
        l = 0
        ' Looks for any reading left free after group 1; zsn becomes 2 as soon as one is found,
        ' and when none is left i ends at 10.
        While i < 10
            If Svobodnue(i) <> 0 Then
                zsn = 2
                Exit While
            End If
            i = i + 1
        End While
        ' Reading 0 is already in group 1 or empty, so a seed found here is at least 1 and its
        ' index z(i, 1) is nonzero.
        If z(i, 1) <> 0 Then
            TextBox14.Text = z(i, 1)
            zsMax(2) = z(i, 0)
            zsn = 2
        End If
        ' These hold the rebuilt member lists of groups 1 to 4 when a reading is pulled out of one
        ' of them, and they are reset before each rebuild.
        Dim gruppa1, gruppa2, gruppa4, gruppa3 As String
        gruppa1 = ""
        gruppa2 = ""
        gruppa4 = ""
        gruppa3 = ""
        ' Marked taken before the scan, and the scan also steps over l = i, so the seed is never
        ' compared with itself. With no free reading left, i is 10 and there is nothing to scan.
        Svobodnue(i) = 0
        l = 0
        ' Unlike group 1, this scan starts at 0, because a reading before the seed can sit in
        ' group 1 and may be pulled over.
        While l < 10 AndAlso i < 10
            ' Steps past the seed so it is not tested against itself.
            If i = l Then l = l + 1
            ' A reading outside v of this seed is left where it is, free or grouped.
            If Math.Abs(z(i, 0) - z(l, 0)) < v Then
                If Svobodnue(l) = 1 Then
                    TextBox14.Text = TextBox14.Text & z(l, 1)
                    If z(l, 0) > zsMax(2) Then zsMax(2) = z(l, 0)
                    Svobodnue(l) = 0
                    zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                Else
                    ' Svobodnue(l) is 0 here, so the reading is either already in a group or its
                    ' box was never filled.
                    Dim g As Integer
                    g = 0
                    gruppa1 = ""
                    ' A reading moves only when strictly closer to this seed than to the seed that
                    ' took it; a tie leaves it in place. With v = 1 and readings 10, 10.8 and
                    ' 11.5, group 1 seeds at 10 and takes 10.8 with zx = 0.8, leaving 11.5 to seed
                    ' group 2. Since 10.8 is 0.7 from 11.5, which is less than 0.8, it moves:
                    ' TextBox11 drops from "01" to "0" and TextBox14 becomes "21".
                    If Math.Abs(z(i, 0) - z(l, 0)) < zx(l) Then

                        ' g runs from 1 to 10, and Mid past the end of the text returns "", so a
                        ' list of any length up to ten digits is copied without the digit equal to
                        ' l; CInt turns each digit back into an index.
                        While g < 10
                            g = g + 1
                            If Mid(TextBox11.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox11.Text, g, 1)) <> l Then
                                    gruppa1 = gruppa1 + Mid(TextBox11.Text, g, 1)
                                End If
                            End If
                        End While

                        g = 0
                        ' The max is recomputed over the remaining members, because the removed
                        ' reading may have been the largest; the box is rewritten each time a
                        ' larger nonzero value is met.
                        zsMax(1) = 0
                        While g < Len(gruppa1)
                            g = g + 1
                            If z(Mid(gruppa1, g, 1), 0) > zsMax(1) Then
                                zsMax(1) = z(Mid(gruppa1, g, 1), 0)
                                If zsMax(1) <> 0 Then
                                    TextBox21.Text = zsMax(1)
                                End If
                            End If
                        End While

                        TextBox11.Text = gruppa1
                        ' zx(l) now holds the distance to this seed, so a later group must come
                        ' closer still to take the reading again.
                        zx(l) = Math.Abs(z(i, 0) - z(l, 0))

                        ' The pulled reading joins group 2, and zsMax(2) grows if it is larger.
                        TextBox14.Text = TextBox14.Text & z(l, 1)
                        If z(l, 0) > zsMax(2) Then zsMax(2) = z(l, 0)
                        Svobodnue(l) = 0
                    End If
                End If
            End If
            l = l + 1
        End While
        ' Written after the scan, since readings pulled in during the scan can raise zsMax(2).
        If zsMax(2) <> 0 Then
            TextBox22.Text = zsMax(2)
        End If
        ''''''''''''''''''''''''''''''''''
        i = 0
        ' Group 3 seeds at the next free reading, using the same search as group 2.
        l = 0
        While i < 10
            If Svobodnue(i) <> 0 Then
                Exit While
            End If
            i = i + 1
        End While
        ' zsn becomes 3 only when this branch finds a seed.
        If z(i, 1) <> 0 Then
            TextBox15.Text = z(i, 1)
            zsMax(3) = z(i, 0)
            zsn = 3
        End If
        Svobodnue(i) = 0
        l = 0
        ' Scans from 0 like group 2, so readings in group 1 or group 2 can be pulled into group 3.
        While l < 10 AndAlso i < 10
            If i = l Then l = l + 1
            If Math.Abs(z(i, 0) - z(l, 0)) < v Then
                If Svobodnue(l) = 1 Then
                    TextBox15.Text = TextBox15.Text & z(l, 1)
                    If z(l, 0) > zsMax(3) Then zsMax(3) = z(l, 0)
                    Svobodnue(l) = 0
                    zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                Else
                    Dim g As Integer
                    g = 0
                    gruppa1 = ""
                    gruppa2 = ""
                    ' Same closer-than-zx rule as group 2; the reading may now come from group 1
                    ' or group 2.
                    If Math.Abs(z(i, 0) - z(l, 0)) < zx(l) Then
                        ' One pass rebuilds both earlier lists; l sits in only one of them, so the
                        ' other is copied unchanged.
                        While g < 10
                            g = g + 1
                            If Mid(TextBox11.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox11.Text, g, 1)) <> l Then
                                    gruppa1 = gruppa1 + Mid(TextBox11.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox14.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox14.Text, g, 1)) <> l Then
                                    gruppa2 = gruppa2 + Mid(TextBox14.Text, g, 1)
                                End If
                            End If
                        End While


                        ' Both maxima are recomputed even though only one list lost a member; the
                        ' untouched group's max is rebuilt from its unchanged list.
                        g = 0
                        zsMax(1) = 0
                        While g < Len(gruppa1)
                            g = g + 1
                            If z(Mid(gruppa1, g, 1), 0) > zsMax(1) Then
                                zsMax(1) = z(Mid(gruppa1, g, 1), 0)
                                If zsMax(1) <> 0 Then
                                    TextBox21.Text = zsMax(1)
                                End If
                            End If
                        End While


                        g = 0
                        zsMax(2) = 0
                        While g < Len(gruppa2)
                            g = g + 1
                            If z(Mid(gruppa2, g, 1), 0) > zsMax(2) Then
                                zsMax(2) = z(Mid(gruppa2, g, 1), 0)
                                If zsMax(2) <> 0 Then
                                    TextBox22.Text = zsMax(2)
                                End If
                            End If
                        End While

                        ' The rebuilt lists replace the boxes before the reading is appended to
                        ' group 3, so its index leaves its old box before it joins the new one.
                        TextBox11.Text = gruppa1
                        TextBox14.Text = gruppa2
                        zx(l) = Math.Abs(z(i, 0) - z(l, 0))

                        TextBox15.Text = TextBox15.Text & z(l, 1)
                        If z(l, 0) > zsMax(3) Then zsMax(3) = z(l, 0)
                        Svobodnue(l) = 0
                    End If
                End If
            End If
            l = l + 1
        End While
        If zsMax(3) <> 0 Then
            TextBox23.Text = zsMax(3)
        End If
        ''''''''''''''''''''''''''''''''''
        i = 0
        l = 0

        ' Group 4 seeds at the next free reading.
        While i < 10
            If Svobodnue(i) <> 0 Then
                Exit While
            End If
            i = i + 1
        End While
        If z(i, 1) <> 0 Then
            TextBox16.Text = z(i, 1)
            zsMax(4) = z(i, 0)
            zsn = 4
        End If
        Svobodnue(i) = 0
        ' Group 4 scans only indices after its seed, unlike groups 2 and 3, so a closer reading at
        ' a lower index stays in its earlier group.
        l = i + 1
        While l < 10
            If i = l Then l = l + 1
            If Math.Abs(z(i, 0) - z(l, 0)) < v Then
                If Svobodnue(l) = 1 Then
                    TextBox16.Text = TextBox16.Text & z(l, 1)
                    If z(l, 0) > zsMax(4) Then zsMax(4) = z(l, 0)
                    Svobodnue(l) = 0
                    zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                Else
                    Dim g As Integer
                    g = 0
                    gruppa1 = ""
                    gruppa2 = ""
                    gruppa3 = ""
                    If Math.Abs(z(i, 0) - z(l, 0)) < zx(l) Then
                        ' One pass rebuilds groups 1 to 3, dropping digit l from whichever list
                        ' holds it.
                        While g < 10
                            g = g + 1
                            If Mid(TextBox11.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox11.Text, g, 1)) <> l Then
                                    gruppa1 = gruppa1 + Mid(TextBox11.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox14.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox14.Text, g, 1)) <> l Then
                                    gruppa2 = gruppa2 + Mid(TextBox14.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox15.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox15.Text, g, 1)) <> l Then
                                    gruppa3 = gruppa3 + Mid(TextBox15.Text, g, 1)
                                End If
                            End If
                        End While
                        g = 0
                        zsMax(1) = 0
                        While g < Len(gruppa1)
                            g = g + 1
                            If z(Mid(gruppa1, g, 1), 0) > zsMax(1) Then
                                zsMax(1) = z(Mid(gruppa1, g, 1), 0)
                                If zsMax(1) <> 0 Then
                                    TextBox21.Text = zsMax(1)
                                End If
                            End If
                        End While

                        g = 0
                        zsMax(2) = 0
                        While g < Len(gruppa2)
                            g = g + 1
                            If z(Mid(gruppa2, g, 1), 0) > zsMax(2) Then
                                zsMax(2) = z(Mid(gruppa2, g, 1), 0)
                                If zsMax(2) <> 0 Then
                                    TextBox22.Text = zsMax(2)
                                End If
                            End If
                        End While


                        g = 0
                        zsMax(3) = 0
                        While g < Len(gruppa3)
                            g = g + 1
                            If z(Mid(gruppa3, g, 1), 0) > zsMax(3) Then
                                zsMax(3) = z(Mid(gruppa3, g, 1), 0)
                                If zsMax(3) <> 0 Then
                                    TextBox23.Text = zsMax(3)
                                End If
                            End If
                        End While

                        ' Each earlier box is rewritten from its rebuilt list before zx(l) is set
                        ' to the distance to group 4's seed.
                        TextBox11.Text = gruppa1
                        TextBox14.Text = gruppa2
                        TextBox15.Text = gruppa3
                        zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                        TextBox16.Text = TextBox16.Text & z(l, 1)
                        If z(l, 0) > zsMax(4) Then zsMax(4) = z(l, 0)
                        Svobodnue(l) = 0
                    End If
                End If
            End If
            l = l + 1
        End While
        If zsMax(4) <> 0 Then
            TextBox24.Text = zsMax(4)
        End If

        ''''''' 5 '''''
        i = 0
        l = 0
        ' Group 5 seeds at the next free reading.
        While i < 10
            If i = l Then l = l + 1
            If Svobodnue(i) <> 0 Then
                Exit While
            End If
            i = i + 1
        End While
        If z(i, 1) <> 0 Then
            TextBox17.Text = z(i, 1)
            zsMax(5) = z(i, 0)
            zsn = 5
        End If
        Svobodnue(i) = 0
        ' Group 5 also scans only indices after its seed.
        l = i + 1
        While l < 10
            If Math.Abs(z(i, 0) - z(l, 0)) < v Then
                ' A free reading joining group 5 gets no zx entry, because no later step reads it.
                If Svobodnue(l) = 1 Then
                    TextBox17.Text = TextBox17.Text & z(l, 1)
                    ' TextBox25 is written here as the max rises, and again after the scan.
                    If z(l, 0) > zsMax(5) Then zsMax(5) = z(l, 0) : TextBox25.Text = zsMax(5)
                    Svobodnue(l) = 0
                Else
                    Dim g As Integer
                    g = 0
                    gruppa1 = ""
                    gruppa2 = ""
                    gruppa3 = ""
                    gruppa4 = ""
                    ' Pulling works as in groups 2 to 4, now rebuilding all four earlier lists.
                    If Math.Abs(z(i, 0) - z(l, 0)) < zx(l) Then
                        While g < 10
                            g = g + 1
                            If Mid(TextBox11.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox11.Text, g, 1)) <> l Then
                                    gruppa1 = gruppa1 + Mid(TextBox11.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox14.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox14.Text, g, 1)) <> l Then
                                    gruppa2 = gruppa2 + Mid(TextBox14.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox15.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox15.Text, g, 1)) <> l Then
                                    gruppa3 = gruppa3 + Mid(TextBox15.Text, g, 1)
                                End If
                            End If
                            If Mid(TextBox16.Text, g, 1) <> "" Then
                                If CInt(Mid(TextBox16.Text, g, 1)) <> l Then
                                    gruppa4 = gruppa4 + Mid(TextBox16.Text, g, 1)
                                End If
                            End If
                        End While
                        g = 0
                        zsMax(1) = 0
                        While g < Len(gruppa1)
                            g = g + 1
                            If z(Mid(gruppa1, g, 1), 0) > zsMax(1) Then
                                zsMax(1) = z(Mid(gruppa1, g, 1), 0)
                                If zsMax(1) <> 0 Then
                                    TextBox21.Text = zsMax(1)
                                End If
                            End If
                        End While

                        g = 0
                        zsMax(2) = 0
                        While g < Len(gruppa2)
                            g = g + 1
                            If z(Mid(gruppa2, g, 1), 0) > zsMax(2) Then
                                zsMax(2) = z(Mid(gruppa2, g, 1), 0)
                                If zsMax(2) <> 0 Then
                                    TextBox22.Text = zsMax(2)
                                End If
                            End If
                        End While


                        g = 0
                        zsMax(3) = 0
                        While g < Len(gruppa3)
                            g = g + 1
                            If z(Mid(gruppa3, g, 1), 0) > zsMax(3) Then
                                zsMax(3) = z(Mid(gruppa3, g, 1), 0)
                                If zsMax(3) <> 0 Then
                                    TextBox23.Text = zsMax(3)
                                End If
                            End If
                        End While

                        g = 0
                        zsMax(4) = 0
                        While g < Len(gruppa4)
                            g = g + 1
                            If z(Mid(gruppa4, g, 1), 0) > zsMax(4) Then
                                zsMax(4) = z(Mid(gruppa4, g, 1), 0)
                                If zsMax(4) <> 0 Then
                                    TextBox24.Text = zsMax(4)
                                End If
                            End If
                        End While

                        TextBox11.Text = gruppa1
                        TextBox14.Text = gruppa2
                        TextBox15.Text = gruppa3
                        TextBox16.Text = gruppa4
                        ' zx(l) is updated for the reading pulled into group 5, matching the
                        ' earlier groups.
                        zx(l) = Math.Abs(z(i, 0) - z(l, 0))
                        TextBox17.Text = TextBox17.Text & z(l, 1)
                        If z(l, 0) > zsMax(5) Then zsMax(5) = z(l, 0)
                        Svobodnue(l) = 0
                    End If
                End If
            End If
            l = l + 1
        End While
        ' A reading still free after this step appears in no group box, since only five groups are
        ' built.
        If zsMax(5) <> 0 Then
            TextBox25.Text = zsMax(5)
        End If
        ' Label25 shows zsn, the number of the last group that received a seed.
        Label25.Text = zsn
    End Sub
End Class
