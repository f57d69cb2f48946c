' Turn flow for a seven-seat card game, with seat 0 as the human and seats 1 to 6 as computers.
' player_attempt plays the human's card, then calls computerplays repeatedly; each call plays or
' resolves a pending effect and advances the seat through whosnext until the human's turn comes
' back or the hand ends. Shared form state carries the turn: currentplayer, nextplayer,
' lastplayer, direction, skipplayer and replay, plus affected, attacker1, attacker2 and drawcount
' for pending effects. A seat counts as still in while PlayersIn is above 1, and setting it to 1
' removes the seat. currentplayer -1 marks a finished hand, which anyoneleft sets once fewer than
' two seats remain.
Option Explicit On 

Partial Public Class Form1

    ''' <summary>
    ''' Redraws one seat's visible cards starting at position index in its hand, so scrolling is
    ''' done by calling it again with a new index. Seat 0 fills seven boxes, while each computer
    ''' seat fills five.
    ''' </summary>
    Private Sub scoot_cards(ByVal towho As Integer, ByVal index As Integer)

        Select Case towho
            Case 0
                ' The card id stored in hands is also the image index in ImageList2, so no lookup
                ' table sits between a card and its picture.
                P1.Image = ImageList2.Images(hands(towho, index))
                P2.Image = ImageList2.Images(hands(towho, index + 1))
                P3.Image = ImageList2.Images(hands(towho, index + 2))
                P4.Image = ImageList2.Images(hands(towho, index + 3))
                P5.Image = ImageList2.Images(hands(towho, index + 4))
                P6.Image = ImageList2.Images(hands(towho, index + 5))
                P7.Image = ImageList2.Images(hands(towho, index + 6))
            Case 1
                ' A computer card shows its own face only when its cglas flag is True; otherwise
                ' image 191 is shown in that box.
                If deck(hands(1, index)).cglas = True Then G1.Image = ImageList2.Images(hands(1, index)) Else G1.Image = ImageList2.Images(191)
                If deck(hands(1, index + 1)).cglas = True Then G2.Image = ImageList2.Images(hands(1, index + 1)) Else G2.Image = ImageList2.Images(191)
                If deck(hands(1, index + 2)).cglas = True Then G3.Image = ImageList2.Images(hands(1, index + 2)) Else G3.Image = ImageList2.Images(191)
                If deck(hands(1, index + 3)).cglas = True Then G4.Image = ImageList2.Images(hands(1, index + 3)) Else G4.Image = ImageList2.Images(191)
                If deck(hands(1, index + 4)).cglas = True Then G5.Image = ImageList2.Images(hands(1, index + 4)) Else G5.Image = ImageList2.Images(191)
            Case 2
                If deck(hands(2, index)).cglas = True Then D1.Image = ImageList2.Images(hands(2, index)) Else D1.Image = ImageList2.Images(191)
                If deck(hands(2, index + 1)).cglas = True Then D2.Image = ImageList2.Images(hands(2, index + 1)) Else D2.Image = ImageList2.Images(191)
                If deck(hands(2, index + 2)).cglas = True Then D3.Image = ImageList2.Images(hands(2, index + 2)) Else D3.Image = ImageList2.Images(191)
                If deck(hands(2, index + 3)).cglas = True Then D4.Image = ImageList2.Images(hands(2, index + 3)) Else D4.Image = ImageList2.Images(191)
                If deck(hands(2, index + 4)).cglas = True Then D5.Image = ImageList2.Images(hands(2, index + 4)) Else D5.Image = ImageList2.Images(191)
            Case 3
                If deck(hands(3, index)).cglas = True Then M1.Image = ImageList2.Images(hands(3, index)) Else M1.Image = ImageList2.Images(191)
                If deck(hands(3, index + 1)).cglas = True Then M2.Image = ImageList2.Images(hands(3, index + 1)) Else M2.Image = ImageList2.Images(191)
                If deck(hands(3, index + 2)).cglas = True Then M3.Image = ImageList2.Images(hands(3, index + 2)) Else M3.Image = ImageList2.Images(191)
                If deck(hands(3, index + 3)).cglas = True Then M4.Image = ImageList2.Images(hands(3, index + 3)) Else M4.Image = ImageList2.Images(191)
                If deck(hands(3, index + 4)).cglas = True Then M5.Image = ImageList2.Images(hands(3, index + 4)) Else M5.Image = ImageList2.Images(191)
            Case 4
                If deck(hands(4, index)).cglas = True Then O1.Image = ImageList2.Images(hands(4, index)) Else O1.Image = ImageList2.Images(191)
                If deck(hands(4, index + 1)).cglas = True Then O2.Image = ImageList2.Images(hands(4, index + 1)) Else O2.Image = ImageList2.Images(191)
                If deck(hands(4, index + 2)).cglas = True Then O3.Image = ImageList2.Images(hands(4, index + 2)) Else O3.Image = ImageList2.Images(191)
                If deck(hands(4, index + 3)).cglas = True Then O4.Image = ImageList2.Images(hands(4, index + 3)) Else O4.Image = ImageList2.Images(191)
                If deck(hands(4, index + 4)).cglas = True Then O5.Image = ImageList2.Images(hands(4, index + 4)) Else O5.Image = ImageList2.Images(191)
            Case 5
                If deck(hands(5, index)).cglas = True Then F1.Image = ImageList2.Images(hands(5, index)) Else F1.Image = ImageList2.Images(191)
                If deck(hands(5, index + 1)).cglas = True Then F2.Image = ImageList2.Images(hands(5, index + 1)) Else F2.Image = ImageList2.Images(191)
                If deck(hands(5, index + 2)).cglas = True Then F3.Image = ImageList2.Images(hands(5, index + 2)) Else F3.Image = ImageList2.Images(191)
                If deck(hands(5, index + 3)).cglas = True Then F4.Image = ImageList2.Images(hands(5, index + 3)) Else F4.Image = ImageList2.Images(191)
                If deck(hands(5, index + 4)).cglas = True Then F5.Image = ImageList2.Images(hands(5, index + 4)) Else F5.Image = ImageList2.Images(191)
            Case 6
                If deck(hands(6, index)).cglas = True Then J1.Image = ImageList2.Images(hands(6, index)) Else J1.Image = ImageList2.Images(191)
                If deck(hands(6, index + 1)).cglas = True Then J2.Image = ImageList2.Images(hands(6, index + 1)) Else J2.Image = ImageList2.Images(191)
                If deck(hands(6, index + 2)).cglas = True Then J3.Image = ImageList2.Images(hands(6, index + 2)) Else J3.Image = ImageList2.Images(191)
                If deck(hands(6, index + 3)).cglas = True Then J4.Image = ImageList2.Images(hands(6, index + 3)) Else J4.Image = ImageList2.Images(191)
                If deck(hands(6, index + 4)).cglas = True Then J5.Image = ImageList2.Images(hands(6, index + 4)) Else J5.Image = ImageList2.Images(191)
        End Select

    End Sub

    ''' <summary>
    ''' Sizes each active seat's scrollbar to its hand and hides the bar when the whole hand already
    ''' fits in the boxes drawn by scoot_cards. Seats that are out are skipped and keep their old
    ''' bar settings.
    ''' </summary>
    Private Sub reset_slidebars()
        Dim ab As Integer

        For ab = 0 To 6

            If PlayersIn(ab) > 1 Then

                Select Case ab

                    Case 0

                        ' Seat 0 shows seven cards, so a bar is only needed from eight cards on.
                        ' Maximum is set to 1 before Value is set to 0, so the value is never
                        ' outside the range.
                        If totalcards(0) < 8 Then
                            PS.Visible = False
                            PS.Maximum = 1
                            PS.Value = 0
                        Else
                            ' For example, 10 cards give a Maximum of 4.
                            PS.Maximum = totalcards(0) - 6
                            ' The human keeps their current scroll position unless it now lies
                            ' past the new Maximum, in which case it goes back to the start.
                            If PS.Value > PS.Maximum Then PS.Value = 0
                            PS.Visible = True
                        End If

                    Case 1

                        ' Computer seats show five cards, so a bar is needed from six cards on.
                        ' Unlike seat 0, the bar is always moved to a fixed position: 8 cards give
                        ' a Maximum of 4 and a Value of 3.
                        If totalcards(1) < 6 Then
                            GS.Visible = False
                            GS.Maximum = 1
                            GS.Value = 0
                        Else
                            GS.Maximum = totalcards(1) - 4
                            GS.Value = totalcards(1) - 5
                            GS.Visible = True
                        End If

                    Case 2

                        If totalcards(2) < 6 Then
                            DS.Visible = False
                            DS.Maximum = 1
                            DS.Value = 0
                        Else
                            DS.Maximum = totalcards(2) - 4
                            DS.Value = totalcards(2) - 5
                            DS.Visible = True
                        End If

                    Case 3

                        If totalcards(3) < 6 Then
                            MS.Visible = False
                            MS.Maximum = 1
                            MS.Value = 0
                        Else
                            MS.Maximum = totalcards(3) - 4
                            MS.Value = totalcards(3) - 5
                            MS.Visible = True
                        End If

                    Case 4

                        If totalcards(4) < 6 Then
                            OS.Visible = False
                            OS.Maximum = 1
                            OS.Value = 0
                        Else
                            OS.Maximum = totalcards(4) - 4
                            OS.Value = totalcards(4) - 5
                            OS.Visible = True
                        End If

                    Case 5

                        If totalcards(5) < 6 Then
                            FS.Visible = False
                            FS.Maximum = 1
                            FS.Value = 0
                        Else
                            FS.Maximum = totalcards(5) - 4
                            FS.Value = totalcards(5) - 5
                            FS.Visible = True
                        End If

                    Case 6

                        If totalcards(6) < 6 Then
                            JS.Visible = False
                            JS.Maximum = 1
                            JS.Value = 0
                        Else
                            JS.Maximum = totalcards(6) - 4
                            JS.Value = totalcards(6) - 5
                            JS.Visible = True
                        End If

                End Select

            End If

        Next

    End Sub


    ''' <summary>
    ''' Advances the turn. With replay 0 it steps one seat plus skipplayer further in the current
    ''' direction. With replay 1 it jumps to a nextplayer that was set earlier by spreadem or aids.
    ''' Both paths then work out the new nextplayer.
    ''' </summary>
    Private Sub whosnext()

        Dim ab As Integer
        Dim runner As Integer

        ' This runs first so that a hand with fewer than two seats left gets currentplayer -1 and
        ' skips the seat searches below. Those searches stop only when they find an active seat.
        anyoneleft()

        ' runner counts active seats still to pass. Seats that are out are stepped over without
        ' being counted. For example, with direction 0, current 5, skipplayer 1 and seat 6 out,
        ' the search visits 6, then 0, then 1, so current becomes 1 and next becomes 2.
        runner = skipplayer + 1
        If currentplayer > -1 And replay = 0 Then
            lastplayer = currentplayer
            If direction = 0 Then
                Do While runner > 0
                    ab = currentplayer + 1
                    If ab > 6 Then ab = 0
                    If PlayersIn(ab) > 1 Then runner -= 1
                    currentplayer = ab
                Loop
                ' nextplayer starts one seat beyond the new current seat and moves on past
                ' inactive seats, wrapping at 6 to 0. Going the other way it wraps at 0 to 6.
                nextplayer = ab + 1
                ab = 1
                Do While ab = 1
                    If nextplayer > 6 Then nextplayer = 0
                    If PlayersIn(nextplayer) > 1 Then ab = 0 Else nextplayer += 1
                Loop
            Else
                Do While runner > 0
                    ab = currentplayer - 1
                    If ab < 0 Then ab = 6
                    If PlayersIn(ab) > 1 Then runner -= 1
                    currentplayer = ab
                Loop
                nextplayer = ab - 1
                ab = 1
                Do While ab = 1
                    If nextplayer < 0 Then nextplayer = 6
                    If PlayersIn(nextplayer) > 1 Then ab = 0 Else nextplayer -= 1
                Loop
            End If
        End If

        ' The jump path keeps the turn order: the seat that was saved in nextplayer plays now, and
        ' the following active seat is found from there in the current direction.
        If currentplayer > -1 And replay = 1 Then
            lastplayer = currentplayer
            currentplayer = nextplayer
            If direction = 1 Then
                nextplayer = currentplayer - 1
                ab = 1
                Do While ab = 1
                    If nextplayer < 0 Then nextplayer = 6
                    If PlayersIn(nextplayer) > 1 Then ab = 0 Else nextplayer -= 1
                Loop
            Else
                ab = 1
                nextplayer = currentplayer + 1
                Do While ab = 1
                    If nextplayer > 6 Then nextplayer = 0
                    If PlayersIn(nextplayer) > 1 Then ab = 0 Else nextplayer += 1
                Loop
            End If
        End If

        ' Skips and jumps only apply to one advance, so both are cleared. The draw-count label is
        ' refreshed only while a draw penalty is pending.
        skipplayer = 0
        replay = 0
        If drawcount > 0 Then DCColor.Text = CStr(drawcount)

    End Sub

    ''' <summary>
    ''' Runs a single computer turn. The seat plays its first playable card, or resolves the pending
    ''' effect in affected, and then the turn is passed on. When currentplayer is 0 or -1, only the
    ''' counter, sorting and delay run.
    ''' </summary>
    Private Sub computerplays()

        Dim ab As Integer
        Dim ad As Integer
        Dim ada As Integer

        ' Every 26th call re-sorts the hand of each computer seat still in. This counts calls, not
        ' turns by any one seat.
        AICounter += 1

        If AICounter > 25 Then

            For ada = 1 To 6
                If PlayersIn(ada) > 1 Then sortcards(ada, ada)
            Next ada

            AICounter = 0
        End If

        'Computer meta
        If currentplayer > 0 Then
            ' The PlayersIn test here is greater than 0, which is looser than the greater-than-1
            ' rule used elsewhere for an active seat.
            If PlayersIn(currentplayer) > 0 Then

                ab = 0
                ' Only the first playable card is played, and the loop ends there, since the play
                ' may end the hand (currentplayer -1).
                For ad = 0 To totalcards(currentplayer) - 1

                    '1 check for playable cards
                    If hands(currentplayer, ad) > -1 Then
                        If isplayable(currentplayer, ad) = True Then
                            If ab = 0 Then
                                movecard(currentplayer, ad, 7, totalcards(7), 1)
                                ab = 1
                                Exit For
                            End If
                        End If
                    End If

                Next

                '2 check for effected play
                If ab = 0 Then

                    ' When no card can be played, the pending effect decides the penalty. Effects
                    ' 0, 3 and 4 make the seat draw, 2 and 7 hand off to aids, 5 moves the turn
                    ' back to attacker1, and 1 eliminates the seat itself.
                    Select Case affected

                        Case 0 'No cards played against them..
                            drawcard(currentplayer, 1, 1)

                        Case 1 'Director is fucked

                            ' Setting PlayersIn to 1 removes this seat. The whosnext call below
                            ' then runs anyoneleft, which also checks whether the hand is over.
                            PlayersIn(currentplayer) = 1

                            Select Case currentplayer
                                Case 1 : grig_out()
                                Case 2 : dest_out()
                                Case 3 : magic_out()
                                Case 4 : other_out()
                                Case 5 : felle_out()
                                Case 6 : jack_out()
                            End Select

                        Case 2 'MAD

                            ' Changing affected from 2 to 4 before aids(1) makes aids remove both
                            ' attackers whatever nextplayer holds, because its cd guard only
                            ' applies to effect 2.
                            affected = 4
                            aids(1)

                        Case 3, 4 'JAM, dual focus

                            ' The seat draws the whole accumulated drawcount. Clearing affected
                            ' ends the chain of draw penalties.
                            drawcard(currentplayer, drawcount, -1)
                            affected = 0

                        Case 5 'assassin

                            affected = 0
                            ' currentplayer is set to attacker1 before whosnext runs below, so the
                            ' turn goes on from the attacker's seat and not from this one.
                            currentplayer = attacker1
                            glas_reveal(attacker2)

                        Case 6 'Demon

                            ' Passing 99 forces the reveal branch in aids. That branch also clears
                            ' affected, so its final check for effect 6 does not fire.
                            aids(99)
                            affected = 0
                            replay = 0

                        Case 7 'MinistryOfMagic

                            ' Effect 9 makes aids split drawcount between lastplayer and this
                            ' seat.
                            affected = 9
                            replay = 0
                            aids(2)

                    End Select
                End If

                ' The turn is passed on whether a card was played or a penalty was taken.
                whosnext()

            End If
        End If

        Game_delayer()

    End Sub


    ''' <summary>
    ''' Calls the out routine for every seat that is not active, every time it runs, and counts the
    ''' seats still in. storeplayer ends up as the highest-numbered active seat, which is the only
    ''' one when just one is left.
    ''' </summary>
    Private Sub anyoneleft()

        Dim ab As Integer
        Dim inplayers As Integer
        Dim storeplayer As Integer

        inplayers = 0
        For ab = 0 To 6
            If PlayersIn(ab) > 1 Then
                inplayers += 1
                storeplayer = ab
            Else
                Select Case ab
                    Case 1 : grig_out()
                    Case 2 : dest_out()
                    Case 3 : magic_out()
                    Case 4 : other_out()
                    Case 5 : felle_out()
                    Case 6 : jack_out()
                    Case 0 : Player_out()
                End Select
            End If
        Next

        ' The hand ends when fewer than two seats are still in. With one survivor, that seat is
        ' recorded as lastplayer and its card count is set to 0.
        If inplayers < 2 Then
            If inplayers = 0 Then
                lastplayer = currentplayer
                currentplayer = -1
            Else
                lastplayer = storeplayer
                totalcards(storeplayer) = 0
                currentplayer = -1
            End If
        End If

    End Sub

    ''' <summary>
    ''' Handles the human's click on a hand position. This only happens on the human's turn and when
    ''' flying is 0. An unplayable card leaves currentplayer at 0, so nothing else happens.
    ''' </summary>
    Private Sub player_attempt(ByVal index As Integer, ByVal position As Integer)

        If currentplayer = 0 And flying = 0 Then

            If isplayable(currentplayer, position) = True Then
                movecard(0, position, 7, totalcards(7), 1)
                whosnext()
            End If

            ' The hand can end on the human's own play, and then scorehands runs at once without
            ' any computer turns.
            If currentplayer = -1 Then
                scorehands()
            End If

            ' The computers play one after another within this click until the turn comes back to
            ' seat 0, which ends the loop, or the hand ends. Each time the hand ends here,
            ' scorehands is called.
            Do While currentplayer > 0
                computerplays()
                If currentplayer = -1 Then scorehands()
            Loop

        End If

    End Sub

    ''' <summary>
    ''' Chooses the colour after a wild card. The human picks it in a dialog. A computer picks the
    ''' colour it holds most, counting the full colour names in its hand and storing a one-letter
    ''' code.
    ''' </summary>
    Private Sub wild_selection()

        Dim ab As Integer
        Dim ico As String
        Dim bcount As Integer
        Dim gcount As Integer
        Dim rcount As Integer
        Dim ycount As Integer
        Dim movebackflag As Integer

        movebackflag = 0

        ' If the wild card ended the hand, the seat that played it is briefly restored as current,
        ' so the choice is made by that seat. The -1 is put back at the end of the method.
        If currentplayer = -1 Then
            currentplayer = lastplayer
            movebackflag = 1
        End If

        If currentplayer = 0 Then
            Dim colorpicker As New Form2
            colorpicker.ShowDialog()
            ' The colour is read from the dialog before Dispose is called.
            currentcolor = colorpicker.color
            colorpicker.Dispose()
        Else
            For ab = 0 To totalcards(currentplayer) - 1
                ico = deck(hands(currentplayer, ab)).cColor

                If ico = "Red" Then
                    rcount = rcount + 1
                ElseIf ico = "Yellow" Then
                    ycount = ycount + 1
                ElseIf ico = "Green" Then
                    gcount = gcount + 1
                ElseIf ico = "Blue" Then
                    bcount = bcount + 1
                End If
            Next
            ' The colour held most is picked. When all counts are equal, including an empty hand,
            ' the colour stays "G".
            currentcolor = "G"
            ' Each colour must beat all the earlier ones to take over. For example, red 2, green
            ' 1, yellow 3 and blue 0 first gives "R" and then "Y".
            If rcount > gcount Then currentcolor = "R"
            If ycount > rcount And ycount > gcount Then currentcolor = "Y"
            If bcount > ycount And bcount > rcount And bcount > gcount Then currentcolor = "B"
        End If

        If movebackflag = 1 Then currentplayer = -1

    End Sub

    ''' <summary>
    ''' Makes every other active seat draw howmany cards, going round in turn direction until it is
    ''' back at the original seat. A seat that holds card id 180 sends the draw back to the original
    ''' seat instead.
    ''' </summary>
    Private Sub spreadem(ByVal howmany As Integer)

        'howmany = number of cards to draw..
        Dim currentcheck As Integer
        Dim originalplayer As Integer
        Dim cdirect As Integer

        ' replay is set to 2 here, and it becomes 1 only if a seat sends the draw back. whosnext
        ' clears either value.
        replay = 2
        cdirect = direction
        originalplayer = currentplayer

        ' Starting one seat away can give 7 or -1. Those values still pass the loop test and are
        ' wrapped into 0 to 6 by the first lines inside the loop.
        If cdirect = 0 Then currentcheck = currentplayer + 1 Else currentcheck = currentplayer - 1

        Do While currentcheck <> originalplayer

            If currentcheck > 6 Then currentcheck = 0
            If currentcheck < 0 Then currentcheck = 6

            If PlayersIn(currentcheck) > 1 Then

                If currentcheck <> originalplayer Then

                    ' FlyingCard is made visible and hidden again around the chat call, so the
                    ' card image shows only while chat runs. Its position depends on which seat is
                    ' deflecting.
                    If searchid(currentcheck, 180) > -1 Then
                        Select Case currentcheck
                            Case 1
                                FlyingCard.Left = 280
                                FlyingCard.Top = 488
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("gchat", "Boing, it bounces back to you!")
                                FlyingCard.Visible = False
                            Case 2
                                FlyingCard.Left = 280
                                FlyingCard.Top = 296
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("dchat", "Like that would work on me")
                                FlyingCard.Visible = False
                            Case 3
                                FlyingCard.Left = 280
                                FlyingCard.Top = 104
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("mchat", "Magical Deflect.. fucker")
                                FlyingCard.Visible = False
                            Case 4
                                FlyingCard.Left = 616
                                FlyingCard.Top = 8
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("ochat", "The tides of death turn..")
                                FlyingCard.Visible = False
                            Case 5
                                FlyingCard.Left = 624
                                FlyingCard.Top = 200
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("fchat", "And the Light Protects me")
                                FlyingCard.Visible = False
                            Case 6
                                FlyingCard.Left = 624
                                FlyingCard.Top = 400
                                FlyingCard.Image = ImageList2.Images(180)
                                FlyingCard.Visible = True
                                chat("jchat", "Nice Fuckin thought eh.")
                                FlyingCard.Visible = False
                        End Select

                        ' Every seat that holds the card makes the original seat draw howmany
                        ' again. nextplayer ends up as the last such seat reached, and replay 1
                        ' makes whosnext jump to it.
                        drawcard(originalplayer, howmany, -1)
                        replay = 1
                        nextplayer = currentcheck
                    Else
                        drawcard(currentcheck, howmany, -1)
                    End If

                End If

            End If

            ' The step wraps at once, so when currentcheck reaches originalplayer the loop ends
            ' before that seat is ever made to draw.
            If cdirect = 0 Then currentcheck += 1 Else currentcheck -= 1

            If currentcheck > 6 Then currentcheck = 0
            If currentcheck < 0 Then currentcheck = 6

        Loop

    End Sub

    ''' <summary>
    ''' Removes nextplayer from the hand unless it holds any of card ids 188, 189 or 185. In that
    ''' case nothing changes and affected keeps its value.
    ''' </summary>
    Private Sub quitter()

        Dim ab As Integer

        ab = 0
        If searchid(nextplayer, 188) > -1 Then ab = 2
        If searchid(nextplayer, 189) > -1 Then ab = 2
        If searchid(nextplayer, 185) > -1 Then ab = 2

        If ab <> 2 Then
            PlayersIn(nextplayer) = 1

            Select Case nextplayer
                Case 0 : Player_out()
                Case 1 : grig_out()
                Case 2 : dest_out()
                Case 3 : magic_out()
                Case 4 : other_out()
                Case 5 : felle_out()
                Case 6 : jack_out()
            End Select

            affected = 0
        End If

    End Sub

#Region "Aids is scary"

    ''' <summary>
    ''' Resolves the pending effect in affected, one block after another in a fixed order. Most
    ''' blocks clear affected, so later blocks do not fire, but effect 6 that is blocked falls
    ''' through to the last block. The which argument matters only when it is 99.
    ''' </summary>
    Private Sub aids(ByVal which As Integer)

        Dim ab As Integer
        Dim bc As Integer
        Dim cd As Integer

        ' cd becomes 2 when nextplayer holds card 188 or 189. That blocks effects 7, 2 and 6, but
        ' not 9, 10, 4 or 3.
        cd = 0
        If searchid(nextplayer, 188) > -1 Then cd = 2
        If searchid(nextplayer, 189) > -1 Then cd = 2

        If affected = 7 And cd <> 2 Then
            ' drawcount is split, and any odd card goes to lastplayer. For drawcount 5, ab is 2,
            ' 2+2 is not 5, so lastplayer draws 3 and currentplayer draws 2.
            ab = drawcount \ 2
            If ab + ab <> drawcount Then bc = ab + 1 Else bc = ab
            drawcard(lastplayer, bc, 0)
            drawcard(currentplayer, ab, 0)
            affected = 0
            replay = 0
        End If

        If affected = 9 Then 'MoM
            ab = drawcount \ 2
            If ab + ab <> drawcount Then bc = ab + 1 Else bc = ab
            drawcard(lastplayer, bc, 0)
            drawcard(currentplayer, ab, 0)
            affected = 0
            replay = 0
        End If

        ' Effect 10 sends the whole drawcount to attacker1.
        If affected = 10 Then
            affected = 0
            replay = 0
            drawcard(attacker1, drawcount, -1)
        End If

        ' attacker2 is eliminated first and then attacker1. Each removal sets PlayersIn to 1 and
        ' then calls that seat's out routine.
        If ((affected = 2 And cd <> 2) Or affected = 4) Then 'mad and focus
            affected = 0
            replay = 0
            PlayersIn(attacker2) = 1
            Select Case attacker2
                Case 0 : Player_out()
                Case 1 : grig_out()
                Case 2 : dest_out()
                Case 3 : magic_out()
                Case 4 : other_out()
                Case 5 : felle_out()
                Case 6 : jack_out()
            End Select
            PlayersIn(attacker1) = 1
            Select Case attacker1
                Case 0 : Player_out()
                Case 1 : grig_out()
                Case 2 : dest_out()
                Case 3 : magic_out()
                Case 4 : other_out()
                Case 5 : felle_out()
                Case 6 : jack_out()
            End Select
        End If

        ' Effect 3 removes only attacker2.
        If affected = 3 Then 'focus
            affected = 0
            replay = 0
            PlayersIn(attacker2) = 1
            Select Case attacker2
                Case 0 : Player_out()
                Case 1 : grig_out()
                Case 2 : dest_out()
                Case 3 : magic_out()
                Case 4 : other_out()
                Case 5 : felle_out()
                Case 6 : jack_out()
            End Select
        End If

        ' The turn goes to attacker1, and both attackers' hands are revealed. which 99 forces this
        ' branch even when cd is 2.
        If (affected = 6 And cd <> 2) Or which = 99 Then
            currentplayer = attacker1
            glas_reveal(attacker1)
            glas_reveal(attacker2)
            affected = 0
        End If

        ' This is reached only when effect 6 was blocked by cd. The turn is then queued to jump to
        ' attacker1 on the next whosnext call.
        If affected = 6 Then 'demon
            nextplayer = attacker1
            replay = 1
        End If

    End Sub

#End Region


    ''' <summary>
    ''' Eliminates the current seat together with one chosen opponent. The human picks the target
    ''' from a list, while a computer takes the opponent holding the most cards. The opponent is
    ''' then removed by matching the chosen name to a seat.
    ''' </summary>
    Private Sub madcode()

        Dim ab As Integer
        Dim bc As Integer
        Dim highc As Integer
        Dim madseldialog As Form3
        Dim holder As String

        If currentplayer > -1 Then
            ' This is skipped only when the menu option is checked and howmanyplayers() returns 3
            ' or fewer.
            If MenuNoMad.Checked = False Or howmanyplayers() > 3 Then

                madseldialog = New Form3

                If currentplayer = 0 Then
                    For ab = 0 To 6
                        If ab <> currentplayer Then
                            If PlayersIn(ab) > 1 Then madseldialog.ListBox1.Items.Add(computers(ab))
                        End If
                    Next
                    madseldialog.Text = "Mutual Assured Destruction"
                    madseldialog.Button1.Text = "Kill Them!"
                    ' The first listed opponent is preselected, so SelectedItem can still hold a
                    ' name even if the dialog is closed without a choice.
                    madseldialog.ListBox1.SelectedIndex = 0
                    madseldialog.ShowDialog()
                    holder = CType(madseldialog.ListBox1.SelectedItem, String)
                    madseldialog.Dispose()
                Else
                    ' Ties go to the lowest seat number, because only a strictly larger count
                    ' replaces the current best. If no other active seat holds any cards, bc stays
                    ' 0 and the human is the target.
                    highc = 0
                    bc = 0
                    For ab = 0 To 6
                        If currentplayer <> ab Then
                            If PlayersIn(ab) > 1 Then
                                If totalcards(ab) > highc Then
                                    highc = totalcards(ab)
                                    bc = ab
                                End If
                            End If
                        End If
                    Next
                    If bc = 0 Then
                        holder = playername
                    Else
                        holder = computers(bc)
                    End If
                End If

                ' The current seat is removed before the chat lines run. Seat 0 has no chat line
                ' here.
                PlayersIn(currentplayer) = 1

                Select Case currentplayer
                    Case 1 : chat("gchat", "I'll watch you go down " & holder)
                    Case 2 : chat("dchat", "I'm taking you with me " & holder)
                    Case 3 : chat("mchat", "It's you and me baby " & holder)
                    Case 4 : chat("ochat", "Nuke EM!!!!")
                    Case 5 : chat("fchat", "I dropped the bomb on you.. baby..")
                    Case 6 : chat("jchat", "you're gone eh..")
                End Select

                ' The target is found by name, not by seat number, and playername is checked
                ' first. A name that matches none of these cases removes no one.
                Select Case holder
                    Case playername : PlayersIn(0) = 1
                    Case "Grigorian" : PlayersIn(1) = 1
                    Case "Destiny" : PlayersIn(2) = 1
                    Case "Magic" : PlayersIn(3) = 1
                    Case "Blue Screen Of Death" : PlayersIn(4) = 1
                    Case "Felle" : PlayersIn(5) = 1
                    Case "Grimm Jack" : PlayersIn(6) = 1
                End Select

                ' anyoneleft runs the out routines for both removed seats and ends the hand if
                ' fewer than two seats remain.
                anyoneleft()

            End If
        End If

    End Sub

End Class
