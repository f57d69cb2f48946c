Public Class DrawTests
    ''' <summary>A card drawn that plays is offered; played, the turn goes on from it.</summary>
    <Fact> Public Sub DrawingACardThatPlaysOffersToPlayIt()
        Using g As New Game
            g.Table(2, {25, 24, 5}, {13}, {19, 47})
            g.Reply("MessageBoxForm", "Yes")
            g.Click("DRAW_DoubleClick")
            Assert.Equal("MessageBoxForm||The Card you drew plays. Do you wish to play it?", g.Seen.Single())
            Assert.Equal({2, 5, 47}, g.Row(7))
            Assert.Equal({13}, g.Row(0))
            Assert.Equal({25, 24}, g.Row(8))
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub

    ''' <summary>A pending draw is taken from the draw pile, one card less with Luck O The Irish.</summary>
    <Fact> Public Sub DrawingTakesThePendingPenalty()
        Using g As New Game
            g.Table(160, {25, 26, 20, 21, 22}, {182, 13}, {19, 47})
            g("currentcolor") = "B"c
            g("affected") = 3
            g("drawcount") = 4
            g.Click("DRAW_DoubleClick")
            Assert.Equal({182, 13, 22, 21, 20}, g.Row(0))
            Assert.Equal(0, g("drawcount"))
            Assert.Equal(0, g("affected"))
            Assert.Equal({160, 19}, g.Row(7))
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub

    ''' <summary>An empty draw pile is refilled with the discards; the top discard stays.</summary>
    <Fact> Public Sub AnEmptyDrawPileIsRefilledFromTheDiscards()
        Using g As New Game
            g.Table(2, {24}, {13}, {47, 19})
            g.Fill(7, {30, 31, 2})
            g.Click("DRAW_DoubleClick")
            Assert.Contains("MessageBoxForm|Shuffler|Time To Shuffle", g.Seen)
            Assert.Equal({13, 24}, g.Row(0))
            Assert.Equal({2, 47}, g.Row(7))
            Assert.Equal({30, 31}, g.Row(8).OrderBy(Function(id) id))
        End Using
    End Sub
End Class
