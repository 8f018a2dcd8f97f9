''' <summary>The study side: the level counts, memorising the cards of a level and answering Sí or No.</summary>
Public Class StudyTest
    Inherits FormTest

    ''' <summary>
    ''' "2 1 0 0 1" means two cards at level 1, one at level 2 and one at level 5.
    ''' </summary>
    Private Function Counts() As String
        Return String.Join(" ", F.BNivell1.Text, F.BNivell2.Text, F.BNivell3.Text, F.BNivell4.Text, F.BNivell5.Text)
    End Function

    Private Function Shown() As String
        Return String.Join("|", F.LMot2.Text, F.LMot1.Text, F.LEstat.Text)
    End Function

    <Fact>
    Public Sub EstatCountsTheLevelsAndALevelButtonOpensItsCards()
        ' The "curta" line has too few columns and must not count, so level 1 holds only Haus and
        ' Katze.
        Open(Card("Haus", "das", "casa", "la", 1), Card("Baum", "der", "arbre", "el", 2), "curta" & vbTab & "1", Card("Katze", "die", "gat", "el", 1), Card("Hund", "der", "gos", "el", 5))
        ' Index 3 is the Estat tab, and selecting it refreshes the level counts.
        F.TabControl1.SelectedIndex = 3
        Assert.Equal("2 1 0 0 1", Counts())
        Dim clicked = Now
        Click(F.BNivell2)
        Assert.Equal("(0) " & Format(clicked, "d-M-yy HH:mm"), F.LData2.Text)
        Assert.Equal(Format(clicked, "d-M-yy HH:mm"), Format(CDate(File.ReadAllLines("c:\targetesconfig.txt")(10)), "d-M-yy HH:mm"))
        ' Clicking a level button moves to Memoritzar, index 4.
        Assert.Equal(4, F.TabControl1.SelectedIndex)
        Assert.Equal("der Baum|el arbre|1 / 1", Shown())

        File.Delete(Words)
        F.TabControl1.SelectedIndex = 3
        Assert.Equal("0 0 0 0 0", Counts())
        ' Exactly one message box opens during the whole test.
        Assert.Single(Boxes)
    End Sub

    <Fact>
    Public Sub MemoritzarShowsEachCardWithItsMergedMeaningsAndSteps()
        Open(Card("Haus", "das", "casa", "la", 1, "Nom", "Gebäude", "edifici"), Card("Haus", "das", "llar", "la", 1), Card("Baum", "der", "arbre", "el", 2),
             Card("Zuhause", "das", "casa", "la", 1), Card("Katze", "die", "gat", "el", 1, stamp:="05-12-2026 10:00:00"), Card("Leute", "pl.", "gent", "la", 1))
        F.TabControl1.SelectedIndex = 3
        Click(F.BNivell1)
        ' Haus and Zuhause share "casa" and Haus also has "llar", so three lines merge into one
        ' card: position 1 covers three of the five level-1 lines.
        Assert.Equal("das Haus|das Zuhause|la casa|la llar|1(3) / 5", Shown())
        Assert.Equal("Gebäude|Nom edifici|djo 03-12-2026 10:00:00| 1", String.Join("|", F.LCom2.Text, F.LCom1.Text, F.LData.Text, F.LNivell.Text))
        ' The stamp decides the LData prefix and the panel colour: green for the 3 December stamp,
        ' pink for the 5 December one.
        Assert.Equal(Color.FromArgb(128, 255, 128), F.Panel2.BackColor)
        Click(F.BSeguent)
        Assert.Equal("die Katze|el gat|4 / 5", Shown())
        Assert.Equal("dsa 05-12-2026 10:00:00", F.LData.Text)
        Assert.Equal(Color.FromArgb(255, 192, 255), F.Panel2.BackColor)
        Click(F.BSeguent)
        Click(F.BSeguent)
        ' After Leute at position 5, Seguent wraps back to the merged card at 1.
        Assert.Equal("das Haus|das Zuhause|la casa|la llar|1(3) / 5", Shown())
        Click(F.Button4)
        ' Button4 steps back but stays put on the first card.
        Assert.Equal("das Haus|das Zuhause|la casa|la llar|1(3) / 5", Shown())
        Click(F.BSeguent)
        Click(F.BSeguent)
        Click(F.Button4)
        Assert.Equal("die Katze|el gat|4 / 5", Shown())

        ' The covers: Panel3 over the German side, Panel4 over the Catalan side.
        Click(F.Label2)
        Click(F.Label8)
        Assert.Equal("False False", F.Panel3.Visible & " " & F.Panel4.Visible)
        Click(F.LMot2)
        Click(F.LMot1)
        Assert.Equal("True True", F.Panel3.Visible & " " & F.Panel4.Visible)

        F.TabControl1.SelectedIndex = 3
        Click(F.BNivell3)
        ' Level 3 has no cards, so both sides stay empty, the position reads "0 / 0" and no box
        ' opens.
        Assert.Equal("||0 / 0", Shown())
        Assert.Empty(Boxes)
    End Sub

    <Fact>
    Public Sub SiAndNoMoveTheCardAndStopAtTheFirstAndLastLevels()
        Dim haus = Card("Haus", "das", "casa", "la", 1), baum = Card("Baum", "der", "arbre", "el", 1), katze = Card("Katze", "die", "gat", "el", 1), hund = Card("Hund", "der", "gos", "el", 5)
        Open(haus, baum, katze, hund)
        F.TabControl1.SelectedIndex = 3
        Click(F.BNivell1)
        Dim before = File.ReadAllText(Words)
        Click(F.BSi)
        Assert.Equal({Header, haus.Replace(vbTab & "1" & vbTab, vbTab & "2" & vbTab), baum, katze, hund}, Lines())
        ' Before rewriting the word file, Si keeps the previous content in the .tmp2.txt copy.
        Assert.Equal(before, File.ReadAllText(Words & ".tmp2.txt"))
        Assert.Equal("der Baum|el arbre|1 / 2", Shown())

        before = File.ReadAllText(Words)
        Click(F.BNo)
        Assert.Equal({"Malament !"}, Boxes)
        ' No on a level-1 card cannot go lower, so it shows "Malament !" and leaves the file as it
        ' was.
        Assert.Equal(before, File.ReadAllText(Words))
        Click(F.BSi)
        Assert.Equal("die Katze|el gat|1 / 1", Shown())
        Click(F.BSi)
        ' Answering the last level-1 card returns to the Estat tab.
        Assert.Equal(3, F.TabControl1.SelectedIndex)
        Assert.Equal("0 3 0 0 1", Counts())

        Click(F.BNivell5)
        before = File.ReadAllText(Words)
        Click(F.BSi)
        Assert.Equal({"Malament !", "Felicitats !"}, Boxes)
        ' Si at level 5 shows "Felicitats !" and does not rewrite the file.
        Assert.Equal(before, File.ReadAllText(Words))
    End Sub

    <Fact>
    Public Sub TheStepsMoveMergedCardsTogetherAndKeepWithinOneToFive()
        Open(Card("Haus", "das", "casa", "la", 4), Card("Haus", "das", "llar", "la", 4), Card("Baum", "der", "arbre", "el", 4))
        F.TextBoxConfig1.Text = "2"
        F.TextBoxConfig2.Text = "7"
        F.TabControl1.SelectedIndex = 3
        Click(F.BNivell4)
        Click(F.BSi)
        ' Column 7 holds the level. The Si step of 2 takes 4 to 6, which is capped at 5, and both
        ' Haus lines move together.
        Assert.Equal("5 5 4", String.Join(" ", Lines().Skip(1).Select(Function(l) l.Split(vbTab)(7))))
        Assert.Equal("der Baum|el arbre|1 / 1", Shown())
        Click(F.BNo)
        ' The No step of 7 takes Baum from 4 to -3, which is floored at 1.
        Assert.Equal("5 5 1", String.Join(" ", Lines().Skip(1).Select(Function(l) l.Split(vbTab)(7))))
        Assert.Equal("1 0 0 0 2", Counts())
    End Sub
End Class
