' Handles hand-swap, colour-dump and reveal card effects, plus computer chat lines, for a game of
' seats 0 to 6 where seat 0 is the human (playername) and seats 1 to 6 are computers named in
' computers(). hands holds card ids per seat with -1 in empty slots, totalcards holds each count,
' and row 7 of hands is the pile that cards are moved onto, its top shown in DISCARD. handchange
' and glass pick a target (the human through a Form3 dialog, a computer by card count), then check
' the target's hand with searchid for defence ids before acting. The chat helpers map
' currentplayer 1 to 6 onto the channels gchat, dchat, mchat, ochat, fchat and jchat, and say
' nothing for seat 0.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    ''' <summary>
    ''' Swaps the whole hand of currentplayer with a chosen target's hand, unless the target holds
    ''' card id 188 or 189 and uses it, in which case that card goes to pile 7 and neither hand
    ''' changes.
    ''' </summary>
    Private Sub handchange()
        If currentplayer <= -1 Then Exit Sub
        Dim changewho As Integer
        Dim response As String
        Dim fucked As Integer
        Dim toocard As Integer
        Dim Mychangehand As New Form3
        ' The human picks from the seats other than their own whose PlayersIn is above 1. The
        ' chosen name is mapped back to a seat, and a name outside the cases leaves changewho at
        ' its default of 0.
        If currentplayer = 0 Then
            For fucked = 0 To 6
                If fucked <> currentplayer Then If PlayersIn(fucked) > 1 Then Mychangehand.ListBox1.Items.Add(computers(fucked))
            Next fucked
            Mychangehand.Text = "Hand Switcher"
            Mychangehand.Button1.Text = "Steal Dem Cards"
            ' Preselecting the first entry means the dialog still yields a choice if the button is
            ' pressed without clicking a name.
            Mychangehand.ListBox1.SelectedIndex = 0

            Mychangehand.ShowDialog()
            response = CStr(Mychangehand.ListBox1.SelectedItem)
            Select Case response
                Case "Grigorian"
                    changewho = 1
                Case "Destiny"
                    changewho = 2
                Case "Magic"
                    changewho = 3
                Case "Blue Screen Of Death"
                    changewho = 4
                Case "Felle"
                    changewho = 5
                Case "Grimm Jack"
                    changewho = 6
            End Select
        Else
            ' 6000 acts as a count no hand reaches. If no seat qualifies, changewho stays 0 and
            ' the human is targeted. Example: current seat 3, seat 0 has 4 cards, seats 2 and 5
            ' have 2 each, so seat 2 is chosen.
            toocard = 6000
            changewho = 0
            For fucked = 0 To 6
                ' A computer targets the opponent with the fewest cards. The comparison is strict,
                ' so ties go to the lowest seat. Only a PlayersIn value above 1 counts as still in.
                If PlayersIn(fucked) > 1 Then If currentplayer <> fucked Then If totalcards(fucked) < toocard Then toocard = totalcards(fucked) : changewho = fucked
            Next
            If changewho = 0 Then
                response = playername
            Else
                response = computers(changewho)
            End If
        End If
        ' The outcome code becomes 1 when the target holds 188 and 2 when it holds 189. The 189
        ' check runs second, so it wins when both are held.
        fucked = 0
        If searchid(changewho, 188) > -1 Then fucked = 1
        If searchid(changewho, 189) > -1 Then fucked = 2
        ' Only a human target is asked. Yes turns 1 into 3 or 2 into 4, and No leaves 1 or 2,
        ' which fall through to the swap below.
        If fucked = 1 And changewho = 0 Then
            toocard = MsgBox(response & " is trying to change hands with you. Do you wish to use your Fucker?", vbYesNo, "Hand Switcher")
            If toocard = vbYes Then fucked = 3
        End If
        If fucked = 2 And changewho = 0 Then
            toocard = MsgBox(response & " is trying to change hands with you. Do you wish to use your Holy Defender?", vbYesNo, "Hand Switcher")
            If toocard = vbYes Then fucked = 4
        End If
        Dim temphand() As Integer
        ' A computer target always uses a defence card it holds.
        If changewho > 0 And fucked = 1 Then fucked = 3
        If changewho > 0 And fucked = 2 Then fucked = 4
        Select Case currentplayer
            Case 1
                chat("gchat", "Give me those cards " & response)
            Case 2
                chat("dchat", "Those cards hold my destiny " & response)
            Case 3
                chat("mchat", "I'll be taking your hand " & response)
            Case 4
                chat("ochat", "You realize those are my cards " & response)
            Case 5
                chat("fchat", "You do want to give me your hand " & response)
            Case 6
                chat("jchat", "Give em over " & response & ", eh..")
        End Select
        ' Codes 0 to 2 perform the swap. Codes 3 and 4 only play the defence card, so both hands
        ' keep their cards.
        Select Case fucked
            Case 0, 1, 2
                ' The buffer starts all -1, so any slot past the copied cards reads as empty when
                ' it is handed to the target.
                ReDim temphand(250)
                Dim temp As Integer
                Dim temp2 As Integer
                For temp = 0 To 250
                    temphand(temp) = -1
                Next temp
                ' The loop bound is inclusive, so slot totalcards is copied as well, one past the
                ' last card. The source slots are cleared as they are read.
                For temp = 0 To totalcards(currentplayer)
                    temphand(temp) = hands(currentplayer, temp)
                    hands(currentplayer, temp) = -1
                Next
                temp2 = totalcards(currentplayer)
                For temp = 0 To totalcards(changewho)
                    hands(currentplayer, temp) = hands(changewho, temp)
                Next
                ' Slots past the new count are set to -1 so no card from the old hand lingers.
                ' Example: the current player has 5 cards and the target 3, so the current player
                ' gets target slots 0 to 3, slots 4 to 249 are cleared, and the count becomes 3,
                ' while the target gets the 5 saved cards.
                For temp = totalcards(changewho) + 1 To 249
                    hands(currentplayer, temp) = -1
                Next
                totalcards(currentplayer) = totalcards(changewho)
                For temp = 0 To 250
                    hands(changewho, temp) = temphand(temp)
                Next
                totalcards(changewho) = temp2
                ' Both seats are redrawn because both hands changed.
                cardupdate(currentplayer)
                cardupdate(changewho)
            Case 3
                Select Case changewho
                    Case 1
                        chat("gchat", "Nice try " & computers(currentplayer))
                    Case 2
                        chat("dchat", "Thats not in my destiny!")
                    Case 3
                        chat("mchat", "Blow me " & computers(currentplayer))
                    Case 4
                        chat("ochat", "HA, NEVER!")
                    Case 5
                        chat("fchat", "Sorry I cant allow that!")
                    Case 6
                        chat("jchat", "Fuck You eh..")
                End Select
                ' searchid gives the slot of the defence card, and movecard puts it at position
                ' totalcards(7), the top of pile 7.
                movecard(changewho, searchid(changewho, 188), 7, totalcards(7), 0)
            Case 4
                Select Case changewho
                    Case 1
                        chat("gchat", "NOPE!!!")
                    Case 2
                        chat("dchat", "Not in the cards for you")
                    Case 3
                        chat("mchat", "Shields Up.. Red Alert!")
                    Case 4
                        chat("ochat", "Red Armour 200 life..")
                    Case 5
                        chat("fchat", "Rethink that move")
                    Case 6
                        chat("jchat", "Fuck You eh..")
                End Select
                movecard(changewho, searchid(changewho, 189), 7, totalcards(7), 0)
        End Select
    End Sub
    ''' <summary>
    ''' Moves every card matching the colour of deck(id) from the current hand onto pile 7, yet
    ''' leaves the card that was on top of the pile still on top. Pile 7 must hold at least one card
    ''' on entry.
    ''' </summary>
    Private Sub dumpcards(ByVal id As Integer)
        Dim color As String
        Dim i As Integer
        Dim oldc As Integer
        oldc = hands(7, totalcards(7) - 1)
        totalcards(7) -= 1
        hands(7, totalcards(7)) = -1
        color = deck(id).cColor
        i = 0
        ' i only advances past cards of another colour. After a move, the same slot is checked
        ' again. The scan stops at the first -1 slot, or once a move has emptied the hand and so
        ' ended it (currentplayer -1).
        Do While i > -1 And currentplayer > -1
            If hands(currentplayer, i) > -1 Then
                If deck(hands(currentplayer, i)).cColor = color Then
                    movecard(currentplayer, i, 7, totalcards(7), 0)
                Else
                    i += 1
                End If
            Else
                i = -1
            End If
        Loop
        hands(7, totalcards(7)) = oldc
        totalcards(7) += 1
        DISCARD.Image = ImageList2.Images.Item(oldc)
    End Sub
    ''' <summary>
    ''' Chooses a target and marks that target's cards as revealed through glas_reveal. If the
    ''' target holds id 188, 189 or 185, no reveal happens and the turn is handed to that target
    ''' instead.
    ''' </summary>
    Private Sub glass()
        Dim player As Integer
        Dim winner As Integer
        Dim response As String
        Dim fucked As Integer
        Dim Myglass As New Form3
        If currentplayer = 0 Then
            For player = 0 To 6
                If player <> currentplayer Then If PlayersIn(player) > 1 Then Myglass.ListBox1.Items.Add(computers(player))
            Next player
            Myglass.Text = "Vissions"
            Myglass.Button1.Text = "Reveal"
            Myglass.ListBox1.SelectedIndex = 0

            Myglass.ShowDialog()
            response = CStr(Myglass.ListBox1.SelectedItem)
            Select Case response
                Case "Grigorian"
                    winner = 1
                Case "Destiny"
                    winner = 2
                Case "Magic"
                    winner = 3
                Case "Blue Screen Of Death"
                    winner = 4
                Case "Felle"
                    winner = 5
                Case "Grimm Jack"
                    winner = 6
            End Select
        Else
            ' A computer targets the opponent with the most cards. The comparison is strict and
            ' starts at 0, so ties go to the lowest seat, and when no opponent has cards, seat 0
            ' is chosen.
            Dim highest As Integer
            highest = 0
            winner = 0
            For player = 0 To 6
                If currentplayer <> player Then If PlayersIn(player) > 1 Then If totalcards(player) > highest Then highest = totalcards(player) : winner = player
            Next
            If winner = 0 Then
                response = playername
            Else
                response = computers(winner)
            End If
        End If
        Select Case currentplayer
            Case 1
                chat("gchat", "I'm watching you " & response)
            Case 2
                chat("dchat", "Reveal your secrets " & response)
            Case 3
                chat("mchat", "Show me the money " & response)
            Case 4
                chat("ochat", "My trigger finger is pointed at you " & response)
            Case 5
                chat("fchat", "Show me yours " & response & ", I wont show mine")
            Case 6
                chat("jchat", "Spread em " & response)
        End Select

        ' The local starts at 0 by Visual Basic's default, and holding any one of the three ids
        ' sets it to 2.
        If searchid(winner, 188) > -1 Then fucked = 2
        If searchid(winner, 189) > -1 Then fucked = 2
        If searchid(winner, 185) > -1 Then fucked = 2
        ' With no defence card, the reveal runs and affected is reset. With one, nextplayer is set
        ' to the target and replay is set to 1.
        If fucked <> 2 Then
            glas_reveal(winner)
            affected = 0
        Else
            nextplayer = winner
            replay = 1
        End If
    End Sub
    ''' <summary>
    ''' Sets cglas on each card in the hand of seat 1 to 6, reading slots 0 to totalcards - 1. Any
    ''' other seat, seat 0 included, has no case here, so only cardupdate runs for it.
    ''' </summary>
    Private Sub glas_reveal(ByVal who As Integer)
        Dim temp As Integer
        Select Case who
            Case 1
                For temp = 0 To totalcards(who) - 1
                    deck(hands(1, temp)).cglas = True
                Next temp
            Case 2
                For temp = 0 To totalcards(who) - 1
                    deck(hands(2, temp)).cglas = True
                Next temp
            Case 3
                For temp = 0 To totalcards(who) - 1
                    deck(hands(3, temp)).cglas = True
                Next temp
            Case 4
                For temp = 0 To totalcards(who) - 1
                    deck(hands(4, temp)).cglas = True
                Next temp
            Case 5
                For temp = 0 To totalcards(who) - 1
                    deck(hands(5, temp)).cglas = True
                Next temp
            Case 6
                For temp = 0 To totalcards(who) - 1
                    deck(hands(6, temp)).cglas = True
                Next temp
                affected = 0
        End Select
        cardupdate(who)
    End Sub
    ''' <summary>
    ''' Picks a line for the running drawcount of 2, 4, 6, 8 or 10. Any other count leaves response
    ''' unset. Only computer seats speak.
    ''' </summary>
    Private Sub draw2chat()
        Dim response As String
        Select Case drawcount
            Case 2
                response = "One Good Draw 2 deserves another.."
            Case 4
                response = "and another.."
            Case 6
                response = "What the hell.. another.."
            Case 8
                response = "Hot Death is on now!"
            Case 10
                response = "I aint eating it.."
        End Select
        If drawcount > 1 Then
            Select Case currentplayer
                Case 1
                    chat("gchat", response)
                Case 2
                    chat("dchat", response)
                Case 3
                    chat("mchat", response)
                Case 4
                    chat("ochat", response)
                Case 5
                    chat("fchat", response)
                Case 6
                    chat("jchat", response)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Picks a computer's remark when it plays card id what onto id onto. The human seat and
    ''' negative seats exit at once.
    ''' </summary>
    Private Sub reversechat(ByVal what As Integer, ByVal onto As Integer)
        Dim counts As Integer
        Dim response As String
        If currentplayer <= 0 Then Exit Sub
        counts = 0
        ' The code is 1 or 2 when id 100 or 111 is played onto the same id, and 3 or 4 when it is
        ' played onto anything else. Other ids leave it at 0. Example: what 100 onto 111 gives 3.
        If what = 100 And onto = 100 Then counts = 1
        If what = 111 And onto = 111 Then counts = 2
        If counts < 1 And what = 100 Then counts = 3
        If counts < 1 And what = 111 Then counts = 4
        ' revsk chooses one of five sets of lines, so with the example above, revsk 3 says "Nah
        ' the reverse game!". A revsk outside 1 to 5, or a code of 0, leaves response unset.
        Select Case revsk
            Case 1
                Select Case counts
                    Case 1, 3
                        response = "No really I couldnt, you take it"
                    Case 2, 4
                        response = "Can we play the reverse skip game"
                End Select
            Case 2
                Select Case counts
                    Case 1
                        response = "Please, I Insist!"
                    Case 2
                        response = "I love the reverse skip game!"
                    Case 3
                        response = "how about the Reverse game not reverse skip"
                    Case 4
                        response = "I'd rather the reverse game than reverse skip"
                End Select
            Case 3
                Select Case counts
                    Case 1
                        response = "Back Atcha"
                    Case 2
                        response = "Reverse Skip to my loo."
                    Case 3
                        response = "Nah the reverse game!"
                    Case 4
                        response = "Reverse Skip will take this out!"
                End Select
            Case 4
                Select Case counts
                    Case 1
                        response = "No really i couldnt, You take it"
                    Case 2
                        response = "I'm getting rid of cards now!"
                    Case 3
                        response = "Will this stop!"
                    Case 4
                        response = "Lets get out of this!"
                End Select
            Case 5
                Select Case counts
                    Case 1
                        response = "No I INSIST! you take it"
                    Case 2
                        response = "Monkey in the middle"
                    Case 3
                        response = "Lets see if anyone else has reverses"
                    Case 4
                        response = "Who invented reverse skip?"
                End Select
        End Select
        Select Case currentplayer
            Case 1
                chat("gchat", response)
            Case 2
                chat("dchat", response)
            Case 3
                chat("mchat", response)
            Case 4
                chat("ochat", response)
            Case 5
                chat("fchat", response)
            Case 6
                chat("jchat", response)
        End Select
    End Sub
    ''' <summary>
    ''' Each computer complains only above its own drawcount threshold: seat 3 above 3, seat 2 above
    ''' 7, seat 4 above 12, and the rest above 6.
    ''' </summary>
    Private Sub drawchat()
        Select Case currentplayer
            Case 1
                If drawcount > 6 Then chat("gchat", "Let me just pass that on..")
            Case 2
                If drawcount > 7 Then chat("dchat", "It's not my destiny to eat these cards..")
            Case 3
                If drawcount > 3 Then chat("mchat", "I won't even take that.")
            Case 4
                If drawcount > 12 Then chat("ochat", "SNIPED!!")
            Case 5
                If drawcount > 6 Then chat("fchat", "You cant make me take those")
            Case 6
                If drawcount > 6 Then chat("jchat", "Don't look at me. eh..")
        End Select
    End Sub
    ''' <summary>
    ''' Seat 4 has no case, so it stays silent here, as does seat 0. Seat 2's line includes the
    ''' current drawcount.
    ''' </summary>
    Private Sub drawhoschat()
        Select Case currentplayer
            Case 1
                chat("gchat", "Watch this!..")
            Case 2
                chat("dchat", "Your Destiny has " & drawcount & " cards..")
            Case 3
                chat("mchat", "You will take these")
            Case 5
                chat("fchat", "Punishment for the wicked!")
            Case 6
                chat("jchat", "Muncha Buncha, eh..")
        End Select
    End Sub

End Class
