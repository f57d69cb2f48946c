Public Class PlayTests
    ''' <summary>
    ''' A double-clicked card that plays goes on the discard pile with its effect (a Skip passes
    ''' seat 1), the colour box follows, and the computers play up to the player's next turn.
    ''' </summary>
    <Fact> Public Sub PlayingACardRunsTheComputersUpToThePlayersTurn()
        Using g As New Game
            g.Table(2, {23}, {82, 13}, {47, 19}, {9, 23})
            g.Click("P1_DoubleClick")
            Assert.Equal({2, 82, 9}, g.Row(7))
            Assert.Equal({13}, g.Row(0))
            Assert.Equal({47, 19}, g.Row(1))
            Assert.Equal({23}, g.Row(2))
            Assert.Equal(0, g("currentplayer"))
            Assert.Equal("Red", CType(g("DCColor"), Label).Text)
        End Using
    End Sub

    ''' <summary>An unplayable card, or a double-click while a computer plays, changes nothing.</summary>
    <Fact> Public Sub AnUnplayableCardOrAClickOutOfTurnChangesNothing()
        Using g As New Game
            g.Table(2, {23}, {13, 3}, {47, 19}, {9, 24})
            g.Click("P1_DoubleClick")
            Assert.Equal({13, 3}, g.Row(0))
            Assert.Equal({2}, g.Row(7))
            Assert.Equal(0, g("currentplayer"))

            g("drawdelay") = 1
            Dim clicked = False
            g.Watch = Sub()
                          If Not clicked AndAlso CInt(g("currentplayer")) = 1 AndAlso CInt(g("flying")) = 1 Then
                              clicked = True
                              g.Main.BeginInvoke(Sub() g.Click("P1_DoubleClick"))
                          End If
                      End Sub
            g.Click("P2_DoubleClick")
            Assert.True(clicked)
            Assert.Equal({2, 3, 47, 9}, g.Row(7))
            Assert.Equal({13}, g.Row(0))
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub
End Class
