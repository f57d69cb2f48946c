''' <summary>
''' Drives the main form's menu handlers through the Game harness and checks what they leave behind:
''' the score message, the sorted and scrolled hand boxes, the rule marks and the cards each deal
''' gets, the speed delays, the help dialogs and exit. Each test opens its own Game, lays cards out
''' with Table, fires handlers with Click or Run, and reads fields, rows and box faces back.
''' </summary>
Public Class MenuTests
    <Fact> Public Sub ShowScoresListsTheSeatedPlayersTotals()
        Using g As New Game
            g("playername") = "Alice"
            ' Nothing leaves seat 1 without a hand, so its name is absent while seats 0 and 2 list
            ' the totals set below.
            g.Table(2, {}, {13}, Nothing, {14})
            Dim scores As Integer() = g("Scores")
            scores(0) = 15
            scores(2) = 140
            g.Click("MenuScores_Click")
            ' Single requires exactly one dialog; each Seen entry starts with the form type and
            ' title between bars.
            Dim shown = g.Seen.Single()
            Assert.StartsWith("MessageBoxForm|Scoretable|", shown)
            Assert.Contains("Alice" & vbTab & vbTab & ": 15", shown)
            Assert.Contains("Destiny" & vbTab & vbTab & ": 140", shown)
            Assert.DoesNotContain("Grigorian", shown)
        End Using
    End Sub

    <Fact> Public Sub SortHandOrdersThePlayersCardsAndRedrawsThem()
        Using g As New Game
            g.MarkFaces()
            g.Table(2, {}, {13, 24, 156, 2, 82, 37, 185}, {14})
            g.Click("SortpHand_Click")
            Assert.Equal({185, 156, 82, 2, 13, 24, 37}, g.Row(0))
            Assert.Equal(185, g.Face("P1"))
            Assert.Equal(37, g.Face("P7"))
        End Using
    End Sub

    ''' <summary>
    ''' A hand longer than the seven boxes shows its last cards; the scrollbar brings the others in
    ''' view, and a double-click then plays the card shown.
    ''' </summary>
    <Fact> Public Sub ScrollingAHandShowsItsOtherCards()
        Using g As New Game
            g.MarkFaces()
            g.Table(22, {}, {20, 21, 10, 11, 12, 13, 14, 15, 16}, {30, 31, 32, 33, 34, 35, 36})
            g.Run("cardupdate", 0)
            Dim bar As HScrollBar = g("PS")
            Assert.True(bar.Visible)
            ' Nine cards in seven boxes leave two out of view, so the boxes start at index 2: P1
            ' shows 10, the third card.
            Assert.Equal(10, g.Face("P1"))
            ' Moving the bar to 0 shifts the window to the start: P1 shows index 0 (20) and P7
            ' index 6 (14).
            bar.Value = 0
            g.Run("PS_Scroll", g.Main, New ScrollEventArgs(ScrollEventType.ThumbPosition, 0))
            Assert.Equal(20, g.Face("P1"))
            Assert.Equal(14, g.Face("P7"))

            g.Run("glas_reveal", 1)
            Dim computer As HScrollBar = g("GS")
            ' With seat 1's hand revealed, a bar value of 1 puts index 1 (31) in G1 and index 5
            ' (35) in G5.
            computer.Value = 1
            g.Run("GS_Scroll", g.Main, New ScrollEventArgs(ScrollEventType.ThumbPosition, 1))
            Assert.Equal(31, g.Face("G1"))
            Assert.Equal(35, g.Face("G5"))

            ' Still scrolled to 0, P2 holds 21; playing it removes it from row 0 and places it
            ' after 22 in row 7.
            g.Click("P2_DoubleClick")
            Assert.Equal({20, 10, 11, 12, 13, 14, 15, 16}, g.Row(0))
            Assert.Equal(21, g.Hands(7, 1))
        End Using
    End Sub

    <Fact> Public Sub RulesOptionsSetTheirMarksAndTheCardsOfTheNextDeal()
        Using g As New Game
            ' One digit per option in the order listed, 1 where the menu item is checked.
            Dim marks = Function() String.Join("", {"MenuStdUno", "MenuRALREDORCards", "MenuUnoLaunch", "MenuStack4", "MenuStack2", "MenuNoMad", "MenuSwitcher", "MenuDumpCards"}.Select(Function(m) If(CType(g(m), MenuItem).Checked, "1", "0")))
            Dim deal = Function()
                           g.Run("add_cards")
                           Return g.Row(8).OrderBy(Function(id) id).ToArray()
                       End Function
            Dim standard = Enumerable.Range(0, 104).Concat(Enumerable.Range(156, 8))

            g.Click("MenuStdUno_Click")
            Assert.Equal("10000000", marks())
            Assert.False(CType(g("MenuNoMad"), MenuItem).Enabled)
            Assert.Equal(standard, deal())

            g.Click("MenuStack4_Click")
            g.Click("MenuSwitcher_Click")
            g.Click("MenuDumpCards_Click")
            Assert.Equal("10010011", marks())
            Assert.Equal(standard.Concat(Enumerable.Range(164, 8)).OrderBy(Function(id) id), deal())
            g.Click("MenuStack4_Click")
            g.Click("MenuDumpCards_Click")
            Assert.Equal("10000010", marks())

            ' UnoLaunch checks MenuDumpCards again and adds ids 176 to 179 to the deal; unchecking
            ' it leaves MenuDumpCards checked.
            g.Click("MenuUnoLaunch_Click")
            Assert.Equal("10100011", marks())
            Assert.Equal(standard.Concat(Enumerable.Range(164, 8)).Concat(Enumerable.Range(176, 4)).OrderBy(Function(id) id), deal())
            g.Click("MenuUnoLaunch_Click")
            Assert.Equal("10000011", marks())

            ' This rule set clears MenuStdUno, MenuSwitcher and MenuDumpCards and checks both
            ' stack options and MenuNoMad.
            g.Click("MenuRALREDORCards_Click")
            Assert.Equal("01011100", marks())
            Assert.True(CType(g("MenuNoMad"), MenuItem).Enabled)
            ' 0 to 163, 172 to 175 and 180 to 190 make 179 ids.
            Assert.Equal(Enumerable.Range(0, 164).Concat(Enumerable.Range(172, 4)).Concat(Enumerable.Range(180, 11)), deal())
            g.Click("MenuNoMad_Click")
            g.Click("MenuStack2_Click")
            Assert.Equal("01010000", marks())
            ' With this rule set chosen, UnoLaunch also checks MenuSwitcher and MenuDumpCards, and
            ' the deal then holds every id from 0 to 190.
            g.Click("MenuUnoLaunch_Click")
            Assert.Equal("01110011", marks())
            Assert.Equal(Enumerable.Range(0, 191), deal())
        End Using
    End Sub

    ''' <summary>Each Speed entry sets its delay from the number typed; anything else gives 0.</summary>
    <Fact> Public Sub SpeedEntriesSetTheirDelays()
        Using g As New Game
            g.Type("250")
            g.Click("MenuSpdCD_Click")
            Assert.Equal(250, g("chatdelay"))
            Assert.Equal("Chat Speed (250)", CType(g("MenuSpdCD"), MenuItem).Text)
            g.Type("75")
            g.Click("Menuspdgame_Click")
            Assert.Equal(75, g("gamedelayer"))
            ' Set to 5 first, so the 0 checked below can only come from the non-numeric entry.
            g("drawdelay") = 5
            g.Type("fast")
            g.Click("MenuSpdDD_Click")
            Assert.Equal(0, g("drawdelay"))
            Assert.Equal("Draw Delay (0)", CType(g("MenuSpdDD"), MenuItem).Text)
        End Using
    End Sub

    ''' <summary>Help On Cards, Help On Rules and About each open their dialog; the help names every card.</summary>
    <Fact> Public Sub HelpAndAboutOpenTheirDialogs()
        Using g As New Game
            Dim help = ""
            For Each dialog In {"Form4", "Form8"}
                ' Each help dialog's text is collected and the dialog closed with OK; About is
                ' left unanswered.
                g.Answer(dialog, Sub(f)
                                     help &= f.Controls("TextBox1").Text
                                     Game.Press(f, "OK")
                                 End Sub)
            Next
            g.Click("MenuHelpCards_Click")
            g.Click("MenuHelpRules_Click")
            g.Click("MenuAbout_Click")
            Assert.Equal({"Form4|Help On Cards|", "Form8|Help On Rules|", "Form5|About|"}, g.Seen)
            For Each card In g.Deck.Take(191)
                Assert.Contains(card.cName, help)
            Next
        End Using
    End Sub

    <Fact> Public Sub ExitClosesTheProgram()
        Using g As New Game
            g.Click("Menu_Exit_Click")
            Assert.True(g.Main.IsDisposed)
        End Using
    End Sub
End Class
