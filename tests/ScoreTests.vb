Public Class ScoreTests
    ''' <summary>What the score sheet shows: each seat's round score, then the names and totals.</summary>
    Private Shared Function Sheet(ByVal g As Game) As List(Of String)
        Dim shown As New List(Of String)
        g.Answer("Form7", Sub(f)
                              For Each label In {"Label2", "Label3", "Label5", "Label7", "Label9", "Label11", "Label13"}
                                  shown.Add(f.Controls(label).Text)
                              Next
                              For Each list In {"ListBox16", "ListBox15"}
                                  shown.Add(String.Join(",", CType(f.Controls(list), ListBox).Items.Cast(Of Object)()))
                              Next
                              Game.Press(f, "OK")
                          End Sub)
        Return shown
    End Function

    ''' <summary>
    ''' A hand that ends is scored onto the running totals and the next hand is dealt, its size
    ''' picked by the player who won; once a total passes 1000 the lowest total wins the game.
    ''' </summary>
    <Fact> Public Sub AHandEndsIsScoredAndTheGameEndsPast1000()
        Using g As New Game
            g("playername") = "Alice"
            g("drawdelay") = 1
            g.Table(2, {}, {5}, {19, 88}, {156})
            Dim shown = Sheet(g)
            g.Pick(6)
            g.Click("P1_DoubleClick")
            Assert.Equal({"0", "29", "50", "0", "0", "0", "0", "Alice,Grigorian,Destiny", "0,29,50"}, shown)
            Assert.Equal({0, 29, 50}, CType(g("Scores"), Integer()).Take(3))
            Assert.Contains("MessageBoxForm|Shuffler|Time To Shuffle", g.Seen)
            Assert.Equal({6, 6, 6, 0, 0, 0, 0}, g.Dealt)

            g.Table(2, {}, {5}, {19, 88}, {156})
            g.Seen.Clear()
            CType(g("Scores"), Integer())(1) = 990
            g.Click("P1_DoubleClick")
            Assert.Equal(1019, CType(g("Scores"), Integer())(1))
            Assert.DoesNotContain("MessageBoxForm|Shuffler|Time To Shuffle", g.Seen)
            Assert.Equal("I foresaw your win..", CType(g("gchat"), Label).Text)
        End Using
    End Sub

    ''' <summary>
    ''' The round scores of the cards that change them: plain values, a carried infection and Aids,
    ''' Mystery Wild, Deflection, Yellow 69, Holy Defender, and Quitter with Fucker.
    ''' </summary>
    <Fact> Public Sub SpecialCardsChangeTheRoundScore()
        Using g As New Game
            g.Table(2, {}, {5, 88, 156, 183}, {185, 2}, {173, 8}, {180, 3}, {181, 156, 9}, {189, 9, 88}, {187, 188})
            CType(g("infected"), Integer())(1) = 10
            g("currentplayer") = -1
            Dim shown = Sheet(g)
            g.Run("scorehands")
            Assert.Equal({"70", "55", "88", "153", "69", "14", "1200"}, shown.Take(7))
            Assert.Equal(30, CType(g("infected"), Integer())(1))
        End Using
    End Sub

    ''' <summary>
    ''' Shitter adds the hand's highest round score; Montezuma's Revenge brings its holder's other
    ''' cards back at the next deal.
    ''' </summary>
    <Fact> Public Sub ShitterAndMontezumasRevengeCarryOver()
        Using g As New Game
            g("drawdelay") = 1
            g.Table(2, {}, {121, 1}, {190, 4}, {156, 88})
            g("currentplayer") = -1
            g("lastplayer") = 2
            Dim shown = Sheet(g)
            g.Run("scorehands")
            Assert.Equal({"-49", "74", "70"}, shown.Take(3))
            Assert.Equal(1, g.Hands(0, 0))
            Assert.Equal(g.Dealt(1) + 1, g.Dealt(0))
            Assert.Equal(-1, CType(g("monte"), Integer())(254))
        End Using
    End Sub
End Class
