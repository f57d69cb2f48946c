Public Class RuleTests
    ''' <summary>Whether the player may play card on top, holding the other cards too.</summary>
    Private Shared Function Plays(ByVal g As Game, ByVal top As Integer, ByVal card As Integer, ByVal ParamArray others() As Integer) As Boolean
        g.Table(top, {}, {card}.Concat(others).ToArray(), {34})
        Return g.Run("isplayable", 0, 0)
    End Function

    <Fact> Public Sub IsplayableMatchesColourNumberAndTheirPairs()
        Using g As New Game
            Assert.True(Plays(g, 7, 3))
            Assert.True(Plays(g, 7, 17))
            Assert.False(Plays(g, 7, 13))
            Assert.True(Plays(g, 7, 156))
            Assert.True(Plays(g, 17, 183))
            Assert.False(Plays(g, 19, 6))
            Assert.True(Plays(g, 19, 6, 181))
            Assert.True(Plays(g, 16, 9, 181))
            Assert.True(Plays(g, 16, 181))
            Assert.True(Plays(g, 181, 9))
            Assert.True(Plays(g, 88, 144))
            Assert.True(Plays(g, 150, 82))
            Assert.True(Plays(g, 149, 84))
            Assert.True(Plays(g, 90, 146))
            Assert.True(Plays(g, 148, 80))
            Assert.True(Plays(g, 86, 145))
            Assert.False(Plays(g, 149, 82))
            Assert.False(Plays(g, 2, 190, 13))
            Assert.True(Plays(g, 189, 190, 13))
        End Using
    End Sub

    ''' <summary>While a draw is pending only the answers to it play, the stacks only with their options.</summary>
    <Fact> Public Sub IsplayableUnderAPendingDraw()
        Using g As New Game
            Dim pending = Function(top As Integer, affected As Integer, card As Integer) As Boolean
                              g.Table(top, {}, {card}, {34})
                              g("affected") = affected
                              g("drawcount") = 4
                              Return g.Run("isplayable", 0, 0)
                          End Function
            For Each answer In {185, 188, 189}
                Assert.True(pending(160, 3, answer))
            Next
            Assert.False(pending(160, 3, 15))
            Assert.True(pending(160, 3, 161))
            Assert.True(pending(160, 3, 172))
            Assert.False(pending(160, 3, 178))
            Assert.True(pending(172, 3, 183))
            Assert.False(pending(160, 3, 183))
            Assert.True(pending(84, 4, 90))
            Assert.False(pending(84, 4, 146))
            g.Click("MenuStack4_Click")
            g.Click("MenuStack2_Click")
            Assert.False(pending(160, 3, 161))
            Assert.False(pending(160, 3, 172))
            Assert.False(pending(84, 4, 90))
            Assert.True(pending(84, 4, 189))
        End Using
    End Sub

    ''' <summary>Turns pass to the next seat in play, in the direction set, past skipped seats, or to a replay.</summary>
    <Fact> Public Sub WhosnextFollowsDirectionSkipsAndReplay()
        Using g As New Game
            Dim turn = Function(current As Integer, direction As Integer, skip As Integer, replay As Integer)
                           g.Table(2, {}, {13}, {14}, Nothing, {15}, Nothing, {16})
                           g("currentplayer") = current
                           g("direction") = direction
                           g("skipplayer") = skip
                           g("replay") = replay
                           g("nextplayer") = 5
                           g.Run("whosnext")
                           Return {CInt(g("currentplayer")), CInt(g("nextplayer")), CInt(g("skipplayer")), CInt(g("replay"))}
                       End Function
            Assert.Equal({3, 5, 0, 0}, turn(1, 0, 0, 0))
            Assert.Equal({5, 0, 0, 0}, turn(1, 0, 1, 0))
            Assert.Equal({0, 1, 0, 0}, turn(1, 0, 2, 0))
            Assert.Equal({0, 1, 0, 0}, turn(5, 0, 0, 0))
            Assert.Equal({0, 5, 0, 0}, turn(1, 1, 0, 0))
            Assert.Equal({3, 1, 0, 0}, turn(0, 1, 1, 0))
            Assert.Equal({5, 0, 0, 0}, turn(1, 0, 0, 1))
            Assert.Equal({5, 3, 0, 0}, turn(1, 1, 1, 1))
            Assert.Equal({1, 5, 0, 0}, turn(1, 0, 0, 2))
        End Using
    End Sub

    ''' <summary>
    ''' A spreader makes every other seat draw and keeps the turn; a seat holding Deflection sends
    ''' its share back to the player of the card and takes the turn.
    ''' </summary>
    <Fact> Public Sub SpreademDrawsForEveryOtherSeatUnlessDeflected()
        Using g As New Game
            Dim pile = Enumerable.Range(20, 10).ToArray()
            g.Table(146, pile, {13}, {34}, {36, 35}, {37})
            g.Run("spreadem", 2)
            Assert.Equal({1, 3, 4, 3}, g.Count.Take(4))
            Assert.Equal(2, g("replay"))

            g.Table(146, pile, {13}, {34}, {180, 36}, {37})
            g.Run("spreadem", 2)
            Assert.Equal({3, 3, 2, 3}, g.Count.Take(4))
            Assert.Equal(1, g("replay"))
            Assert.Equal(2, g("nextplayer"))
        End Using
    End Sub

    ''' <summary>
    ''' A computer plays its first card that plays; with none it draws one and plays it if it
    ''' plays; under a pending draw it takes the cards.
    ''' </summary>
    <Fact> Public Sub ComputerplaysPlaysDrawsOrTakesThePenalty()
        Using g As New Game
            g.Table(2, {25}, {13}, {34, 7, 9})
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal({2, 7}, g.Row(7))
            Assert.Equal({34, 9}, g.Row(1))
            Assert.Equal(0, g("currentplayer"))

            g.Table(2, {25, 5}, {13}, {34})
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal({2, 5}, g.Row(7))
            Assert.Equal({34}, g.Row(1))

            g.Table(160, {20, 21, 22, 23, 25}, {13}, {34, 24})
            g("currentcolor") = "B"c
            g("affected") = 3
            g("drawcount") = 4
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal(6, g.Count(1))
            Assert.Equal({160}, g.Row(7))
            Assert.Equal(0, g("drawcount"))
            Assert.Equal(0, g("currentplayer"))

            g.Table(22, {25}, {13}, {156, 1, 3, 4, 5, 15})
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal({22, 156}, g.Row(7))
            Assert.Equal("R"c, g("currentcolor"))
        End Using
    End Sub

    ''' <summary>Aids splits a pending draw between two players, the larger half to the player who set it.</summary>
    <Fact> Public Sub AidsSplitsAPendingDrawInTwo()
        Using g As New Game
            For Each affected In {7, 9}
                g.Table(2, Enumerable.Range(20, 10).ToArray(), {13}, {34})
                g("affected") = affected
                g("drawcount") = 3
                g("lastplayer") = 1
                g("nextplayer") = 1
                g.Run("aids", 0)
                Assert.Equal({2, 3}, g.Count.Take(2))
            Next
        End Using
    End Sub

    ''' <summary>Every way a computer sorts its hand keeps all its cards, whatever they are.</summary>
    <Fact> Public Sub SortcardsKeepsAnyMixOfTheDecksCards()
        Using g As New Game
            Dim everyCard = Enumerable.Range(0, 191).Reverse().ToArray()
            For Each how In {1, 2, 3, 4, 6}
                g.Table(2, {}, {13}, everyCard)
                g.Run("sortcards", 1, how)
                Assert.Empty(g.Seen)
                Assert.Equal(Enumerable.Range(0, 191), g.Row(1).OrderBy(Function(id) id))
            Next
            Assert.Equal({190, 187}, g.Row(1).Take(2))
            g.Table(2, {}, {13}, everyCard)
            g.Run("sortcards", 1, 3)
            Dim values = g.Row(1).Select(Function(id) g.Deck(id).cVal).ToArray()
            Assert.Equal(values.OrderByDescending(Function(v) v), values)
        End Using
    End Sub

    ''' <summary>Fucker reverses the direction, which the box shows, and sends a pending draw back.</summary>
    <Fact> Public Sub FuckerSendsAPendingDrawBack()
        Using g As New Game
            g.MarkFaces()
            g.Table(84, {25, 26, 27}, {188, 13}, {34}, {35})
            g("affected") = 4
            g("drawcount") = 2
            g("lastplayer") = 1
            g.Click("P1_DoubleClick")
            Assert.Equal({34, 27, 26}, g.Row(1))
            Assert.Equal({35}, g.Row(2))
            Assert.Equal(1, g("direction"))
            Assert.Equal(196, g.Face("DirectionBox"))
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub

    ''' <summary>An X dumps its player's cards of its colour under it; dumping the last ones ends the hand.</summary>
    <Fact> Public Sub AnXThatDumpsTheLastCardsEndsTheHand()
        Using g As New Game
            g.Table(2, {25}, {13}, {164, 3, 5})
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal({2, 3, 5, 164}, g.Row(7))
            Assert.Equal(-1, g("currentplayer"))
            Assert.Equal(1, g("lastplayer"))
        End Using
    End Sub

    ''' <summary>
    ''' A player who draws instead of answering a computer's Glasnost gives the turn back to it, and
    ''' the turn comes back to the player with nothing pending.
    ''' </summary>
    <Fact> Public Sub AGlasnostLeftUnansweredEnds()
        Using g As New Game
            g.Table(2, {25, 26, 27}, {189, 13}, {186, 34}, {36})
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal(0, g("currentplayer"))
            Dim deadline = Date.Now.AddSeconds(5)
            g("gamedelayer") = 1
            g.Watch = Sub() If Date.Now > deadline Then g("currentplayer") = -2
            g.Click("DRAW_DoubleClick")
            Assert.Equal(0, g("currentplayer"))
            Assert.Equal(0, g("affected"))
            Assert.Equal({189, 13}, g.Row(0))
        End Using
    End Sub

    ''' <summary>A Glasnost answered with Fucker ends there: the player may draw again.</summary>
    <Fact> Public Sub AGlasnostAnsweredWithFuckerEnds()
        Using g As New Game
            g.Table(2, {25, 26, 27}, {186, 13, 15}, {188, 34, 36})
            g.Choose("Grigorian")
            g.Click("P1_DoubleClick")
            Assert.Equal({2, 186, 188}, g.Row(7))
            g.Click("DRAW_DoubleClick")
            Assert.Equal(3, g.Count(0))
        End Using
    End Sub
End Class
