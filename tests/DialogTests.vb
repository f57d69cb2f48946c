Public Class DialogTests
    <Fact> Public Sub AWildTakesTheColourChosen()
        Using g As New Game
            g.Table(2, {25, 23}, {156, 13}, {47, 34})
            g.Answer("Form2", Sub(f) Game.Press(f, "Blue"))
            g.Click("P1_DoubleClick")
            Assert.Equal("Form2|Pick A Color|", g.Seen.Single())
            Assert.Equal("B"c, g("currentcolor"))
            Assert.Equal("Blue", CType(g("DCColor"), Label).Text)
            Assert.Equal({2, 156}, g.Row(7))
            Assert.Equal({47, 34, 23}, g.Row(1))
            Assert.Equal(0, g("currentplayer"))
        End Using
    End Sub

    ''' <summary>
    ''' Change Hands swaps the player's hand with the opponent chosen (the first one listed when the
    ''' player confirms at once); an opponent holding 188 or 189 spends it instead and keeps their
    ''' hand. A computer swaps with the seat still in the hand that holds the fewest cards.
    ''' </summary>
    <Fact> Public Sub ChangeHandsSwapsWithTheOpponentChosenUnlessTheyDefend()
        Using g As New Game
            g.Table(2, {37, 33}, {168, 13, 15}, {34, 36}, {24, 26, 27})
            g.Choose("Destiny")
            g.Click("P1_DoubleClick")
            Assert.Equal({24, 26, 27}, g.Row(0))
            Assert.Equal({13, 15, 37}, g.Row(2))
            Assert.Equal({34, 36, 33}, g.Row(1))

            For Each defender In {188, 189}
                g.Table(2, {25, 37, 33}, {168, 13, 15}, {34, 36}, {24, defender})
                g.Choose("Destiny")
                g.Click("P1_DoubleClick")
                Assert.Equal({13, 15}, g.Row(0))
                Assert.Equal({24, 37}, g.Row(2))
                Assert.Equal({2, 168, defender}, g.Row(7))
            Next

            g.Table(2, {37, 33}, {168, 13, 15}, {34, 36}, {24, 26, 27})
            g.Click("P1_DoubleClick")
            Assert.Equal({34, 36}, g.Row(0))

            g.Table(2, {25}, {13, 15, 17}, {168, 34, 36}, {}, {24, 26, 27, 37})
            g.Seated(2) = 1
            g("currentplayer") = 1
            g.Run("computerplays")
            Assert.Equal({34, 36}, g.Row(0))
            Assert.Equal({13, 15, 17}, g.Row(1))
        End Using
    End Sub

    <Fact> Public Sub GlasnostRevealsTheChosenOpponentsCards()
        Using g As New Game
            g.MarkFaces()
            g.Table(2, {37, 33}, {186, 13}, {34, 36}, {24, 26})
            g.Choose("Destiny")
            g.Click("P1_DoubleClick")
            Assert.True(g.Deck(24).cglas)
            Assert.True(g.Deck(26).cglas)
            Assert.False(g.Deck(34).cglas)
            Assert.Equal(24, g.Face("D1"))
            Assert.Equal(191, g.Face("G1"))

            g.Table(2, {37, 33}, {186, 13}, {34, 36}, {24, 26})
            g.Click("P1_DoubleClick")
            Assert.True(g.Deck(34).cglas)
        End Using
    End Sub

    ''' <summary>
    ''' Mutual Assured Destruction puts out its player and the opponent chosen: the first one listed
    ''' when the player confirms at once.
    ''' </summary>
    <Fact> Public Sub MutualAssuredDestructionPutsOutThePlayerAndTheTarget()
        Using g As New Game
            g.Click("MenuNoMad_Click")
            Dim atTheSheet() As Integer = Nothing
            For Each target In {"Destiny", Nothing}
                g.Table(32, {}, {184, 13}, {34, 36}, {24, 26})
                If target IsNot Nothing Then g.Choose(target)
                g.Answer("Form7", Sub(f)
                                      atTheSheet = g.Seated.ToArray()
                                      Game.Press(f, "OK")
                                  End Sub)
                g.Click("P1_DoubleClick")
                Assert.Equal(If(target Is Nothing, {1, 1, 2}, {1, 2, 1}), atTheSheet.Take(3))
            Next
        End Using
    End Sub
End Class
