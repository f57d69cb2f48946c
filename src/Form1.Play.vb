' Runs the card-play side of a card game on a form: moving cards between hands, deciding which
' cards may be played, drawing, applying card effects and animating each move. All the code works
' on the shared two-dimensional hands array, where rows 0 to 6 are player seats, row 7 is the
' discard pile and row 8 is the draw pile, with totalcards holding each row's count. Double-clicks
' on the seat slots and the draw pile start each action, and every card move goes through
' movecard, which compresses rows, animates with flycard, updates labels and applies effects when
' asked to. Turn and penalty state is kept in shared fields such as affected, drawcount,
' attacker1, attacker2, nextplayer, skipplayer, direction and revsk, which the other routines set
' and read. A currentplayer value of -1 marks the round as over, and the draw handler checks for
' it before scoring.
Partial Public Class Form1

    ''' <summary>
    ''' Moves the FlyingCard picture from the start point toward the target in 10-pixel steps on
    ''' each axis, and sets the shared flying flag to 1 while it runs. It repaints and calls
    ''' draw_pile_delay on every step, so the caller waits until the animation ends.
    ''' </summary>
    Private Sub flycard(ByVal fromx As Integer, ByVal fromy As Integer, ByVal tox As Integer, ByVal toy As Integer, ByVal imageindx As Integer)
        flying = 1
        Dim xflag As Integer = 0
        Dim yflag As Integer = 0
        Dim moveflag As Integer = 1
        Dim mx, my As Integer

        ' movecard passes 191 for a face-down draw and the card id itself for a discard, so the
        ' ImageList2 indices line up with the deck ids.
        FlyingCard.Image = ImageList2.Images(imageindx)

        FlyingCard.Left = fromx
        FlyingCard.Top = fromy
        FlyingCard.Visible = True

        ' The step direction for each axis is chosen once, here. When a start and target
        ' coordinate are equal, the negative step is chosen.
        If fromx < tox Then mx = 10 Else mx = -10
        If fromy < toy Then my = 10 Else my = -10

        Do While moveflag = 1

            ' Each axis moves only while it is still short of its target. Once it has passed the
            ' target its flag is set and it stops moving. Example: x going from 488 to 496 steps
            ' to 498, which is past 496, so xflag becomes 1 and x stays at 498. Meanwhile y keeps
            ' stepping from 152 up to 552.
            If mx > 0 And tox > fromx Then fromx = fromx + mx
            If mx < 0 And tox < fromx Then fromx = fromx + mx
            If my > 0 And toy > fromy Then fromy = fromy + my
            If my < 0 And toy < fromy Then fromy = fromy + my
            If mx > 0 And tox < fromx Then xflag = 1
            If mx < 0 And tox > fromx Then xflag = 1
            If my > 0 And toy < fromy Then yflag = 1
            If my < 0 And toy > fromy Then yflag = 1

            ' moveflag is cleared only here, so the loop continues until both axes have gone past
            ' their targets.
            If yflag = 1 And xflag = 1 Then moveflag = 0

            FlyingCard.Top = fromy
            FlyingCard.Left = fromx
            ' The loop runs on the UI thread without yielding, so Refresh is what makes each step
            ' appear on screen.
            FlyingCard.Refresh()
            draw_pile_delay()
        Loop
        FlyingCard.Visible = False
        flying = 0
    End Sub

    Private Sub SortpHand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortpHand.Click
        sortplayerhand()
    End Sub

    ''' <summary>
    ''' The seven slots P1 to P7 show player 0's hand. With fewer than 5 cards, slot n maps straight
    ''' to hand index n-1. Otherwise PS.Value is added as an offset, so with PS.Value 3, P1 picks
    ''' index 3. player_attempt receives both the card id and its index.
    ''' </summary>
    Private Sub P1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 0), 0)

        Else


            player_attempt(hands(0, PS.Value), PS.Value)

        End If
    End Sub

    Private Sub P2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 1), 1)

        Else
            ' Same mapping as P1 with an offset of 1. For example, PS.Value 3 picks index 4.
            player_attempt(hands(0, PS.Value + 1), PS.Value + 1)


        End If
    End Sub

    Private Sub P3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P3.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 2), 2)

        Else
            player_attempt(hands(0, PS.Value + 2), PS.Value + 2)

        End If
    End Sub

    Private Sub P4_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P4.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 3), 3)

        Else
            player_attempt(hands(0, PS.Value + 3), PS.Value + 3)

        End If
    End Sub

    Private Sub P5_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P5.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 4), 4)

        Else
            player_attempt(hands(0, PS.Value + 4), PS.Value + 4)

        End If
    End Sub

    Private Sub P6_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P6.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 5), 5)

        Else
            player_attempt(hands(0, PS.Value + 5), PS.Value + 5)

        End If
    End Sub

    Private Sub P7_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P7.DoubleClick
        If totalcards(0) < 5 Then
            player_attempt(hands(0, 6), 6)

        Else

            ' Same mapping with an offset of 6. For example, PS.Value 2 picks index 8.
            player_attempt(hands(0, PS.Value + 6), PS.Value + 6)

        End If
    End Sub

    Private Sub DRAW_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DRAW.DoubleClick

        ' The draw pile responds only on player 0's turn, and what it does depends on the current
        ' penalty state in affected.
        If currentplayer = 0 Then

            'draw card
            Select Case affected
                Case 0 ' Draw Card
                    ' playafter 1 lets player 0 choose to play the drawn card right away if
                    ' isplayable accepts it.
                    drawcard(0, 1, 1)
                    whosnext()
                Case 1 ' Zoned out
                    ' Setting PlayersIn(0) to 1 takes player 0 out of the count, because
                    ' howmanyplayers only counts values above 1.
                    affected = 0
                    PlayersIn(0) = 1
                    Player_out()
                    whosnext()

                Case 2 ' Spoked Wheel
                    affected = 4
                    aids(1)
                    whosnext()

                Case 3, 4 'stolen eyes

                    affected = 0
                    ' For a stacked draw, playafter -1 allows a held card id 182 to cut the count
                    ' by one, and no offer is made to play the drawn cards.
                    drawcard(0, drawcount, -1)
                    drawcount = 0
                    affected = 0
                    whosnext()

                Case 5
                    affected = 0
                    ' The turn goes back to attacker1 without calling whosnext.
                    currentplayer = attacker1


                Case 6
                    aids(99)
                    affected = 0

                Case 7

                    affected = 9
                    nextplayer = currentplayer
                    replay = 0
                    aids(2)
                    whosnext()

            End Select


            ' movecard sets currentplayer to -1 when a hand empties, which ends the round here.
            If currentplayer = -1 Then scorehands()

            ' Computer seats 1 to 6 keep playing until control returns to player 0 (0) or the
            ' round ends (-1).
            Do While currentplayer > 0
                computerplays()
                If currentplayer = -1 Then scorehands()

            Loop
        End If

    End Sub


    ''' <summary>
    ''' Counts the seats with PlayersIn above 1 across all seven seats. movecard uses a result of 2
    ''' to change how card numbers 110 and 100 behave. The function has no declared return type, so
    ''' it returns Object.
    ''' </summary>
    Function howmanyplayers()
        Dim y As Integer
        Dim i As Integer
        y = 0
        For i = 0 To 6
            If PlayersIn(i) > 1 Then y = y + 1
        Next

        Return y

    End Function
    ''' <summary>
    ''' The 1 and 0 returns become True and False through the Boolean return type. The card at
    ''' hands(who, index) is tested against the top discard and against currentcolor.
    ''' </summary>
    Private Function isplayable(ByVal who As Integer, ByVal index As Integer) As Boolean

        Dim color As Char
        Dim cardnum, find_num As Integer
        Dim cardid As Integer


        cardid = hands(who, index)

        ' Only the first letter of cColor is compared with currentcolor, which movecard sets the
        ' same way.
        color = CChar(Strings.Left(deck(cardid).cColor, 1))
        cardnum = deck(cardid).cNum

        ' Reads the number of the top card of discard row 7, so the discard pile must hold at
        ' least one card.
        find_num = deck(hands(7, totalcards(7) - 1)).cNum

        ' While a penalty is active (affected above 0), card ids 185, 188 and 189 can always be
        ' played.
        If affected > 0 And cardid = 185 Then Return 1
        If affected > 0 And cardid = 188 Then Return 1
        If affected > 0 And cardid = 189 Then Return 1


        ' While a penalty is active, only the responses listed here count and everything else
        ' returns 0. Under affected 3, id 183 plays on top number 140, and when MenuStack4 is
        ' checked ids 160–163 and 172–177 stack. Under affected 4 with MenuStack2 checked, any
        ' card numbered 102 stacks.
        If affected > 0 Then

            If affected = 3 Then
                If find_num = 140 And cardid = 183 Then Return 1

                If MenuStack4.Checked = True Then
                    If cardid > 159 And cardid < 164 Then Return 1
                    If cardid > 171 And cardid < 178 Then Return 1
                End If

            End If

            If affected = 4 Then
                If MenuStack2.Checked = True Then
                    If deck(cardid).cNum = 102 Then Return 1
                End If
            End If

            Return 0

        End If

        ' Card id 190 plays like a normal match only when the current player (not who) has fewer
        ' than 2 cards. Otherwise it plays only on top of id 189 or 183.
        If cardid = 190 Then
            If totalcards(currentplayer) < 2 Then
                If color = currentcolor Or cardnum = find_num Then Return 1
                Return 0
            Else
                If hands(7, totalcards(7) - 1) = 189 Then Return 1
                If hands(7, totalcards(7) - 1) = 183 Then Return 1
                Return 0


            End If

        End If


        ' Holding card id 181 lets numbers 6 and 9 match each other.
        If searchid(currentplayer, 181) > -1 Then

            If cardnum = 6 And find_num = 9 Then Return 1
            If cardnum = 9 And find_num = 6 Then Return 1

        End If
        ' Number 160 matches 6 and 9 in both directions, whether or not 181 is held.
        If cardnum = 160 And find_num = 6 Then Return 1
        If cardnum = 160 And find_num = 9 Then Return 1

        If cardnum = 6 And find_num = 160 Then Return 1
        If cardnum = 9 And find_num = 160 Then Return 1

        ' The number pairs 101/110, 112/102 and 100/111 match each other in either order.
        If cardnum = 101 And find_num = 110 Then Return 1
        If find_num = 101 And cardnum = 110 Then Return 1

        If cardnum = 112 And find_num = 102 Then Return 1
        If cardnum = 102 And find_num = 112 Then Return 1

        If cardnum = 100 And find_num = 111 Then Return 1
        If cardnum = 111 And find_num = 100 Then Return 1

        ' The ordinary rule is same colour or same number. After that, ids 156–163, 172–179 and
        ' 183 play on anything. For example, id 156 passes because it is above 155 and below 164.
        If color = currentcolor Or cardnum = find_num Then Return 1
        If cardid > 155 And cardid < 164 Then Return 1
        If cardid > 171 And cardid < 180 Then Return 1
        If cardid = 183 Then Return 1


        Return 0

    End Function
    ''' <summary>
    ''' Packs one row so that every card id comes first in its original order and every slot after
    ''' it is -1, then resets totalcards to the packed count. Example: 5,-1,9,-1 becomes 5,9,-1,-1
    ''' with a count of 2. A temporary 251-slot array is used so reads never see slots already
    ''' overwritten.
    ''' </summary>
    Private Sub compresshands(ByVal who As Integer)
        Dim cnt As Integer
        Dim x As Integer
        Dim hand(250) As Integer

        cnt = 0


        'move all cards into tmp array,
        For x = 0 To 250

            If hands(who, x) > -1 Then

                hand(cnt) = hands(who, x)

                cnt = cnt + 1
            End If

        Next

        'blank remaining slots
        For x = cnt To 250

            hand(x) = -1

        Next

        'move tmp array into player hands

        For x = 0 To 250

            hands(who, x) = hand(x)

        Next

        totalcards(who) = cnt
    End Sub
    ''' <summary>
    ''' Moves one card from a slot in one row to a slot in another. towho 7 means a discard. active
    ''' 1 applies the card's effects, while draws pass 0 so that drawn cards trigger nothing.
    ''' </summary>
    Private Sub movecard(ByVal fromwho As Integer, ByVal frompos As Integer, ByVal towho As Integer, ByVal topos As Integer, ByVal active As Integer)
        Dim nextcolor As Char
        Dim x, y As Integer
        Dim discarded As Integer
        Dim checkturn As Integer

        checkturn = 0

        ' The card id is saved before the move, because the source slot becomes -1 and the id is
        ' still needed for the image and the effects.
        discarded = hands(fromwho, frompos)


        ' This only warns the user; the move still goes ahead.
        If PlayersIn(towho) < 1 And towho < 7 Then
            MsgBox("ERROR! Tried to move card to someone who is not in the game!")
            MsgBox("I recommend restarting the game")
        End If

        ' revsk keeps growing while cards numbered 100 or 111 are played one after another. Any
        ' other card resets it to 0. reversechat gets the new card's number and the number of the
        ' card under topos.
        If revsk > 0 Then
            If deck(hands(fromwho, frompos)).cNum = 100 Or deck(hands(fromwho, frompos)).cNum = 111 Then
                reversechat(deck(hands(fromwho, frompos)).cNum, deck(hands(towho, topos - 1)).cNum)
            Else
                revsk = 0
            End If

        End If

        ' If the target slot is taken, the row is compressed and the card is appended at its end
        ' instead.
        If hands(towho, topos) <> -1 Then

            compresshands(towho)
            topos = totalcards(towho)

        End If


        ' If the source slot is empty, the last card in the source row is moved instead.
        If hands(fromwho, frompos) = -1 Then
            compresshands(fromwho)
            frompos = totalcards(fromwho) - 1
            discarded = hands(fromwho, frompos)
            MsgBox("Error: I'm trying to move a blank card! So i'm gonna pick one even if it doesnt fit..")

        End If

        hands(towho, topos) = hands(fromwho, frompos)
        hands(fromwho, frompos) = -1
        totalcards(towho) += 1
        totalcards(fromwho) -= 1

        'reveal nums

        Select Case towho
            Case 0

                flycard(488, 152, 496, 544, 191)
                PCARDS.Text = totalcards(0)

            Case 1
                flycard(488, 152, 272, 400, 191)
                GCARDS.Text = totalcards(1)

            Case 2

                flycard(488, 152, 272, 200, 191)

                DCARDS.Text = totalcards(2)
            Case 3

                flycard(488, 152, 272, 8, 191)

                MCARDS.Text = totalcards(3)
            Case 4

                flycard(488, 152, 696, 8, 191)

                OCARDS.Text = totalcards(4)
            Case 5

                flycard(488, 152, 704, 200, 191)


                FCARDS.Text = totalcards(5)

            Case 6

                flycard(488, 152, 704, 400, 191)

                JCARDS.Text = totalcards(6)

            Case 7


                Select Case fromwho
                    Case 0
                        flycard(496, 544, 488, 272, discarded)
                        PCARDS.Text = totalcards(0)

                    Case 1
                        flycard(272, 400, 488, 272, discarded)
                        GCARDS.Text = totalcards(1)

                    Case 2
                        flycard(272, 200, 488, 272, discarded)
                        DCARDS.Text = totalcards(2)

                    Case 3
                        flycard(272, 8, 488, 272, discarded)
                        MCARDS.Text = totalcards(3)

                    Case 4
                        flycard(696, 8, 488, 272, discarded)
                        OCARDS.Text = totalcards(4)

                    Case 5
                        flycard(704, 200, 488, 272, discarded)
                        FCARDS.Text = totalcards(5)

                    Case 6
                        flycard(704, 400, 488, 272, discarded)
                        JCARDS.Text = totalcards(6)

                End Select
                DISCARD.Image = ImageList2.Images(discarded)


        End Select
        ' Closes the gap left in the source row. For draws this also keeps totalcards(8)-1
        ' pointing at the top of the draw pile.
        compresshands(fromwho)

        ' cardupdate runs for the receiving seat, or for the giver when the card went to the
        ' discard pile, and only when that hand still holds cards.
        If towho < 7 And totalcards(towho) > 0 Then cardupdate(towho)
        If towho > 6 And totalcards(fromwho) > 0 Then cardupdate(fromwho)


        ' A seat that empties its hand ends the round. Pending penalties are paid first. drawcard
        ' clears drawcount, so when the affected above 9 draw runs, the nextplayer draw that
        ' follows finds 0 and is skipped.
        If fromwho < 7 Then
            If totalcards(fromwho) < 1 Then

                If affected > 9 Then drawcard(attacker1, drawcount, -1)
                If drawcount > 0 Then drawcard(nextplayer, drawcount, -1)

                Select Case currentplayer
                    Case 1
                        If PlayersIn(1) > 0 Then chat("gchat", "Muncha Buncha Point!")
                    Case 2
                        If PlayersIn(2) > 0 Then chat("dchat", "I knew you needed points")
                    Case 3
                        If PlayersIn(3) > 0 Then chat("mchat", "You Suck")
                    Case 4
                        If PlayersIn(4) > 0 Then chat("ochat", "Eat Those Points!")
                    Case 5
                        If PlayersIn(5) > 0 Then chat("fchat", "Well.. the cards favor me")
                    Case 6
                        If PlayersIn(6) > 0 Then chat("jchat", "Hungery eh..")

                End Select


                lastplayer = currentplayer
                ' Setting -1 stops the computer loop in the draw handler and triggers scorehands.
                currentplayer = -1
            End If

        End If
        ' The four searches run only when the card just received is one of ids 187–190. If the
        ' seat then holds all four, bastard is called.
        If hands(towho, topos) = 187 Then checkturn = 1
        If hands(towho, topos) = 188 Then checkturn = 1
        If hands(towho, topos) = 189 Then checkturn = 1
        If hands(towho, topos) = 190 Then checkturn = 1

        If towho < 7 And checkturn = 1 Then
            If searchid(towho, 187) > -1 Then
                If searchid(towho, 188) > -1 Then
                    If searchid(towho, 189) > -1 Then
                        If searchid(towho, 190) > -1 Then
                            bastard(towho)
                        End If
                    End If
                End If
            End If
        End If


        ' A discard sets the current colour from the card's first letter. Wild cards then call
        ' wild_selection.
        If towho = 7 Then currentcolor = CChar(Strings.Left(deck(discarded).cColor, 1))



        ' Effects apply only to active plays made while the round is still going.
        If active = 1 And currentplayer <> -1 Then
            If deck(discarded).cglas = True Then deck(discarded).cglas = False
            If deck(discarded).cNum = 101 Then skipplayer = 1

            ' Number 111 skips the next seat and flips direction. Image 195 shows direction 0 and
            ' image 196 shows direction 1.
            If deck(discarded).cNum = 111 Then
                revsk += 1
                skipplayer = 1

                If direction = 1 Then
                    direction = 0
                    DirectionBox.Image = ImageList2.Images(195)
                Else

                    direction = 1
                    DirectionBox.Image = ImageList2.Images(196)

                End If


            End If

            ' Number 110 skips one seat when only two players are counted, and two seats
            ' otherwise.
            If deck(discarded).cNum = 110 Then
                If howmanyplayers() = 2 Then
                    skipplayer = 1
                Else
                    skipplayer = 2
                End If

            End If

            ' New Rule 2 player Reverse.

            If deck(discarded).cNum = 100 Then
                ' Number 100 acts as a skip when only two players are counted, and flips direction
                ' otherwise.
                revsk += 1
                If howmanyplayers() = 2 Then
                    skipplayer = 1

                Else
                    If direction = 1 Then
                        direction = 0
                        DirectionBox.Image = ImageList2.Images(195)
                    Else

                        direction = 1
                        DirectionBox.Image = ImageList2.Images(196)

                    End If
                End If
            End If

            ' Number 102 adds 2 to the pending draw. affected 4 is the state in which isplayable
            ' lets another 102 stack.
            If deck(discarded).cNum = 102 Then
                draw2chat()
                drawcount += 2
                affected = 4
            End If
            If deck(discarded).cNum = 112 Then spreadem(2)

            ' Card id 183 clears all pending draws and penalties.
            If deck(discarded).cID = 183 Then
                drawcount = 0
                affected = 0
                DRAW.Image = ImageList2.Images(192)
            End If

            If discarded = 184 Then madcode()

            If discarded = 186 Then
                affected = 5
                attacker1 = currentplayer
                glass()
            End If

            ' For id 185, the checks run in order. Pending draws switch the state to 7 first, so
            ' the following checks for affected 1 or 5 no longer match in that case.
            If discarded = 185 Then

                If affected > 0 Then
                    Select Case currentplayer
                        Case 1
                            chat("gchat", "You are going down with me!")
                        Case 2
                            chat("dchat", "Your destiny is to join me")
                        Case 3
                            chat("mchat", "I'll take you with me!")
                        Case 5
                            chat("fchat", "You will go too..")
                        Case 6
                            chat("jchat", "Fuck you eh..")


                    End Select

                End If

                If drawcount > 0 Then

                    attacker1 = currentplayer
                    attacker2 = lastplayer
                    nextplayer = lastplayer
                    replay = 1
                    affected = 7
                    aids(0)
                End If

                If affected = 1 Then
                    affected = 2
                    attacker1 = currentplayer
                    attacker2 = lastplayer
                    nextplayer = lastplayer
                    replay = 1
                    aids(3)

                End If

                If affected = 5 Then
                    attacker2 = currentplayer
                    affected = 6
                    aids(1)

                End If


            End If

            ' Card id 187 starts penalty state 1 with the current player as attacker1.
            If deck(discarded).cID = 187 Then
                affected = 1
                attacker1 = currentplayer
                quitter()

            End If

            ' Card id 189 answers the current penalty state. States 1, 2, 5, 6 and 7 each have
            ' their own response, and any other state has no effect. State 10 is what lets the
            ' affected-above-9 draw in the empty-hand branch pay drawcount to attacker1.
            If discarded = 189 Then

                Select Case affected
                    Case 1
                        quitter()

                    Case 2
                        affected = 3
                        aids(1)

                    Case 5
                        affected = 0
                        currentplayer = attacker1

                    Case 6
                        affected = 0
                        glas_reveal(attacker2)


                    Case 7
                        affected = 10
                        aids(1)

                End Select
            End If

            ' Card id 188 acts only when draws or a penalty are pending. It reverses direction,
            ' sends play back to lastplayer and then answers the state like 189, except that state
            ' 5 also reveals attacker1.
            If deck(discarded).cID = 188 Then

                If drawcount > 0 Or affected > 0 Then

                    If direction = 0 Then
                        direction = 1
                        DirectionBox.Image = ImageList2.Images(196)
                    Else
                        direction = 0
                        DirectionBox.Image = ImageList2.Images(195)

                    End If

                    nextplayer = lastplayer
                    replay = 1

                    Select Case affected
                        Case 1
                            quitter()

                        Case 2
                            affected = 3
                            aids(1)

                        Case 5
                            affected = 0
                            glas_reveal(attacker1)
                            currentplayer = attacker1

                        Case 6
                            affected = 0
                            glas_reveal(attacker2)


                        Case 7
                            affected = 10
                            aids(1)

                    End Select
                End If
            End If

            If deck(discarded).cNum = 131 Then handchange()

            If deck(discarded).cNum = 130 Then

                dumpcards(discarded)


            End If

            If deck(discarded).cNum = 120 Then wild_selection()  ' Wildyboy

            ' Number 121 adds 4 and id 172 adds 8. When more than one card is already pending,
            ' drawchat runs first.
            If deck(discarded).cNum = 121 Then
                If drawcount > 1 Then drawchat()
                affected = 3
                drawcount += 4
                wild_selection()

            End If
            If discarded = 172 Then
                If drawcount > 1 Then drawchat()
                affected = 3
                drawcount += 8
                wild_selection()

            End If


            ' Number 150 and id 173 look at the card just under them on the discard pile, at
            ' topos-1. If that card's number is below 10, the number is added to the draw; for
            ' example, a 7 under it adds 7. If the card under it is id 181, 69 is added.
            If deck(discarded).cNum = 150 Or discarded = 173 Then

                If totalcards(7) > 1 Then
                    x = hands(towho, topos - 1)
                    y = deck(x).cNum
                    If y < 10 Then

                        drawcount += y
                        affected = 3
                    End If

                    If x = 181 Then

                        affected = 3
                        drawcount += 69
                    End If


                End If


                wild_selection()


            End If

            ' Card id 174 adds 4 to the pending draw and also skips the next seat.
            If discarded = 174 Then

                If drawcount > 1 Then drawchat()

                skipplayer = 1
                affected = 3
                drawcount += 4
                wild_selection()


            End If

            ' Card id 175 makes nextplayer draw the pending count plus 4 at once, then clears the
            ' penalty state.
            If discarded = 175 Then
                If drawcount > 1 Then drawhoschat()
                drawcount += 4
                drawcard(nextplayer, drawcount, 0)
                DRAW.Image = ImageList2.Images(191)
                drawcount = 0
                affected = 0
                wild_selection()
                skipplayer = 1



            End If

            If deck(discarded).cNum = 151 Then
                wild_selection()
                spreadem(1)

            End If

        End If

        ' The Try ignores any error from announcing a computer seat's last card.
        If towho = 7 Then
            Try


                If totalcards(currentplayer) = 1 Then
                    Select Case currentplayer
                        Case 1
                            chat("gchat", "Uno..")
                        Case 2
                            chat("dchat", "Uno..")
                        Case 3
                            chat("mchat", "Uno..")
                        Case 4
                            chat("ochat", "Uno..")
                        Case 5
                            chat("fchat", "Uno..")
                        Case 6
                            chat("jchat", "Uno..")

                    End Select
                End If
            Catch
                'do nothing
            End Try
        End If

        ' Draw pile image 192 shows that draws are pending, and image 191 shows the normal pile.
        If drawcount > 0 Then
            DRAW.Image = ImageList2.Images(192)
        Else
            DRAW.Image = ImageList2.Images(191)
        End If

        ' Updates the colour label from the first letter of the current colour. Any other letter
        ' leaves the label as it is.
        nextcolor = currentcolor
        Select Case nextcolor
            Case "R"c
                DCColor.BackColor = Color.Red
                DCColor.ForeColor = Color.Black
                DCColor.Text = "Red"
            Case "G"c
                DCColor.BackColor = Color.Green
                DCColor.ForeColor = Color.Black
                DCColor.Text = "Green"
            Case "B"c
                DCColor.BackColor = Color.Blue
                DCColor.ForeColor = Color.White
                DCColor.Text = "Blue"
            Case "Y"c
                DCColor.BackColor = Color.Yellow
                DCColor.ForeColor = Color.Black
                DCColor.Text = "Yellow"
        End Select


    End Sub
    ''' <summary>
    ''' Draws howmany cards from row 8 into who's row. playafter -2 draws without refilling the
    ''' pile, -1 is a penalty draw where id 182 can cut one card, 1 offers the last drawn card for
    ''' play, and 0 does neither.
    ''' </summary>
    Private Sub drawcard(ByVal who As Integer, ByVal howmany As Integer, ByVal playafter As Integer)
        compresshands(8)
        Dim a, x, y As Integer
        Dim cnt As Integer
        cnt = 0

        If playafter = -1 Then
            ' Holding id 182 lowers the penalty by one. If howmany drops to 0, the draw loops
            ' below do not run.
            If searchid(who, 182) > -1 Then
                howmany -= 1
                Select Case who
                    Case 1

                        FlyingCard.Left = 280
                        FlyingCard.Top = 488
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True

                        chat("gchat", "As the Irish Watch over me..")
                        FlyingCard.Visible = False
                    Case 2
                        FlyingCard.Left = 280
                        FlyingCard.Top = 296
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True
                        chat("dchat", "My Destiny is to draw one less")
                        FlyingCard.Visible = False
                    Case 3
                        FlyingCard.Left = 280
                        FlyingCard.Top = 104
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True
                        chat("mchat", "My Power says Luck of the Irish")
                        FlyingCard.Visible = False
                    Case 4
                        FlyingCard.Left = 616
                        FlyingCard.Top = 8
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True
                        chat("ochat", "I need no luck, but i'll draw 1 less")
                        FlyingCard.Visible = False
                    Case 5
                        FlyingCard.Left = 624
                        FlyingCard.Top = 200
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True
                        chat("fchat", "Irish Light Protect Me")
                        FlyingCard.Visible = False
                    Case 6
                        FlyingCard.Left = 624
                        FlyingCard.Top = 400
                        FlyingCard.Image = ImageList2.Images(182)
                        FlyingCard.Visible = True
                        chat("jchat", "Irish eh, Canada protects me")

                        FlyingCard.Visible = False

                End Select
            End If

        End If


        If playafter = -2 Then
            ' This path never recycles the pile. Once row 8 is empty the moves stop, but cnt still
            ' counts every pass.
            For a = 1 To howmany

                If totalcards(8) > 0 Then movecard(8, totalcards(8) - 1, who, totalcards(who), 0)
                cnt += 1
            Next

        Else
            ' In this mode playafter is forced to 0, so no drawn card is offered for play. Each
            ' press rounds Rnd*10-5 to an Integer between -5 and 5 and draws only positive
            ' results. For example, Rnd 0.83 gives 3.3, which draws 3 cards, while Rnd 0.2 draws
            ' none.
            If MenuUnoLaunch.Checked Then
                'play draw noise
                'first noise
                DRAW.Image = ImageList2.Images(192)
                draw_pile_delay()
                DRAW.Image = ImageList2.Images(191)
                draw_pile_delay()
                DRAW.Image = ImageList2.Images(192)
                draw_pile_delay()
                DRAW.Image = ImageList2.Images(191)

                playafter = 0

                For a = 1 To howmany

                    Beep()
                    Game_delayer()
                    Game_delayer()
                    y = (Rnd() * 10 - 5)
                    If y > 0 Then
                        Beep()
                        Beep()
                        Beep()

                        For x = 1 To y
                            If totalcards(8) < 1 Then recycle_deck()
                            If totalcards(8) > 0 Then movecard(8, totalcards(8) - 1, who, totalcards(who), 0)
                            cnt += 1

                        Next

                    End If

                Next

            Else


                DRAW.Image = ImageList2.Images(191)

                For a = 1 To howmany

                    ' This path refills the draw pile through recycle_deck whenever it runs out.
                    If totalcards(8) < 1 Then recycle_deck()
                    If totalcards(8) > 0 Then movecard(8, totalcards(8) - 1, who, totalcards(who), 0)
                    cnt += 1

                Next
            End If
        End If

        ' y rounds to a value from 0 to 6, and 0 picks no line. cnt counts loop passes, not cards
        ' actually moved, and only 6–7 or 9–12 passes bring a chat line.
        y = (Rnd() * 6)
        Select Case cnt

            Case 6 To 7
                Select Case y
                    Case 1
                        If currentplayer <> 1 And PlayersIn(1) > 1 Then
                            chat("gchat", "Sucks Being You")
                        Else
                            chat("gchat", "DOH!")
                        End If
                    Case 2
                        If currentplayer <> 2 And PlayersIn(2) > 1 Then
                            chat("dchat", "Draw conclusions from that")
                        Else
                            chat("dchat", "Maybe I can read these cards")
                        End If
                    Case 3

                        If currentplayer <> 3 And PlayersIn(3) > 1 Then
                            chat("mchat", "Saw that one coming")
                        Else
                            chat("mchat", "This one has your name on it " + computers(lastplayer))
                        End If
                    Case 4
                        If currentplayer <> 4 And PlayersIn(4) > 1 Then
                            chat("ochat", "Better than both barrels")
                        Else
                            chat("ochat", "I should have played quake!")
                        End If
                    Case 5
                        If currentplayer <> 5 And PlayersIn(5) > 1 Then
                            chat("fchat", "Bad Hair day?")
                        End If

                    Case 6
                        If currentplayer <> 6 And PlayersIn(6) > 1 Then
                            chat("jchat", "Heh heh heh")
                        End If

                End Select
            Case 9 To 12

                Select Case y
                    Case 1
                        If currentplayer <> 1 And PlayersIn(1) > 1 Then
                            chat("gchat", "Ouch! Thats gotta hurt!")
                        Else
                            chat("gchat", "Hummmm....")
                        End If

                    Case 2
                        If currentplayer <> 2 And PlayersIn(2) > 1 Then
                            chat("dchat", "Just draw the WHOLE deck")
                        End If

                    Case 3
                        If currentplayer <> 3 And PlayersIn(3) > 1 Then
                            chat("mchat", "Now you have something to play with")
                        End If

                    Case 4
                        If currentplayer <> 4 And PlayersIn(4) > 1 Then
                            chat("ochat", "Now that was both barrels")
                        End If

                    Case 5
                        If currentplayer <> 5 And PlayersIn(5) > 1 Then
                        Else
                            chat("fchat", "Just more for me to hit you with")
                        End If

                    Case 6
                        If currentplayer <> 6 And PlayersIn(6) > 1 Then
                            chat("jchat", "Heh heh heh")
                        End If
                End Select

        End Select

        ' Every draw clears the penalty state and the pending count, no matter who drew.
        affected = 0
        drawcount = 0


        'if user is the one drawing, and the card drawn is playable, let him play it

        If playafter = 1 Then

            If isplayable(currentplayer, totalcards(currentplayer) - 1) Then

                If currentplayer = 0 Then
                    If MessageBox.Show("The Card you drew plays. Do you wish to play it?", "", MessageBoxButtons.YesNo) = DialogResult.Yes Then

                        movecard(0, totalcards(0) - 1, 7, totalcards(7), 1)
                    End If

                Else
                    movecard(currentplayer, totalcards(currentplayer) - 1, 7, totalcards(7), 1)
                End If
            End If



        End If

        If totalcards(8) < 1 Then recycle_deck()

        DRAW.Image = ImageList2.Images(191)
    End Sub
    ''' <summary>
    ''' Searches slots 0 through totalcards(who), inclusive, and returns the first index holding id,
    ''' or -1. Because the row is compressed, the extra slot checked is normally -1. The return type
    ''' is undeclared, so it returns Object.
    ''' </summary>
    Private Function searchid(ByVal who As Integer, ByVal id As Integer)
        Dim a As Integer

        For a = 0 To totalcards(who)
            If hands(who, a) = id Then Return a
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Selects standard rules by unchecking every variant option and disabling MenuNoMad. The
    ''' Integer values 1 and 0 convert to True and False.
    ''' </summary>
    Private Sub MenuStdUno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuStdUno.Click
        MenuStdUno.Checked = 1
        MenuRALREDORCards.Checked = 0
        MenuUnoLaunch.Checked = 0
        MenuStack4.Checked = 0
        MenuStack2.Checked = 0
        MenuSwitcher.Checked = 0
        MenuDumpCards.Checked = 0
        MenuNoMad.Enabled = 0
        MenuNoMad.Checked = 0

    End Sub
End Class
