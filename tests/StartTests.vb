''' <summary>
''' Checks the state a new Game leaves: 191 cards whose cID equals their index, with names and
''' values such as Montezuma's Revenge at -50, the computers' names, 197 images in ImageList2, and
''' 150 by 190 portraits.
''' </summary>
Public Class StartTests
    <Fact> Public Sub StartBuildsTheDeckWithItsPictures()
        Using g As New Game
            Dim deck = g.Deck
            For id = 0 To 190
                Assert.Equal(id, deck(id).cID)
            Next
            Assert.Equal("Red 7", deck(7).cName)
            Assert.Equal("Montezuma's Revenge", deck(121).cName)
            Assert.Equal(-50, deck(121).cVal)
            Assert.Equal("Grimm Jack", CType(g("computers"), String())(6))
            Assert.Equal(197, CType(g("ImageList2"), ImageList).Images.Count)
            For Each portrait In {"GPic", "DPic", "MPic", "OPIC", "FPIC", "JPic"}
                Assert.Equal(New Size(150, 190), CType(g(portrait), PictureBox).Image.Size)
            Next
        End Using
    End Sub
End Class
