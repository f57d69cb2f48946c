' Scores the end of a round, then either starts the next round or ends the game, and also offers a
' debug dump of any card pile. scorehands settles pending draws and tallies each active seat's
' hand into a local per-seat array: card values plus special-card charges. It shows the breakdown
' on a modal Form7, then adds the round into the shared Scores array. Once any running total
' passes 1000, the lowest total goes to victorylap. Otherwise a deal count is chosen and
' add_cards, Shuffle_Cards and deal_cards run in that order. Both methods read the shared hands
' and totalcards tables, where rows 0 to 6 are seats, row 7 the discard pile and row 8 the draw
' pile.
Partial Public Class Form1

    Friend WithEvents mchat As System.Windows.Forms.Label
    ''' <summary>
    ''' Scoring looks these records up through deck using the card numbers stored in hands, showing
    ''' cName in the breakdown lists and adding cVal as points.
    ''' </summary>
    Public Structure DeckCards 'Format a description record
        Dim cName As String 'Card Name
        Dim cNum As Integer 'Picture Card number
        Dim cVal As Integer 'Card Value
        Dim cID As Integer 'Card ID
        Dim cColor As String 'Card Color
        Dim cglas As Boolean 'Is the card glass?
    End Structure
    ''' <summary>
    ''' Every card check below counts a searchid result above -1 as the card being in that seat's
    ''' hand. tempscores is indexed by seat; slots 7 and 8 are not seats but sentinels for the
    ''' highest and lowest searches.
    ''' </summary>
    Private Sub scorehands()
        Dim tempscore As Integer 'temp score value
        Dim looky, a, b, c, d, highp, winner As Integer
        Dim tempscores(15) As Integer
        ' highp points at the +5000 sentinel and winner at the -5000 one, so the first active seat
        ' replaces both; with strict comparisons a tie keeps the earlier seat.
        highp = 8
        winner = 7
        ' A fresh Form7 is built on every call and filled completely before it is shown.
        Dim throwscreen As New Form7
        ' Any outstanding drawcount is settled through drawcard before any hand is read for
        ' scoring.
        If drawcount > 0 Then
            drawcard(nextplayer, drawcount, -2)
        End If
        DISCARD.Visible = False

        jack_out()
        felle_out()
        grig_out()
        dest_out()
        magic_out()
        other_out()
        Player_out()

        ' The sentinels must hold these values before the seat loop, because highp and winner
        ' point at them until an active seat beats them.
        tempscores(7) = -5000
        tempscores(8) = 5000
        looky = 0
        throwscreen.Label1.Text = playername
        ' Seat 0 always keeps its panel. Each other seat with PlayersIn below 1 has its two labels
        ' and two lists hidden. Seat b uses ListBox(2b+1) for entry names and ListBox(2b+2) for
        ' the matching points.
        If PlayersIn(1) < 1 Then
            throwscreen.Label3.Visible = False
            throwscreen.Label4.Visible = False
            throwscreen.ListBox3.Visible = False
            throwscreen.ListBox4.Visible = False
        End If
        If PlayersIn(2) < 1 Then
            throwscreen.Label5.Visible = False
            throwscreen.Label6.Visible = False
            throwscreen.ListBox5.Visible = False
            throwscreen.ListBox6.Visible = False
        End If
        If PlayersIn(3) < 1 Then
            throwscreen.Label7.Visible = False
            throwscreen.Label8.Visible = False
            throwscreen.ListBox7.Visible = False
            throwscreen.ListBox8.Visible = False
        End If
        If PlayersIn(4) < 1 Then
            throwscreen.Label9.Visible = False
            throwscreen.Label10.Visible = False
            throwscreen.ListBox9.Visible = False
            throwscreen.ListBox10.Visible = False
        End If
        If PlayersIn(5) < 1 Then
            throwscreen.Label11.Visible = False
            throwscreen.Label12.Visible = False
            throwscreen.ListBox11.Visible = False
            throwscreen.ListBox12.Visible = False
        End If
        If PlayersIn(6) < 1 Then
            throwscreen.Label13.Visible = False
            throwscreen.Label14.Visible = False
            throwscreen.ListBox13.Visible = False
            throwscreen.ListBox14.Visible = False
        End If
        ' The seat in lastplayer has its infection counter cleared first, so it gets no Previous
        ' Infection charge this round, though card 185 can still start a new count below.
        infected(lastplayer) = 0
        ' Seat 0's display name is copied into computers so the end-of-round summary list can name
        ' every seat from one array.
        computers(0) = playername
        ' Seats 0 to 6 are visited in order; all tallying inside the If runs only for seats whose
        ' PlayersIn is above 0.
        For b = 0 To 6
            If PlayersIn(b) > 0 Then
                ' When card 121 is held, monte receives the seat number at 254, its totalcards
                ' value at 253, and a copy of hand slots 0 through totalcards starting at 0.
                If searchid(b, 121) > -1 Then
                    monte(254) = b
                    monte(253) = totalcards(b)
                    For a = 0 To totalcards(b)
                        monte(a) = hands(b, a)
                    Next a
                End If
                ' A surviving infection grows by 10 each round and the grown value is charged: a
                ' counter of 20 becomes 30 and adds 30 points.
                If infected(b) > 0 Then
                    infected(b) += 10
                    Select Case b
                        Case 0
                            throwscreen.ListBox1.Items.Add("Previous Infection")
                            throwscreen.ListBox2.Items.Add(infected(b))
                        Case 1
                            throwscreen.ListBox3.Items.Add("Previous Infection")
                            throwscreen.ListBox4.Items.Add(infected(b))
                        Case 2
                            throwscreen.ListBox5.Items.Add("Previous Infection")
                            throwscreen.ListBox6.Items.Add(infected(b))
                        Case 3
                            throwscreen.ListBox7.Items.Add("Previous Infection")
                            throwscreen.ListBox8.Items.Add(infected(b))
                        Case 4
                            throwscreen.ListBox9.Items.Add("Previous Infection")
                            throwscreen.ListBox10.Items.Add(infected(b))
                        Case 5
                            throwscreen.ListBox11.Items.Add("Previous Infection")
                            throwscreen.ListBox12.Items.Add(infected(b))
                        Case 6
                            throwscreen.ListBox13.Items.Add("Previous Infection")
                            throwscreen.ListBox14.Items.Add(infected(b))
                    End Select
                    tempscores(b) += infected(b)
                End If 'infected
                ' Card 185 raises the same counter by another 10 and charges the new value. With
                ' an existing count of 10 the seat pays 20 and then 30, 50 in all.
                If searchid(b, 185) > -1 Then 'if merv is infected
                    infected(b) += 10
                    Select Case b
                        Case 0
                            throwscreen.ListBox1.Items.Add("Aids")
                            throwscreen.ListBox2.Items.Add(infected(b))
                        Case 1
                            throwscreen.ListBox3.Items.Add("Aids")
                            throwscreen.ListBox4.Items.Add(infected(b))
                        Case 2
                            throwscreen.ListBox5.Items.Add("Aids")
                            throwscreen.ListBox6.Items.Add(infected(b))
                        Case 3
                            throwscreen.ListBox7.Items.Add("Aids")
                            throwscreen.ListBox8.Items.Add(infected(b))
                        Case 4
                            throwscreen.ListBox9.Items.Add("Aids")
                            throwscreen.ListBox10.Items.Add(infected(b))
                        Case 5
                            throwscreen.ListBox11.Items.Add("Aids")
                            throwscreen.ListBox12.Items.Add(infected(b))
                        Case 6
                            throwscreen.ListBox13.Items.Add("Aids")
                            throwscreen.ListBox14.Items.Add(infected(b))
                    End Select
                    tempscores(b) += infected(b)
                End If
                ' Mystery Wild charges ten times the highest cVal in the hand, with a floor of 1,
                ' so a hand whose best card is 7 adds 70 and a hand with nothing above 0 still
                ' adds 10.
                If searchid(b, 173) > -1 Then 'Mystery Wild
                    tempscore = 0
                    For d = 0 To totalcards(b)
                        If hands(b, d) > -1 Then
                            If deck(hands(b, d)).cVal > tempscore Then
                                tempscore = deck(hands(b, d)).cVal
                            End If
                        End If
                    Next d
                    If tempscore = 0 Then tempscore = 1
                    Select Case b
                        Case 0
                            throwscreen.ListBox1.Items.Add("Mystery Wild")
                            throwscreen.ListBox2.Items.Add(tempscore * 10)
                        Case 1
                            throwscreen.ListBox3.Items.Add("Mystery Wild")
                            throwscreen.ListBox4.Items.Add(tempscore * 10)
                        Case 2
                            throwscreen.ListBox5.Items.Add("Mystery Wild")
                            throwscreen.ListBox6.Items.Add(tempscore * 10)
                        Case 3
                            throwscreen.ListBox7.Items.Add("Mystery Wild")
                            throwscreen.ListBox8.Items.Add(tempscore * 10)
                        Case 4
                            throwscreen.ListBox9.Items.Add("Mystery Wild")
                            throwscreen.ListBox10.Items.Add(tempscore * 10)
                        Case 5
                            throwscreen.ListBox11.Items.Add("Mystery Wild")
                            throwscreen.ListBox12.Items.Add(tempscore * 10)
                        Case 6
                            throwscreen.ListBox13.Items.Add("Mystery Wild")
                            throwscreen.ListBox14.Items.Add(tempscore * 10)
                    End Select
                    tempscores(b) += tempscore * 10
                End If
                ' Deflection charges the highest cVal once, without the tenfold factor, so a best
                ' card of 7 adds 7. Like the charges above, this comes on top of the face values
                ' added next.
                If searchid(b, 180) > -1 Then 'Deflection
                    tempscore = 0
                    For c = 0 To totalcards(b)
                        If hands(b, c) > -1 Then
                            If deck(hands(b, c)).cVal > tempscore Then
                                tempscore = deck(hands(b, c)).cVal
                            End If
                        End If
                    Next c
                    tempscores(b) += tempscore
                    Select Case b 'deflection
                        Case 0
                            throwscreen.ListBox1.Items.Add("Deflection")
                            throwscreen.ListBox2.Items.Add(tempscore)
                        Case 1
                            throwscreen.ListBox3.Items.Add("Deflection")
                            throwscreen.ListBox4.Items.Add(tempscore)
                        Case 2
                            throwscreen.ListBox5.Items.Add("Deflection")
                            throwscreen.ListBox6.Items.Add(tempscore)
                        Case 3
                            throwscreen.ListBox7.Items.Add("Deflection")
                            throwscreen.ListBox8.Items.Add(tempscore)
                        Case 4
                            throwscreen.ListBox9.Items.Add("Deflection")
                            throwscreen.ListBox10.Items.Add(tempscore)
                        Case 5
                            throwscreen.ListBox11.Items.Add("Deflection")
                            throwscreen.ListBox12.Items.Add(tempscore)
                        Case 6
                            throwscreen.ListBox13.Items.Add("Deflection")
                            throwscreen.ListBox14.Items.Add(tempscore)
                    End Select
                End If
                ' Every occupied slot from 0 through totalcards is listed and its cVal added.
                ' totalcards is an inclusive upper index, and slots holding -1 are skipped.
                For a = 0 To totalcards(b)
                    If hands(b, a) > -1 Then
                        Select Case b
                            Case 0
                                throwscreen.ListBox1.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox2.Items.Add(deck(hands(b, a)).cVal)
                            Case 1
                                throwscreen.ListBox3.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox4.Items.Add(deck(hands(b, a)).cVal)
                            Case 2
                                throwscreen.ListBox5.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox6.Items.Add(deck(hands(b, a)).cVal)
                            Case 3
                                throwscreen.ListBox7.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox8.Items.Add(deck(hands(b, a)).cVal)
                            Case 4
                                throwscreen.ListBox9.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox10.Items.Add(deck(hands(b, a)).cVal)
                            Case 5
                                throwscreen.ListBox11.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox12.Items.Add(deck(hands(b, a)).cVal)
                            Case 6
                                throwscreen.ListBox13.Items.Add(deck(hands(b, a)).cName)
                                throwscreen.ListBox14.Items.Add(deck(hands(b, a)).cVal)
                        End Select
                        tempscores(b) += deck(hands(b, a)).cVal
                    End If
                Next a
                ' Card 181 replaces everything accumulated so far for the seat, infections and
                ' bonuses included, with 69. The halving and combo steps that follow still act on
                ' that 69.
                If searchid(b, 181) > -1 Then tempscores(b) = 69 'the break in the skeeze with skellie gets you
                ' The total is halved with CInt, which rounds .5 to the even integer: 45 becomes
                ' 22 and 47 becomes 24. The listed bonus is the negated half (-22 for 45), not the
                ' exact drop (45 to 22 is 23).
                If searchid(b, 189) > -1 Then 'Holy Defender
                    tempscore = CInt(tempscores(b) / 2)
                    tempscore -= tempscore * 2
                    tempscores(b) = CInt(tempscores(b) / 2)
                    Select Case b 'halfing your cards points
                        Case 0
                            throwscreen.ListBox1.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox2.Items.Add(tempscore)
                        Case 1
                            throwscreen.ListBox3.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox4.Items.Add(tempscore)
                        Case 2
                            throwscreen.ListBox5.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox6.Items.Add(tempscore)
                        Case 3
                            throwscreen.ListBox7.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox8.Items.Add(tempscore)
                        Case 4
                            throwscreen.ListBox9.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox10.Items.Add(tempscore)
                        Case 5
                            throwscreen.ListBox11.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox12.Items.Add(tempscore)
                        Case 6
                            throwscreen.ListBox13.Items.Add("Holy Defender Bonus")
                            throwscreen.ListBox14.Items.Add(tempscore)
                    End Select
                End If
                ' Only holding both 188 and 187 adds the flat 1000; And evaluates both searchid
                ' calls every time.
                If (searchid(b, 188) > -1 And searchid(b, 187) > -1) Then
                    tempscores(b) += 1000
                    Select Case b 'quitter/fucker bonus
                        Case 0
                            throwscreen.ListBox1.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox2.Items.Add("1000")
                        Case 1
                            throwscreen.ListBox3.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox4.Items.Add("1000")
                        Case 2
                            throwscreen.ListBox5.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox6.Items.Add("1000")
                        Case 3
                            throwscreen.ListBox7.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox8.Items.Add("1000")
                        Case 4
                            throwscreen.ListBox9.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox10.Items.Add("1000")
                        Case 5
                            throwscreen.ListBox11.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox12.Items.Add("1000")
                        Case 6
                            throwscreen.ListBox13.Items.Add("Fucker/Quitter Combo")
                            throwscreen.ListBox14.Items.Add("1000")
                    End Select
                End If
                ' Lowest and highest are compared only after all of the seat's adjustments, so
                ' they rank final round totals.
                If ((tempscores(b) < tempscores(highp)) And PlayersIn(b) > 0) Then highp = b
                If ((tempscores(b) > tempscores(winner)) And PlayersIn(b) > 0) Then winner = b
            End If
            ' This runs for inactive seats too; their tempscores entry is still 0, so their hidden
            ' total label receives "0".
            Select Case b
                Case 0
                    throwscreen.Label2.Text = CStr(tempscores(b))
                Case 1
                    throwscreen.Label3.Text = CStr(tempscores(b))
                Case 2
                    throwscreen.Label5.Text = CStr(tempscores(b))
                Case 3
                    throwscreen.Label7.Text = CStr(tempscores(b))
                Case 4
                    throwscreen.Label9.Text = CStr(tempscores(b))
                Case 5
                    throwscreen.Label11.Text = CStr(tempscores(b))
                Case 6
                    throwscreen.Label13.Text = CStr(tempscores(b))
            End Select
        Next b
        'fucker bonus
        For b = 0 To 6
            ' This loop runs after the first one, so winner is already final and is not
            ' recomputed. Card 190 adds the round's highest total to the holder: a winner at 120
            ' lifts a 30 to 150, and a holder who is itself the winner doubles. No PlayersIn check
            ' applies here.
            If searchid(b, 190) > -1 Then
                tempscores(b) += tempscores(winner)
                Select Case b
                    Case 0
                        throwscreen.Label2.Text = CStr(tempscores(b))
                        throwscreen.ListBox1.Items.Add("Shitter Penalty")
                        ' tempscores(winner) is read after the addition above, so when the holder
                        ' is the winner this entry shows the doubled total.
                        throwscreen.ListBox2.Items.Add(tempscores(winner))
                    Case 1
                        throwscreen.Label3.Text = CStr(tempscores(b))
                        throwscreen.ListBox3.Items.Add("Shitter Penalty")
                        throwscreen.ListBox4.Items.Add(tempscores(winner))
                    Case 2
                        throwscreen.Label5.Text = CStr(tempscores(b))
                        throwscreen.ListBox5.Items.Add("Shitter Penalty")
                        throwscreen.ListBox6.Items.Add(tempscores(winner))
                    Case 3
                        throwscreen.Label7.Text = CStr(tempscores(b))
                        throwscreen.ListBox7.Items.Add("Shitter Penalty")
                        throwscreen.ListBox8.Items.Add(tempscores(winner))
                    Case 4
                        throwscreen.Label9.Text = CStr(tempscores(b))
                        throwscreen.ListBox9.Items.Add("Shitter Penalty")
                        throwscreen.ListBox10.Items.Add(tempscores(winner))
                    Case 5
                        throwscreen.Label11.Text = CStr(tempscores(b))
                        throwscreen.ListBox11.Items.Add("Shitter Penalty")
                        throwscreen.ListBox12.Items.Add(tempscores(winner))
                    Case 6
                        throwscreen.Label13.Text = CStr(tempscores(b))
                        throwscreen.ListBox13.Items.Add("Shitter Penalty")
                        throwscreen.ListBox14.Items.Add(tempscores(winner))
                End Select
            End If
        Next b
        ' The two summary lists get one entry per active seat in seat order, and names and totals
        ' line up by position.
        For b = 0 To 6
            If PlayersIn(b) > 0 Then
                throwscreen.ListBox16.Items.Add(computers(b))
                throwscreen.ListBox15.Items.Add(tempscores(b))
            End If
        Next
        ' ShowDialog blocks until the breakdown window is closed, so running totals change only
        ' afterwards.
        throwscreen.ShowDialog()
        ' All seven seats are added, inactive ones included, whose round total stays 0 unless card
        ' 190 touched it. looky becomes 100 as a game-over flag when any total exceeds 1000;
        ' exactly 1000 does not trigger it.
        For a = 0 To 6
            Scores(a) += tempscores(a)
            If Scores(a) > 1000 Then looky = 100
        Next a
        showscores()
        ' Every seat still in play is set to 2 for the coming round, while seats at 0 or below
        ' stay out.
        For b = 0 To 6
            If PlayersIn(b) > 0 Then PlayersIn(b) = 2
        Next b
        Visible_Board(0)
        ' looky is reused as a seat index here. Starting from seat 0 without checking its
        ' PlayersIn, the active seat among 1 to 6 with a strictly lower running total takes over.
        ' The lowest goes to victorylap, and ties stay with the lower seat.
        If looky = 100 Then
            looky = 0
            For b = 1 To 6
                If ((Scores(b) < Scores(looky)) And PlayersIn(b) > 0) Then looky = b
            Next b
            victorylap(looky)
            Invisible_board()
        Else
            ' When lastplayer is seat 0, the deal size comes from Form6's slider, bounded 5 to 15
            ' and starting at 7, and is read after the dialog closes; any other seat picks at
            ' random.
            If lastplayer = 0 Then
                looky = 0
                Dim throwscreen2 As New Form6
                throwscreen2.Label1.Text = "How Many Cards To Deal"
                throwscreen2.Label2.Text = "5"
                throwscreen2.HScrollBar1.Maximum = 15
                throwscreen2.HScrollBar1.Minimum = 5
                throwscreen2.HScrollBar1.Value = 7
                throwscreen2.HScrollBar1.LargeChange = 1
                throwscreen2.ShowDialog()
                looky = throwscreen2.HScrollBar1.Value
            Else
                ' looky is 0 on this path, so the loop always runs at least once. Two Rnd()*10
                ' terms sum to 0 up to under 20 and are rounded when stored in the Integer, so 6.3
                ' plus 4.9 gives 11. Draws outside 5 to 15 are retried.
                While (looky < 5 Or looky > 15)
                    looky = Rnd() * 10 + Rnd() * 10
                End While
            End If
            ' The last player becomes the dealer; a computer seat announces the count in its own
            ' chat box, and seat 0 posts nothing.
            currentplayer = lastplayer
            Select Case currentplayer
                Case 1
                chat("gchat", "I see me dealing " & looky & " cards.")
                Case 2
                chat("dchat", "Your Destiny holds " & looky & " cards!")
                Case 3
                chat("mchat", "I'll deal " & looky & " cards.")
                Case 4
                chat("ochat", "Here we go with " & looky)
                Case 5
                chat("fchat", "I want to deal " & looky & " cards.")
                Case 6
                chat("jchat", "It's gonna be " & looky & " cards eh.")
            End Select
            ' The discard caption is cleared, then add_cards, Shuffle_Cards and deal_cards run in
            ' that order with looky as the number of cards dealt.
            DISCARD.Text = ""
            add_cards()
            Shuffle_Cards()
            deal_cards(looky)
        End If 'if looky=100
    End Sub
    ''' <summary>
    ''' Writes one pile's slot contents to the debug output under a heading. who 0 or 9 means seat
    ''' 0, 1 to 6 the computer seats, 7 the discard pile and 8 the draw pile; any other value writes
    ''' nothing.
    ''' </summary>
    Public Sub Debug_Deck(ByVal who As Integer)
        Dim who2 As String = ""
        Dim n As Integer
        Select Case who
            Case 0, 9
                who2 = ""
                Debug.WriteLine("Player's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                ' Each pass appends four consecutive slots separated by Chr(13), so slots past
                ' totalcards are printed up to the next multiple of four: totalcards 5 prints
                ' slots 0 through 7, whatever they hold.
                For n = 0 To totalcards(0) Step 4
                    who2 = who2 & hands(0, n) & Chr(13) & hands(0, n + 1) & Chr(13) & hands(0, n + 2)
                    who2 = who2 & Chr(13) & hands(0, n + 3) & Chr(13)
                Next n
                ' The whole pile is written in a single call, so it appears as one block between
                ' the heading and the closing separator line.
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            ' Seats 1 to 6 repeat the seat 0 pattern exactly, changing only the heading and the
            ' hands row.
            Case 1
                who2 = ""
                Debug.WriteLine("Grigorian's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(1) Step 4
                    who2 = who2 & hands(1, n) & Chr(13) & hands(1, n + 1) & Chr(13) & hands(1, n + 2)
                    who2 = who2 & Chr(13) & hands(1, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            Case 2
                who2 = ""
                Debug.WriteLine("Destiny's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(2) Step 4
                    who2 = who2 & hands(2, n) & Chr(13) & hands(2, n + 1) & Chr(13) & hands(2, n + 2)
                    who2 = who2 & Chr(13) & hands(2, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            Case 3
                who2 = ""
                Debug.WriteLine("Magic's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(3) Step 4
                    who2 = who2 & hands(3, n) & Chr(13) & hands(3, n + 1) & Chr(13) & hands(3, n + 2)
                    who2 = who2 & Chr(13) & hands(3, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            Case 4
                who2 = ""
                Debug.WriteLine("BSOD's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(4) Step 4
                    who2 = who2 & hands(4, n) & Chr(13) & hands(4, n + 1) & Chr(13) & hands(4, n + 2)
                    who2 = who2 & Chr(13) & hands(4, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            Case 5
                who2 = ""
                Debug.WriteLine("Felle's Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(5) Step 4
                    who2 = who2 & hands(5, n) & Chr(13) & hands(5, n + 1) & Chr(13) & hands(5, n + 2)
                    who2 = who2 & Chr(13) & hands(5, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            Case 6
                who2 = ""
                Debug.WriteLine("GrimmJack Hand")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(6) Step 4
                    who2 = who2 & hands(6, n) & Chr(13) & hands(6, n + 1) & Chr(13) & hands(6, n + 2)
                    who2 = who2 & Chr(13) & hands(6, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            ' The discard and draw piles live in rows 7 and 8 of the same hands and totalcards
            ' tables as the seats, so the same four-slot loop prints them.
            Case 7
                who2 = ""
                Debug.WriteLine("Discard Pile")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(7) Step 4
                    who2 = who2 & hands(7, n) & Chr(13) & hands(7, n + 1) & Chr(13) & hands(7, n + 2)
                    who2 = who2 & Chr(13) & hands(7, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
            ' The draw pile follows the same rule as every other row: slots 0 through
            ' totalcards(8), rounded up to a multiple of four.
            Case 8
                who2 = ""
                Debug.WriteLine("Draw Pile")
                Debug.WriteLine("-=-=-=-=-=-=-")
                For n = 0 To totalcards(8) Step 4
                    who2 = who2 & hands(8, n) & Chr(13) & hands(8, n + 1) & Chr(13) & hands(8, n + 2)
                    who2 = who2 & Chr(13) & hands(8, n + 3) & Chr(13)
                Next n
                Debug.WriteLine(who2)
                Debug.WriteLine("-=-=-=-=-=-=-=")
        End Select

    End Sub
End Class
