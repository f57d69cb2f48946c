' Reorders the card indices held in the shared hands array, either for any seat by one of several
' fixed priority orders or, for seat 0, by color groups. sortcards builds a new order in the local
' buffer TempHand by running one full scan of the hand per card index or per deck cNum value, in a
' fixed sequence, and copies the buffer back only when the number of collected cards equals
' totalcards for that seat. sortplayerhand splits seat 0's hand into one list per color, clears
' all 251 slots of that row, refills it group by group, and then calls cardupdate(0). Both
' routines read card properties through deck, indexed by the values stored in hands, and treat -1
' as an empty slot.
Partial Public Class Form1

#Region "Sort Cards"
    ''' <summary>
    ''' who selects the row of hands and the entry of totalcards to use, and how picks the scheme: 1
    ''' and 2 share one pass order, 3 sorts by deck cVal, 4 and 6 share a second pass order, and any
    ''' other value leaves the hand as it is. Within a single pass, matching cards are appended in
    ''' their original slot order, so equal cards never swap places.
    ''' </summary>
    Private Sub sortcards(ByVal who As Integer, ByVal how As Integer)
        ' temp counts the entries appended so far, or in case 3 the next hands slot to fill; tempx
        ' and ti are used only by case 3.
        Dim count As Integer, temp As Integer, tempx As Integer, ti As Integer
        ' TempHand has 251 slots, 0 to 250, which is the same range that case 3 copies from each
        ' hand row.
        Dim TempHand(250) As Integer
        Select Case how
            Case 1, 2 'Not Sorted, Sort by value only
                ' Each pass below scans slots 0 through totalcards(who), one slot more than the
                ' card count, skips -1 entries and appends its matches at TempHand(temp). The
                ' earlier a pass runs, the nearer the front its cards end up. Example: a hand
                ' holding 190, a card with cNum 9 and a card with cNum 0, in any slot order, comes
                ' out as 190, then the cNum 9 card, then the cNum 0 card.
                temp = 0
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        ' The first three passes test the stored index itself rather than deck's
                        ' cNum, so these exact cards lead the hand in the order 190, 187, 186
                        ' whatever their cNum is.
                        If hands(who, count) = 190 Then
                            TempHand(temp) = 190
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 187 Then
                            TempHand(temp) = 187
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 186 Then
                            TempHand(temp) = 186
                            temp += 1
                        End If
                    End If
                Next
                ' From here the passes match on deck(...).cNum in the order 130, 131, 112, 102,
                ' 100, 111, 110, 101, and then the numbered values 9 down to 0.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 130 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 131 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 112 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 102 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 100 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 111 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 110 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 101 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' Numbered cNum values run from 9 down to 0, so higher numbers sit nearer the
                ' front of the sorted hand.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 9 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 8 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 7 Then
                            ' Index 121 is held back from this pass so that only the later pass
                            ' for index 121 can place it; a card taken by two passes would push
                            ' temp past the card count and trip the check at the end.
                            If hands(who, count) <> 121 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 6 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                ' The passes for cNum 5, 4, 3, 2 and 1 follow the same pattern, skipping indices
                ' 183, 182, 185, 180 with 186, and 184 respectively, because each of those indices
                ' is placed by its own index-based pass elsewhere in this sequence.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 5 Then
                            If hands(who, count) <> 183 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 4 Then
                            If hands(who, count) <> 182 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 3 Then
                            If hands(who, count) <> 185 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 2 Then
                            If hands(who, count) <> 180 Then
                                If hands(who, count) <> 186 Then
                                    TempHand(temp) = hands(who, count)
                                    temp += 1
                                End If
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 1 Then
                            If hands(who, count) <> 184 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 0 Then
                            ' Indices 187 through 190 are skipped in the cNum 0 pass: 187 and 190
                            ' were placed at the top, and 188 and 189 have their own passes near
                            ' the end.
                            If hands(who, count) < 187 Or hands(who, count) > 190 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next

                ' cNum 120 cards follow the numbered ones, then the exact indices 173, 172 and 174
                ' in that order.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 120 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 173 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 172 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 174 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' cNum 150 and 151 come next, then cNum 121, and after that only index-based
                ' passes remain: 185, 188, 184, 181, 180, 182, 121, 175, 183 and 189.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 150 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 151 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 121 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 185 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' The 188 pass and the 189 pass are the only ones in this case that set their
                ' source slot to -1 after copying. No pass after this one tests for 188, so
                ' clearing it changes nothing for the remaining scans.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 188 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                            hands(who, count) = -1 'Do NOT move to center of deck !!!!!!!!!!!!!!!
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 184 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 181 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 180 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 182 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' Index 121 is placed here by its stored value, late in the order, which is why
                ' the cNum 7 pass excludes it.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 121 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 175 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 183 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                ' Being the last pass, 189 always ends up at the end of the collected order when
                ' it is present.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 189 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                            hands(who, count) = -1
                        End If
                    End If
                Next


                ' Every non-empty slot must be taken by exactly one pass, so temp has to equal
                ' the card count. For a hand of 7 cards, the passes together must append
                ' exactly 7 entries. A card that no pass matches, or one taken twice, leaves
                ' the two unequal. Then hands is not rewritten from TempHand, 188 and 189 go
                ' back into the empty slots their passes left, and the sub returns.
                If temp <> totalcards(who) Then
                    ' The passes only read hands, apart from clearing 188 and 189, so on this path
                    ' every other card is still in its original slot and nothing of the partial
                    ' TempHand reaches the hand.
                    MsgBox("WARNING: AI 'Marlow/Compass' Failed.. AI Aborted")
                    System.Diagnostics.Debug.WriteLine(hands(who, count) & "   /    " & TempHand(count))
                    ' searchid(who, -1) is called afresh for each 188 or 189 found among the
                    ' collected entries, and each result is used as the slot to write that card
                    ' into.
                    For count = 0 To temp - 1
                        If TempHand(count) = 188 Or TempHand(count) = 189 Then hands(who, searchid(who, -1)) = TempHand(count)
                    Next
                    Exit Sub
                End If
                ' On success the first totalcards(who) entries of TempHand replace slots 0 through
                ' totalcards(who)-1, packing the hand to the front in pass order; slot
                ' totalcards(who) itself is not written here.
                For count = 0 To totalcards(who) - 1
                    hands(who, count) = TempHand(count)
                Next
            ' Sorts by deck cVal, highest first, by scanning for every whole value from 150 down
            ' to -50 in turn.
            Case 3
                ' A snapshot of all 251 slots is taken first, with empties kept as -1, so hands
                ' can be overwritten from slot 0 while the scan still reads the original order.
                For count = 0 To 250
                    If hands(who, count) > -1 Then
                        TempHand(count) = hands(who, count)
                    Else
                        TempHand(count) = -1
                    End If
                Next
                ' temp is the next slot of hands to fill, so the cards are packed to the front as
                ' they are found.
                temp = 0
                ' For each value the whole snapshot is scanned, so cards with equal cVal keep
                ' their original slot order. Example: cVal 20 in slot 0, 50 in slot 1 and 20 in
                ' slot 2 fills slots 0, 1, 2 with the slot 1 card, the slot 0 card and the slot 2
                ' card. The scan makes 201 times 251, about 50,000 checks per call.
                For tempx = 150 To -50 Step -1
                    For ti = 0 To 250
                        If TempHand(ti) > -1 Then
                            ' Only cards whose cVal is a whole value between -50 and 150 are
                            ' written back by this scan.
                            If deck(TempHand(ti)).cVal = tempx Then
                                hands(who, temp) = TempHand(ti)
                                temp += 1
                            End If
                        End If
                    Next
                Next
            ' Same pass mechanism as cases 1 and 2, with a different sequence: 190, 187, 175, 173,
            ' 172, 174, cNum 150, 151, 121, 112, index 180, cNum 102, 130, 100, 111, 110, 101,
            ' indices 185, 186, 188, 182, cNum 9 down to 0, cNum 131, 120, and finally indices
            ' 181, 184, 121, 189 and 183.
            Case 4, 6
                temp = 0
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 190 Then
                            TempHand(temp) = 190
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 187 Then
                            TempHand(temp) = 187
                            temp += 1
                        End If
                    End If
                Next

                ' Index 175 is pulled near the front in this scheme, right after 190 and 187,
                ' while in cases 1 and 2 it comes among the last passes.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 175 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 173 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 172 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 174 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 150 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 151 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' cNum 121 and the cNum 150 and 151 cards come before the 100-range values here,
                ' the reverse of their place in cases 1 and 2.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 121 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 112 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                ' Index 180 is placed between cNum 112 and cNum 102 here, while in cases 1 and 2
                ' it comes near the end; the cNum 2 pass below still skips it so it is not taken
                ' twice.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 180 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 102 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 130 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 100 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 111 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 110 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 101 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 185 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                ' Index 186 is placed by its own pass in the middle of this order instead of at
                ' the top, and the cNum 2 pass still excludes it.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 186 Then
                            TempHand(temp) = 186
                            temp += 1
                        End If
                    End If
                Next
                ' As in cases 1 and 2, the 188 pass clears its source slot after copying; no later
                ' pass tests for 188.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 188 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                            hands(who, count) = -1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 182 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                ' The numbered passes keep the same exclusions as in cases 1 and 2, so indices
                ' 121, 183, 182, 185, 180, 186 and 184 are placed only by their own index passes.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 9 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 8 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 7 Then
                            If hands(who, count) <> 121 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 6 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 5 Then
                            If hands(who, count) <> 183 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 4 Then
                            If hands(who, count) <> 182 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 3 Then
                            If hands(who, count) <> 185 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 2 Then
                            If hands(who, count) <> 180 Then
                                If hands(who, count) <> 186 Then
                                    TempHand(temp) = hands(who, count)
                                    temp += 1
                                End If
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 1 Then
                            If hands(who, count) <> 184 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 0 Then
                            If hands(who, count) < 187 Or hands(who, count) > 190 Then
                                TempHand(temp) = hands(who, count)
                                temp += 1
                            End If
                        End If
                    End If
                Next

                ' cNum 131 is placed after the numbered cards in this scheme, whereas cases 1 and
                ' 2 put it second among the cNum passes.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 131 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If deck(hands(who, count)).cNum = 120 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 181 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 184 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next

                ' Index 121 is placed late here too, after 181 and 184 and ahead of 189 and 183.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 121 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 189 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                            hands(who, count) = -1 'Do NOT move to center of deck !!!!!!!!!!!!!!!
                        End If
                    End If
                Next
                ' Index 183 closes this order, after 189, while in cases 1 and 2 it comes just
                ' before 189.
                For count = 0 To totalcards(who)
                    If hands(who, count) > -1 Then
                        If hands(who, count) = 183 Then
                            TempHand(temp) = hands(who, count)
                            temp += 1
                        End If
                    End If
                Next


                ' Same rule as in cases 1 and 2. Here a mismatch writes every slot pair to the
                ' debug output, skips the copy back and puts 188 and 189 back, and the sub still
                ' ends normally.
                If temp <> totalcards(who) Then
                    MsgBox("WARNING: AI 'Thornby/Glitch' Failed.. AI Aborted")
                    For count = 0 To totalcards(who)
                        System.Diagnostics.Debug.WriteLine(hands(who, count) & "   /    " & TempHand(count))
                    Next
                    ' Only the collected entries 0 to temp-1 are checked, so a 188 or 189 is
                    ' written back only if its pass actually took it.
                    For count = 0 To temp - 1
                        If TempHand(count) = 188 Or TempHand(count) = 189 Then hands(who, searchid(who, -1)) = TempHand(count)
                    Next
                Else
                    For count = 0 To totalcards(who) - 1
                        hands(who, count) = TempHand(count)
                    Next
                End If
            ' Any other how value, including 5, leaves hands and totalcards unchanged.
            Case Else
                'Fail
        End Select
    End Sub
#End Region

    ''' <summary>
    ''' Regroups seat 0's hand: entries with index 180 or more and Wild-colored cards first, then
    ''' Red, Blue, Green and Yellow, each color ordered from high cNum to low, after which
    ''' cardupdate(0) is called.
    ''' </summary>
    Private Sub sortplayerhand()
        ' Runs only when PlayersIn(0) is greater than 1 and seat 0 holds at least one card;
        ' otherwise neither hands nor the display is touched.
        If PlayersIn(0) > 1 And totalcards(0) > 0 Then
            ' wild takes the Wild-colored cards and every index of 180 or more.
            Dim reds(250) As Integer, blues(250) As Integer, wild(250) As Integer, greens(250) As Integer
            Dim yellows(250) As Integer
            ' count1 is first the read position in the hand and is later reused as the next hands
            ' slot to fill.
            Dim count1 As Integer
            Dim count9 As Integer, redcount As Integer, bluecount As Integer, yellowcount As Integer, greencount As Integer
            ' pos counts the entries in wild, as redcount and the other counters do for their
            ' color lists.
            Dim pos As Integer
            Dim c0 As Integer, c6 As Integer

            redcount = 0
            bluecount = 0
            yellowcount = 0
            greencount = 0
            pos = 0

            ' Each list starts filled with -1. redcount, bluecount, yellowcount, greencount and pos
            ' track how many entries each list holds.
            For count9 = 0 To 250
                reds(count9) = -1
                blues(count9) = -1
                wild(count9) = -1
                greens(count9) = -1
                yellows(count9) = -1
            Next count9


            'Seperate hand from Red, Blue, Yellow, Green and Wild cards
            ' Only slots 0 to totalcards(0)-1 are read, so all of those slots must hold cards.
            For count1 = 0 To totalcards(0) - 1
                ' Indices of 180 or more go straight to wild without reading cColor. Below 180,
                ' cColor is compared with each of five names, and a card whose color matches none
                ' of them is added to no list.
                If hands(0, count1) < 180 Then
                    If deck(hands(0, count1)).cColor = "Red" Then
                        reds(redcount) = hands(0, count1)
                        redcount = redcount + 1
                    End If
                    If deck(hands(0, count1)).cColor = "Blue" Then
                        blues(bluecount) = hands(0, count1)
                        bluecount = bluecount + 1
                    End If
                    If deck(hands(0, count1)).cColor = "Yellow" Then
                        yellows(yellowcount) = hands(0, count1)
                        yellowcount = yellowcount + 1
                    End If
                    If deck(hands(0, count1)).cColor = "Green" Then
                        greens(greencount) = hands(0, count1)
                        greencount = greencount + 1
                    End If
                    If deck(hands(0, count1)).cColor = "Wild" Then
                        wild(pos) = hands(0, count1)
                        pos = pos + 1
                    End If
                Else
                    wild(pos) = hands(0, count1)
                    pos = pos + 1
                End If
            Next count1
            'Sort through seperations one by one, placing in hand til hand is full

            count1 = 0
            ' The whole row, all 251 slots, is cleared before refilling, so every slot past the
            ' last placed card ends up -1.
            For count9 = 0 To 250
                hands(0, count9) = -1
            Next

            ' Wild entries are placed by their stored index from 191 down to 150. c6 runs to pos
            ' inclusive, but wild(pos) is still -1 from the fill above and never matches. Example:
            ' wild holding 187 then 190 is placed as 190, 187.
            For c0 = 191 To 150 Step -1
                For c6 = 0 To pos
                    If wild(c6) = c0 Then
                        hands(0, count1) = wild(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0

            ' Each color is placed in two runs, cNum 132 down to 80 and then 9 down to 0, so its
            ' 80 to 132 cards come before its numbered ones. Example: reds with cNum 5, 112 and 0
            ' are placed 112, 5, 0. Cards with equal cNum keep the order they were collected in.
            For c0 = 132 To 80 Step -1
                For c6 = 0 To redcount - 1
                    If deck(reds(c6)).cNum = c0 Then
                        hands(0, count1) = reds(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            For c0 = 9 To 0 Step -1
                For c6 = 0 To redcount - 1
                    If deck(reds(c6)).cNum = c0 Then
                        hands(0, count1) = reds(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            ' Blue follows Red using the same two runs over cNum.
            For c0 = 132 To 80 Step -1
                For c6 = 0 To bluecount - 1
                    If deck(blues(c6)).cNum = c0 Then
                        hands(0, count1) = blues(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            For c0 = 9 To 0 Step -1
                For c6 = 0 To bluecount - 1
                    If deck(blues(c6)).cNum = c0 Then
                        hands(0, count1) = blues(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            ' Green follows Blue, again with the 132 to 80 run first and the 9 to 0 run second.
            For c0 = 132 To 80 Step -1
                For c6 = 0 To greencount - 1
                    If deck(greens(c6)).cNum = c0 Then
                        hands(0, count1) = greens(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            For c0 = 9 To 0 Step -1
                For c6 = 0 To greencount - 1
                    If deck(greens(c6)).cNum = c0 Then
                        hands(0, count1) = greens(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0

            ' Yellow is placed last, after Green.
            For c0 = 132 To 80 Step -1
                For c6 = 0 To yellowcount - 1
                    If deck(yellows(c6)).cNum = c0 Then
                        hands(0, count1) = yellows(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0
            For c0 = 9 To 0 Step -1
                For c6 = 0 To yellowcount - 1
                    If deck(yellows(c6)).cNum = c0 Then
                        hands(0, count1) = yellows(c6)
                        count1 = count1 + 1
                    End If
                Next c6
            Next c0

            ' cardupdate(0) is called only after all groups are placed, so it sees the rebuilt
            ' hand.
            cardupdate(0) 'Show me my cards
        End If
    End Sub
End Class
