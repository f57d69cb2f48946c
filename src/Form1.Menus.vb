' Handles the main form's menu commands and hand scroll bars: rule-option checkmarks, delay
' settings, helper dialogs, a debug edit menu and starting a new game, plus drawing the visible
' part of each seat's hand. A new game resets the per-seat arrays, uses one Form6 dialog to ask
' for the opponent count (and the card count when seat 0 deals), fills seats at random, picks a
' dealer, then calls add_cards, Shuffle_Cards and deal_cards in that order. cardupdate works out
' which slice of a hand to show, moves that seat's scroll bar to match, and hands the slice start
' to card_draw, which paints it. Seat 0 has seven picture slots and seats 1 to 6 have five each;
' all of this shares the form-level arrays hands, totalcards, PlayersIn and deck.
Option Strict On
Partial Public Class Form1
    ''' <summary>
    ''' Applies a fixed preset of option checkmarks whatever their earlier state, and enables
    ''' MenuNoMad before checking it.
    ''' </summary>
    Private Sub MenuRALREDORCards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuRALREDORCards.Click
        MenuStdUno.Checked = False
        MenuRALREDORCards.Checked = True
        MenuUnoLaunch.Checked = False
        MenuStack4.Checked = True
        MenuStack2.Checked = True
        MenuSwitcher.Checked = False
        MenuDumpCards.Checked = False
        MenuNoMad.Enabled = True
        MenuNoMad.Checked = True
    End Sub

    ''' <summary>
    ''' Turning this option on also checks MenuSwitcher and MenuDumpCards; turning it off leaves
    ''' those two as they are.
    ''' </summary>
    Private Sub MenuUnoLaunch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuUnoLaunch.Click
        If MenuUnoLaunch.Checked = False Then
            MenuUnoLaunch.Checked = True
            MenuSwitcher.Checked = True
            MenuDumpCards.Checked = True
        Else
            MenuUnoLaunch.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Plain toggle of the checkmark; this and the next four handlers change nothing else.
    ''' </summary>
    Private Sub MenuStack4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStack4.Click
        If MenuStack4.Checked = True Then
            MenuStack4.Checked = False
        Else
            MenuStack4.Checked = True
        End If
    End Sub

    Private Sub MenuStack2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuStack2.Click
        If MenuStack2.Checked = True Then
            MenuStack2.Checked = False
        Else
            MenuStack2.Checked = True
        End If
    End Sub

    Private Sub MenuSwitcher_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSwitcher.Click
        If MenuSwitcher.Checked = False Then
            MenuSwitcher.Checked = True
        Else
            MenuSwitcher.Checked = False
        End If
    End Sub
    Private Sub MenuDumpCards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuDumpCards.Click
        If MenuDumpCards.Checked = False Then
            MenuDumpCards.Checked = True
        Else
            MenuDumpCards.Checked = False
        End If
    End Sub
    Private Sub MenuNoMad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuNoMad.Click
        If MenuNoMad.Checked = False Then
            MenuNoMad.Checked = True
        Else
            MenuNoMad.Checked = False
        End If
    End Sub


    ''' <summary>
    ''' Form8 is shown modally, so the game form waits until it is closed.
    ''' </summary>
    Private Sub MenuHelpRules_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpRules.Click
        Dim f As New Form8
        f.ShowDialog()
    End Sub

    Private Sub MenuNewGame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuNewGame.Click

        ' x and y are reused below for several unrelated values: seat numbers, the random warm-up
        ' count and the card count.
        Dim x, y As Integer

        ' Reset all counters to 0
        For x = 0 To 7
            ' Indexes 0 to 7 are cleared, which covers seat 0 (the human) and seats 1 to 6.
            PlayersIn(x) = 0
            Scores(x) = 0
            totalcards(x) = 0
            revenge(x) = 0
        Next
        ' Seat 0 is always at the table; a value above 0 marks a seat as taken, so the random seat
        ' picker below skips it.
        PlayersIn(0) = 2
        replay = 0
        skipplayer = 0

        ' First ask player name on first deal
        If playername = "" Then
            ' InputBox returns an empty string on Cancel, so the name stays empty and is asked for
            ' again at the next new game.
            Try
                playername = InputBox("Who are you!", "Player Name", "Player 1")
                PName.Text = playername
                PName.Visible = True
            Catch ex As Exception
                MsgBox("Error #48021.. bet you wish you knew what this error num is..")
            End Try
        End If

        'FORM6 = HOW Many Players?
        Dim w As New Form6
        ' The same Form6 instance is reused later for the card count; ShowDialog only hides a form
        ' on close, so it can be shown again.
        w.Label1.Text = "How Many Opponents?"
        w.Label2.Text = "4"
        w.HScrollBar1.Value = 4
        w.HScrollBar1.Maximum = 6
        w.HScrollBar1.Minimum = 2
        ' With LargeChange 1 the user can drag the bar up to Maximum itself (6 - 1 + 1 = 6), so 2
        ' to 6 opponents can be chosen.
        w.HScrollBar1.LargeChange = 1
        w.ShowDialog()
        ' The value is read after the dialog closes, giving 2 to 6 opponents.
        numplayers = w.HScrollBar1.Value

        ' Set next brilliant draw, no synching the dealer, seat of dumbers, who's on first?
        x = System.DateTime.Now.Millisecond
        ' Calls Rnd once per current millisecond (0 to 999) to move the generator along; the For
        ' bound is read once at loop start, so reassigning x inside does not change the count, and
        ' the values are discarded.
        For y = 1 To x
            x = CInt(Rnd() * 100)
        Next

        ' Select players on board
        For y = 1 To numplayers
            ' Draws random seats until it hits a free one. CInt rounds Rnd()*6 to a whole number
            ' from 0 to 6; seat 0 is already taken, and at most six opponents fit in seats 1 to 6,
            ' so each pass finds a seat. With 4 opponents, 5 seats end up marked 2.
            Do
                x = CInt(Rnd() * 6)
                If PlayersIn(x) <= 0 Then
                    PlayersIn(x) = 2
                    Exit Do
                End If
            Loop
        Next

        ' Make this dumb game PRETTY
        Call Invisible_board()
        ' Runs only after PlayersIn is filled, so the board calls see the final seating.
        Call Visible_Board(1)

        ' Pick the dealer from the players at the table
        x = CInt(Rnd() * 6)
        ' Redraws until the pick lands on a seated player; seat 0 can be chosen, which leads to
        ' the dialog below.
        Do Until PlayersIn(x) >= 1
            x = CInt(Rnd() * 6)
        Loop

        ' CInt(Rnd()*9) gives 0 to 9, so a computer dealer deals 5 to 14 cards after the +5 below.
        y = CInt(Rnd() * 9)       ' How many cards to be dealt minus 5

        ' Seat 0 picks the count in the dialog; every other dealer announces its random count on
        ' its own chat channel.
        Select Case x
            Case 0
                w.Label1.Text = "How Many Cards To Deal"
                w.Label2.Text = "7"
                ' Maximum is raised before Value is set to 7, keeping Value inside the range; 5 to
                ' 15 cards can be chosen because LargeChange is 1.
                w.HScrollBar1.Maximum = 15
                w.HScrollBar1.Minimum = 5
                w.HScrollBar1.Value = 7
                w.HScrollBar1.LargeChange = 1
                w.ShowDialog()
                y = w.HScrollBar1.Value
                ' Takes 5 off so both branches can share the +5 that follows; choosing 7 gives y =
                ' 2, then 7 again.
                y = y - 5
            Case 1
                Call chat("gchat", "I see me dealing " & CStr(y + 5) & " cards.")
            Case 2
                Call chat("dchat", "Your Destiny holds " & CStr(y + 5) & " cards!")
            Case 3
                Call chat("mchat", "I'll deal " & CStr(y + 5) & " cards.")
            Case 4
                Call chat("ochat", "How about " & CStr(y + 5) & " cards.")
            Case 5
                Call chat("fchat", "I want to deal " & CStr(y + 5) & " cards.")
            Case 6
                Call chat("jchat", "It's gonna be " & CStr(y + 5) & " cards eh.")
        End Select

        y = y + 5

        ' The dealer takes the first turn; -1 in the next two fields means no neighbour has been
        ' set yet.
        currentplayer = x       ' set player's turn, for dealing cards and board purposes, dude deals first
        nextplayer = -1         ' Set no next player (onleft) yet
        lastplayer = -1         ' Set no last player (onright) yet

        ' The deck is built, then shuffled, then y cards are dealt; dealing before the other two
        ' steps would deal from an unbuilt or unshuffled deck.
        Call add_cards()
        Call Shuffle_Cards()
        Call deal_cards(y)


    End Sub

    Private Sub MenuSpdCD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSpdCD.Click
        Dim x As Integer
        ' Non-numeric or cancelled input throws inside CInt, the error is swallowed and x stays 0,
        ' which passes the range check and sets the delay to 0.
        Try : x = CInt(InputBox("Please Enter New Speed:", "Chat Speed", CStr(1500))) : Catch ex As Exception : End Try
        ' Accepts 0 to 99999; a number outside that range leaves the menu text and the delay
        ' unchanged. Decimal entries are rounded by CInt.
        If x > -1 And x < 100000 Then
            MenuSpdCD.Text = "Chat Speed (" & CStr(x) & ")"
            chatdelay = x
        End If
    End Sub

    Private Sub MenuSpdDD_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSpdDD.Click
        Dim x As Integer
        ' Works the same way as the chat speed entry, with the default shown as 1.
        Try : x = CInt(InputBox("Please Enter New Speed:", "Draw Speed", CStr(1))) : Catch ex As Exception : End Try
        If x > -1 And x < 100000 Then
            MenuSpdDD.Text = "Draw Delay (" & CStr(x) & ")"
            drawdelay = x
        End If
    End Sub

    Private Sub Menuspdgame_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menuspdgame.Click
        Dim x As Integer
        ' Works the same way as the chat speed entry, with the default shown as 50.
        Try : x = CInt(InputBox("Please Enter New Speed:", "Game Delay Speed", CStr(50))) : Catch ex As Exception : End Try
        If x > -1 And x < 100000 Then
            Menuspdgame.Text = "Game Play Delay (" & CStr(x) & ")"
            gamedelayer = x
        End If

    End Sub


    Private Sub Menu_Exit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Menu_Exit.Click
        Me.Close()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim i As Integer
        ' Cancelled or non-numeric input leaves the handler before Debug_Deck is called; a number
        ' is passed on unchecked.
        Try : i = CInt(InputBox("Player Number", "Report", "1")) : Catch ex As Exception : Exit Sub : End Try
        Debug_Deck(i)

    End Sub

    Private Sub MenuCheat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuCheat.Click
        Dim who, card, y As Integer
        ' The first character of the entry becomes currentcolor; if the conversion throws,
        ' currentcolor keeps its old value.
        Try : currentcolor = CChar(InputBox("Co", "", "")) : Catch ex As Exception : End Try
        Try
            ' All four prompts share one Try, so the first bad entry skips every later step; a bad
            ' seat for the card also skips the score edit.
            who = CInt(InputBox("WHO", "", ""))
            card = CInt(InputBox("CARD", "", ""))
            ' Overwrites slot 1 of that seat's hand; card_draw starts drawing at slot 0, so this
            ' is the second card in the hand.
            hands(who, 1) = card

            who = CInt(InputBox("WHO", "", ""))
            y = CInt(InputBox("SCORE", "", ""))
            Scores(who) = y
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MenuScores_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuScores.Click
        Call showscores()
    End Sub

    Private Sub MenuSort_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuSort.Click
        ' Resort player hand based on selected cards down so can deal against the deck
        Call sortplayerhand()
    End Sub


    Private Sub MenuHelpCards_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuHelpCards.Click
        Dim f As New Form4
        f.ShowDialog()
    End Sub

    Private Sub MenuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAbout.Click
        Dim f As New Form5
        f.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each bar passes its seat number to scoot_cards: PS is 0, GS 1, DS 2, MS 3, OS 4, FS 5 and JS
    ''' 6.
    ''' </summary>
    Private Sub GS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles GS.Scroll
        Call scoot_cards(1, GS.Value)
    End Sub

    Private Sub PS_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles PS.Scroll
        Call scoot_cards(0, PS.Value)
    End Sub

    Private Sub DS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DS.Scroll
        Call scoot_cards(2, DS.Value)
    End Sub

    Private Sub MS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles MS.Scroll
        Call scoot_cards(3, MS.Value)
    End Sub

    Private Sub OS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles OS.Scroll
        Call scoot_cards(4, OS.Value)
    End Sub

    Private Sub FS_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles FS.Scroll
        Call scoot_cards(5, FS.Value)
    End Sub

    Private Sub JS_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles JS.Scroll
        Call scoot_cards(6, JS.Value)
    End Sub

    ''' <summary>
    ''' Paints the hand of seat towho into its picture slots, starting at hand position index. Slot
    ''' k (counting from 0) is shown only when x &gt; k - 1, that is when the seat holds more than k
    ''' cards; the cardupdate branches choose index so that index plus the slots shown stays within
    ''' the hand.
    ''' </summary>
    Private Sub card_draw(ByVal towho As Integer, ByVal index As Integer)

        Dim x As Integer
        ' x is one less than the card count; it decides how many slots are filled, not where the
        ' slice starts.
        x = totalcards(towho) - 1

        Select Case towho
            Case 0      ' Player draws Card, as player can be any one of these seats
                ' Every slot is hidden first, so slots past the end of a shrunken hand stay hidden
                ' after the redraw.
                P1.Visible = False
                P2.Visible = False
                P3.Visible = False
                P4.Visible = False
                P5.Visible = False
                P6.Visible = False
                P7.Visible = False
                ' Seat 0 always gets its card faces from ImageList2, indexed by the card number
                ' held in hands. With 9 cards and index 2, x is 8 and P1 to P7 show positions 2 to
                ' 8.
                P1.Image = ImageList2.Images(hands(0, index + 0))
                P1.Visible = True
                If x > 0 Then
                    P2.Image = ImageList2.Images(hands(0, index + 1))
                    P2.Visible = True
                End If
                If x > 1 Then
                    P3.Image = ImageList2.Images(hands(0, index + 2))
                    P3.Visible = True
                End If
                If x > 2 Then
                    P4.Image = ImageList2.Images(hands(0, index + 3))
                    P4.Visible = True
                End If
                If x > 3 Then
                    P5.Image = ImageList2.Images(hands(0, index + 4))
                    P5.Visible = True
                End If
                If x > 4 Then
                    P6.Image = ImageList2.Images(hands(0, index + 5))
                    P6.Visible = True
                End If
                If x > 5 Then
                    P7.Image = ImageList2.Images(hands(0, index + 6))
                    P7.Visible = True
                End If
            ' Seats 1 to 6 show a card's face only when that card's deck entry has cglas set;
            ' otherwise the fixed image at index 191 is drawn instead.
            Case 1
                G1.Visible = False
                G2.Visible = False
                G3.Visible = False
                G4.Visible = False
                G5.Visible = False
                ' Same pattern for all five slots: the card number in hands picks both the deck
                ' entry to test and the image to show.
                If deck(hands(1, index)).cglas = True Then
                    G1.Image = ImageList2.Images(hands(1, index))
                Else
                    G1.Image = ImageList2.Images(191)
                End If
                G1.Visible = True
                If x > 0 Then
                    If deck(hands(1, index + 1)).cglas = True Then
                        G2.Image = ImageList2.Images(hands(1, index + 1))
                    Else
                        G2.Image = ImageList2.Images(191)
                    End If
                    G2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(1, index + 2)).cglas = True Then
                        G3.Image = ImageList2.Images(hands(1, index + 2))
                    Else
                        G3.Image = ImageList2.Images(191)
                    End If
                    G3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(1, index + 3)).cglas = True Then
                        G4.Image = ImageList2.Images(hands(1, index + 3))
                    Else
                        G4.Image = ImageList2.Images(191)
                    End If
                    G4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(1, index + 4)).cglas = True Then
                        G5.Image = ImageList2.Images(hands(1, index + 4))
                    Else
                        G5.Image = ImageList2.Images(191)
                    End If
                    G5.Visible = True
                End If
            ' Seat 2 follows the same five-slot logic as seat 1, using the D picture boxes.
            Case 2
                D1.Visible = False
                D2.Visible = False
                D3.Visible = False
                D4.Visible = False
                D5.Visible = False
                If deck(hands(2, index)).cglas = True Then
                    D1.Image = ImageList2.Images(hands(2, index))
                Else
                    D1.Image = ImageList2.Images(191)
                End If
                D1.Visible = True
                If x > 0 Then
                    If deck(hands(2, index + 1)).cglas = True Then
                        D2.Image = ImageList2.Images(hands(2, index + 1))
                    Else
                        D2.Image = ImageList2.Images(191)
                    End If
                    D2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(2, index + 2)).cglas = True Then
                        D3.Image = ImageList2.Images(hands(2, index + 2))
                    Else
                        D3.Image = ImageList2.Images(191)
                    End If
                    D3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(2, index + 3)).cglas = True Then
                        D4.Image = ImageList2.Images(hands(2, index + 3))
                    Else
                        D4.Image = ImageList2.Images(191)
                    End If
                    D4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(2, index + 4)).cglas = True Then
                        D5.Image = ImageList2.Images(hands(2, index + 4))
                    Else
                        D5.Image = ImageList2.Images(191)
                    End If
                    D5.Visible = True
                End If
            ' Seat 3 follows the same logic with the M boxes.
            Case 3
                M1.Visible = False
                M2.Visible = False
                M3.Visible = False
                M4.Visible = False
                M5.Visible = False
                If deck(hands(3, index)).cglas = True Then
                    M1.Image = ImageList2.Images(hands(3, index))
                Else
                    M1.Image = ImageList2.Images(191)
                End If
                M1.Visible = True
                If x > 0 Then
                    If deck(hands(3, index + 1)).cglas = True Then
                        M2.Image = ImageList2.Images(hands(3, index + 1))
                    Else
                        M2.Image = ImageList2.Images(191)
                    End If
                    M2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(3, index + 2)).cglas = True Then
                        M3.Image = ImageList2.Images(hands(3, index + 2))
                    Else
                        M3.Image = ImageList2.Images(191)
                    End If
                    M3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(3, index + 3)).cglas = True Then
                        M4.Image = ImageList2.Images(hands(3, index + 3))
                    Else
                        M4.Image = ImageList2.Images(191)
                    End If
                    M4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(3, index + 4)).cglas = True Then
                        M5.Image = ImageList2.Images(hands(3, index + 4))
                    Else
                        M5.Image = ImageList2.Images(191)
                    End If
                    M5.Visible = True
                End If
            ' Seat 4 follows the same logic with the O boxes.
            Case 4
                O1.Visible = False
                O2.Visible = False
                O3.Visible = False
                O4.Visible = False
                O5.Visible = False
                If deck(hands(4, index)).cglas = True Then
                    O1.Image = ImageList2.Images(hands(4, index))
                Else
                    O1.Image = ImageList2.Images(191)
                End If
                O1.Visible = True
                If x > 0 Then
                    If deck(hands(4, index + 1)).cglas = True Then
                        O2.Image = ImageList2.Images(hands(4, index + 1))
                    Else
                        O2.Image = ImageList2.Images(191)
                    End If
                    O2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(4, index + 2)).cglas = True Then
                        O3.Image = ImageList2.Images(hands(4, index + 2))
                    Else
                        O3.Image = ImageList2.Images(191)
                    End If
                    O3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(4, index + 3)).cglas = True Then
                        O4.Image = ImageList2.Images(hands(4, index + 3))
                    Else
                        O4.Image = ImageList2.Images(191)
                    End If
                    O4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(4, index + 4)).cglas = True Then
                        O5.Image = ImageList2.Images(hands(4, index + 4))
                    Else
                        O5.Image = ImageList2.Images(191)
                    End If
                    O5.Visible = True
                End If
            ' Seat 5 follows the same logic with the F boxes.
            Case 5
                F1.Visible = False
                F2.Visible = False
                F3.Visible = False
                F4.Visible = False
                F5.Visible = False
                If deck(hands(5, index)).cglas = True Then
                    F1.Image = ImageList2.Images(hands(5, index))
                Else
                    F1.Image = ImageList2.Images(191)
                End If
                F1.Visible = True
                If x > 0 Then
                    If deck(hands(5, index + 1)).cglas = True Then
                        F2.Image = ImageList2.Images(hands(5, index + 1))
                    Else
                        F2.Image = ImageList2.Images(191)
                    End If
                    F2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(5, index + 2)).cglas = True Then
                        F3.Image = ImageList2.Images(hands(5, index + 2))
                    Else
                        F3.Image = ImageList2.Images(191)
                    End If
                    F3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(5, index + 3)).cglas = True Then
                        F4.Image = ImageList2.Images(hands(5, index + 3))
                    Else
                        F4.Image = ImageList2.Images(191)
                    End If
                    F4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(5, index + 4)).cglas = True Then
                        F5.Image = ImageList2.Images(hands(5, index + 4))
                    Else
                        F5.Image = ImageList2.Images(191)
                    End If
                    F5.Visible = True
                End If
            ' Seat 6 follows the same logic with the J boxes.
            Case 6
                J1.Visible = False
                J2.Visible = False
                J3.Visible = False
                J4.Visible = False
                J5.Visible = False
                If deck(hands(6, index)).cglas = True Then
                    J1.Image = ImageList2.Images(hands(6, index))
                Else
                    J1.Image = ImageList2.Images(191)
                End If
                J1.Visible = True
                If x > 0 Then
                    If deck(hands(6, index + 1)).cglas = True Then
                        J2.Image = ImageList2.Images(hands(6, index + 1))
                    Else
                        J2.Image = ImageList2.Images(191)
                    End If
                    J2.Visible = True
                End If
                If x > 1 Then
                    If deck(hands(6, index + 2)).cglas = True Then
                        J3.Image = ImageList2.Images(hands(6, index + 2))
                    Else
                        J3.Image = ImageList2.Images(191)
                    End If
                    J3.Visible = True
                End If
                If x > 2 Then
                    If deck(hands(6, index + 3)).cglas = True Then
                        J4.Image = ImageList2.Images(hands(6, index + 3))
                    Else
                        J4.Image = ImageList2.Images(191)
                    End If
                    J4.Visible = True
                End If
                If x > 3 Then
                    If deck(hands(6, index + 4)).cglas = True Then
                        J5.Image = ImageList2.Images(hands(6, index + 4))
                    Else
                        J5.Image = ImageList2.Images(191)
                    End If
                    J5.Visible = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Redraws one seat after its hand changes: small hands are drawn from position 0, and larger
    ''' ones show their last seven (seat 0) or last five cards, with the seat's scroll bar moved to
    ''' that slice. It then refreshes every seat's card-count label.
    ''' </summary>
    Private Sub cardupdate(ByVal towho As Integer)
        Dim index As Integer
        Dim y As Integer

        ' The card count picks the branch; the limits 7 and 5 match the number of picture slots
        ' per seat.
        index = totalcards(towho)   ' get total cards so can determine start index

        ' Runs before any branch sets Maximum and Value, so the values set below are what remains
        ' on the bars.
        Call reset_slidebars()

        ' The two small-hand tests and the two large-hand tests cover every count: seat 0 with
        ' exactly 7 goes to the large branch with a start of 0, and the same holds for other seats
        ' with exactly 5.
        If index < 7 And towho = 0 Then
            Call card_draw(towho, 0)
        End If

        If index < 5 And towho > 0 Then
            Call card_draw(towho, 0)
        End If

        ' Scoot and adjust player 1 scrolling position
        If index > 6 And towho = 0 Then     ' Has more than 7 cards draw last 7 unless need to scroll
            ' Start of the last seven cards; with 10 cards y is 3, so positions 3 to 9 are shown.
            y = index - 7
            ' Maximum is set before Value because a Value outside Minimum to Maximum makes the
            ' scroll bar throw; with 10 cards Maximum becomes 4 and Value 3.
            PS.Maximum = totalcards(0) - 6
            PS.Value = totalcards(0) - 7
            Call card_draw(towho, y)
        End If

        ' Scoot and adjust other players scrolling
        If index > 4 And towho > 0 Then     ' Has more than 5 cards draw last 5 unless need to scroll
            ' Start of the last five cards; with 8 cards y is 3, so positions 3 to 7 are drawn.
            y = index - 5
            Select Case towho
                Case 1  ' Scoot 1
                    ' Each bar gets Maximum = y + 1 before Value = y, keeping Value within range
                    ' just as for seat 0.
                    GS.Maximum = y + 1
                    GS.Value = y
                Case 2  ' Scoot 2
                    DS.Maximum = y + 1
                    DS.Value = y
                Case 3  ' Scoot 3
                    MS.Maximum = y + 1
                    MS.Value = y
                Case 4  ' Scoot 4
                    OS.Maximum = y + 1
                    OS.Value = y
                Case 5  ' Scoot 5
                    FS.Maximum = y + 1
                    FS.Value = y
                Case 6  ' Scoot 6
                    JS.Maximum = y + 1
                    JS.Value = y
            End Select
            Call card_draw(towho, y)
        End If

        ' All seven labels are refreshed on each call, not only the one for towho, so any seat
        ' whose count changed elsewhere is also shown correctly.
        PCARDS.Text = CStr(totalcards(0))
        GCARDS.Text = CStr(totalcards(1))
        DCARDS.Text = CStr(totalcards(2))
        MCARDS.Text = CStr(totalcards(3))
        OCARDS.Text = CStr(totalcards(4))
        FCARDS.Text = CStr(totalcards(5))
        JCARDS.Text = CStr(totalcards(6))
    End Sub
End Class
