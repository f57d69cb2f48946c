Public Class NewGameTests
    ''' <summary>
    ''' New Game seats the number of opponents chosen and deals each seated player the same number
    ''' of cards: the one the player picks when the player deals.
    ''' </summary>
    <Fact> Public Sub NewGameSeatsTheOpponentsChosenAndDealsEachTheDealSize()
        Using g As New Game
            g("drawdelay") = 1
            Dim playerDeals = False
            g.Type("Alice")
            g.Pick(3)
            g.Answer("Form6", Sub(f)
                                  playerDeals = True
                                  CType(f.Controls("HScrollBar1"), HScrollBar).Value = 9
                                  Game.Press(f, "OK")
                              End Sub)
            g.Click("MenuNewGame_Click")
            Assert.Equal("Alice", g("playername"))
            Assert.Equal(4, g.Seated.Count(Function(s) s > 1))
            Assert.Equal(2, g.Seated(0))
            For s = 0 To 6
                If g.Seated(s) > 1 Then Assert.Equal(g.Dealt(0), g.Dealt(s)) Else Assert.Equal(0, g.Dealt(s))
            Next
            If playerDeals Then Assert.Equal(9, g.Dealt(0)) Else Assert.InRange(g.Dealt(0), 5, 14)
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub
End Class
