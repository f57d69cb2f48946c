' Builds a 191-slot card table for a seven-seat card game, then deals the cards and runs the turns
' of seats above 0 until currentplayer drops to 0 or -1. Form1_Load fills deck() once through the
' build_* helpers, each of which writes a fixed index range, and number_cards then stamps each
' slot with its own index. add_cards fills row 8 of hands(), the draw pile, with deck indices
' chosen by menu options. Shuffle_Cards and recycle_deck refill and mix that row from row 7, the
' discard pile, and deal_cards hands the cards out. totalcards() holds the count for each hands()
' row, -1 marks an empty slot in hands() and monte(), and the delay routines pace the display by
' spinning with Application.DoEvents.
Option Strict Off
Option Explicit On
Partial Public Class Form1
    ''' <summary>
    ''' Seeds the state the rest of the file relies on: monte slots 0 to 254 start at -1 (empty),
    ''' infected 0 to 6 start at 0, and seats 1 to 6 get a name and a portrait. currentcolor "W" is
    ''' the value deal_cards checks before it picks a random starting color. The three delays are in
    ''' milliseconds as counted by the spin-wait routines below.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim x As Integer
        For x = 0 To 254
            monte(x) = -1
        Next x
        For x = 0 To 6
            infected(x) = 0
        Next x
        playername = ""
        computers(1) = "Grigorian"
        computers(2) = "Destiny"
        computers(3) = "Magic"
        computers(4) = "Blue Screen Of Death"
        computers(5) = "Felle"
        computers(6) = "Grimm Jack"
        chatdelay = 2000
        drawdelay = 5
        gamedelayer = 200
        currentcolor = "W"

        affected = 0
        skipplayer = 0
        replay = 0
        direction = 0
        AICounter = 0

        GPic.Image = Me.ImageList1.Images.Item(0)
        DPic.Image = Me.ImageList1.Images.Item(1)
        MPic.Image = Me.ImageList1.Images.Item(2)
        OPIC.Image = Me.ImageList1.Images.Item(3)
        FPIC.Image = Me.ImageList1.Images.Item(4)
        JPic.Image = Me.ImageList1.Images.Item(5)

        ' build series of cards for each color. REG cards from 0 to 100 high.
        build_num_cards("Red", 0)
        build_num_cards("Blue", 10)
        build_num_cards("Green", 20)
        build_num_cards("Yellow", 30)
        build_num_cards("Red", 40)
        build_num_cards("Blue", 50)
        build_num_cards("Green", 60)
        build_num_cards("Yellow", 70)

        ' Slots 80 to 103 take six action cards per color, which is why the first number block
        ' stops at 79 and the next free slot after Yellow is 104.
        build_RSD("Red", 80)
        build_RSD("Blue", 86)
        build_RSD("Green", 92)
        build_RSD("Yellow", 98)

        ' A further 0-9 run per color fills 104 to 143; add_cards deals 104 to 155 only when
        ' MenuRALREDORCards is checked, so these sit outside the base deck.
        build_num_cards("Red", 104)
        build_num_cards("Blue", 114)
        build_num_cards("Green", 124)
        build_num_cards("Yellow", 134)

        build_RS_SP_DS("Red", 144)
        build_RS_SP_DS("Blue", 147)
        build_RS_SP_DS("Green", 150)
        build_RS_SP_DS("Yellow", 153)

        ' The remaining ranges are 156-163 standard wilds, 164-167 X cards, 168-171 Change Hands,
        ' 172-175 and 176-179 special wilds, and 180-190 extras; add_cards copies exactly these
        ' offsets into the draw pile.
        build_std_wilds(156)

        build_D(164)
        build_CH(168)
        build_RALREDOR_Wilds(172)
        build_L_Wilds(176)

        ' Must run after the Blue run at 114, because it overwrites fields of deck(121).
        build_RALREDOR_Extras()

        ' Runs last so that every slot from 0 to 190 gets its cID.
        number_cards()

    End Sub
    ''' <summary>
    ''' Only clears rows 0 to 7 of hands() to -1; the draw pile in row 8 and the totalcards() counts
    ''' are left untouched.
    ''' </summary>
    Private Sub rebuild_deck()
        Dim x, y As Integer


        For x = 0 To 7
            For y = 0 To 250
                hands(x, y) = -1
            Next
        Next x

    End Sub
    ''' <summary>
    ''' Writes ten consecutive slots with faces 0 to 9 and uses the face for both cVal and cNum.
    ''' Example: build_num_cards("Blue", 10) makes deck(17) "Blue 7" with cVal 7 and cNum 7.
    ''' </summary>
    Private Sub build_num_cards(ByVal color As String, ByVal startnum As Integer)
        Dim x As Integer
        For x = startnum To startnum + 9

            deck(x).cColor = color
            deck(x).cName = color & " " & CStr(x - startnum)
            deck(x).cVal = x - startnum
            deck(x).cNum = x - startnum
        Next x
    End Sub
    ''' <summary>
    ''' Writes six slots as pairs, all worth 20: offsets 0-1 are Reverse (cNum 100), 2-3 are Skip
    ''' (101) and 4-5 are Draw Two (102). With startnum 80 for Red, Reverse lands on 80 and 81 and
    ''' Draw Two on 84 and 85.
    ''' </summary>
    Private Sub build_RSD(ByVal color As String, ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 5

            deck(x + startnum).cColor = color
            deck(x + startnum).cVal = 20
            Select Case x
                Case 0, 1
                    deck(x + startnum).cName = color & " Reverse"
                    deck(x + startnum).cNum = 100

                Case 2, 3
                    deck(x + startnum).cName = color & " Skip"
                    deck(x + startnum).cNum = 101
                Case 4, 5
                    deck(x + startnum).cName = color & " Draw Two"
                    deck(x + startnum).cNum = 102

            End Select

        Next x

    End Sub
    ''' <summary>
    ''' Writes one each of three action cards worth 40, coded 110 to 112; the four calls at 144,
    ''' 147, 150 and 153 fill 144 to 155 with no gaps.
    ''' </summary>
    Private Sub build_RS_SP_DS(ByVal color As String, ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 2

            deck(x + startnum).cColor = color
            deck(x + startnum).cVal = 40
            Select Case x
                Case 0
                    deck(x + startnum).cName = color & " Double Skip"
                    deck(x + startnum).cNum = 110

                Case 1
                    deck(x + startnum).cName = color & " Reverse Skip"
                    deck(x + startnum).cNum = 111

                Case 2
                    deck(x + startnum).cName = color & " Draw Two Spreader"
                    deck(x + startnum).cNum = 112

            End Select

        Next x

    End Sub
    ''' <summary>
    ''' Fills eight slots from startnum: the first four are plain Wild (cNum 120) and the next four
    ''' Wild Draw 4 (121), all worth 50. cColor "Wild" stands apart from the four color names used
    ''' on colored cards.
    ''' </summary>
    Private Sub build_std_wilds(ByVal startnum As Integer)
        Dim x As Integer
        For x = startnum To startnum + 3
            deck(x).cColor = "Wild"
            deck(x).cName = "Wild"
            deck(x).cNum = 120
            deck(x).cVal = 50
        Next
        For x = startnum + 4 To startnum + 7
            deck(x).cColor = "Wild"
            deck(x).cName = "Wild Draw 4"
            deck(x).cNum = 121
            deck(x).cVal = 50
        Next

    End Sub
    ''' <summary>
    ''' Writes one card per color in the fixed order Red, Blue, Green, Yellow; all share cNum 130
    ''' and value 40, so only cColor and cName tell them apart.
    ''' </summary>
    Private Sub build_D(ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 3

            deck(x + startnum).cNum = 130
            deck(x + startnum).cVal = 40
            Select Case x
                Case 0
                    deck(x + startnum).cColor = "Red"
                    deck(x + startnum).cName = "Red X"

                Case 1
                    deck(x + startnum).cColor = "Blue"
                    deck(x + startnum).cName = "Blue X"

                Case 2
                    deck(x + startnum).cColor = "Green"
                    deck(x + startnum).cName = "Green X"

                Case 3
                    deck(x + startnum).cColor = "Yellow"
                    deck(x + startnum).cName = "Yellow X"

            End Select

        Next x

    End Sub
    ''' <summary>
    ''' Same shape as build_D but with cNum 131; at startnum 168 it fills 168 to 171, the range
    ''' add_cards adds when MenuSwitcher is checked.
    ''' </summary>
    Private Sub build_CH(ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 3

            deck(x + startnum).cNum = 131
            deck(x + startnum).cVal = 40
            Select Case x
                Case 0
                    deck(x + startnum).cColor = "Red"
                    deck(x + startnum).cName = "Red Change Hands"

                Case 1
                    deck(x + startnum).cColor = "Blue"
                    deck(x + startnum).cName = "Blue Change Hands"

                Case 2
                    deck(x + startnum).cColor = "Green"
                    deck(x + startnum).cName = "Green Change Hands"

                Case 3
                    deck(x + startnum).cColor = "Yellow"
                    deck(x + startnum).cName = "Yellow Change Hands"

            End Select

        Next x

    End Sub
    ''' <summary>
    ''' Writes four different wilds, each with its own cNum from 140 to 143; two are worth 100 and
    ''' two are worth 0. add_cards deals this block (172 to 175) only under MenuRALREDORCards.
    ''' </summary>
    Private Sub build_RALREDOR_Wilds(ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 3

            deck(x + startnum).cColor = "Wild"
            Select Case x
                Case 0
                    deck(x + startnum).cNum = 140
                    deck(x + startnum).cName = "Wild Hot Death"
                    deck(x + startnum).cVal = 100

                Case 1

                    deck(x + startnum).cNum = 141
                    deck(x + startnum).cName = "Mystery Wild"
                    deck(x + startnum).cVal = 0

                Case 2
                    deck(x + startnum).cNum = 142
                    deck(x + startnum).cName = "Delayed Blast Draw 4"
                    deck(x + startnum).cVal = 100

                Case 3
                    deck(x + startnum).cNum = 143
                    deck(x + startnum).cName = "Harvester of Sorrows"
                    deck(x + startnum).cVal = 0

            End Select

        Next x

    End Sub

    ''' <summary>
    ''' Writes two cards coded 150 (value 100) and then two coded 151 (value 50); at startnum 176
    ''' this is the 176 to 179 block that add_cards adds under MenuUnoLaunch.
    ''' </summary>
    Private Sub build_L_Wilds(ByVal startnum As Integer)
        Dim x As Integer
        For x = 0 To 3

            deck(x + startnum).cColor = "Wild"
            Select Case x
                Case 0, 1
                    deck(x + startnum).cNum = 150
                    deck(x + startnum).cName = "Wild ? Draw"

                    deck(x + startnum).cVal = 100

                Case 2, 3
                    deck(x + startnum).cNum = 151
                    deck(x + startnum).cName = "Wild Draw Spreader"

                    deck(x + startnum).cVal = 50

            End Select

        Next x

    End Sub
    ''' <summary>
    ''' Hand-sets slots 180 to 190, which add_cards deals under MenuRALREDORCards. Several of these
    ''' reuse small cNum values from 0 to 5, the same codes that number cards use for their faces,
    ''' and their cVal ranges from -5 to 100 instead of following the face.
    ''' </summary>
    Private Sub build_RALREDOR_Extras()
        deck(180).cColor = "Blue"
        deck(180).cName = "Deflection"
        deck(180).cNum = 2
        deck(180).cVal = 75
        deck(181).cColor = "Yellow"
        deck(181).cName = "Yellow 69"

        deck(181).cNum = 160
        deck(181).cVal = 69
        deck(182).cColor = "Green"
        deck(182).cName = "Luck O The Irish"

        deck(182).cNum = 4
        deck(182).cVal = 75
        deck(183).cColor = "Red"
        deck(183).cName = "Magic Red 5"
        deck(183).cNum = 5

        deck(183).cVal = -5
        deck(184).cColor = "Yellow"
        deck(184).cName = "Mutual Assured Destruction"
        deck(184).cNum = 1
        deck(184).cVal = 100
        deck(185).cColor = "Green"
        deck(185).cName = "Aids"
        deck(185).cNum = 3
        deck(185).cVal = 3
        deck(186).cColor = "Red"
        deck(186).cName = "Glasnost"
        deck(186).cNum = 2
        deck(186).cVal = 75
        deck(121).cName = "Montezuma's Revenge"
        ' Only cName and cVal change for slot 121; the cColor Blue and cNum 7 written by
        ' build_num_cards stay as they were.
        deck(121).cVal = -50
        deck(187).cColor = "Green"
        deck(187).cName = "Quitter"
        deck(187).cNum = 0
        deck(187).cVal = 100
        deck(188).cColor = "Blue"
        deck(188).cName = "Fucker"
        deck(188).cNum = 0
        deck(188).cVal = 100

        deck(189).cColor = "Red"
        deck(189).cName = "Holy Defender"

        deck(189).cNum = 0
        deck(189).cVal = 0

        deck(190).cColor = "Yellow"
        deck(190).cName = "Shitter"
        deck(190).cNum = 0
        deck(190).cVal = 0

    End Sub
    ''' <summary>
    ''' Sets cID to each slot's own index, so a value stored in hands() and the cID of the card it
    ''' points to are the same number.
    ''' </summary>
    Private Sub number_cards()
        Dim x As Integer
        ' number the cards from 0 to 190.
        For x = 0 To 190
            deck(x).cID = x
        Next x
    End Sub

    ''' <summary>
    ''' Resets every hands() row from 0 to 8 and every totalcards() count, then builds the
    ''' unshuffled draw pile in row 8. The base deck is always the 112 cards 0 to 103 plus 156 to
    ''' 163; each checked menu option then appends its block at the running position x. Example:
    ''' with only MenuRALREDORCards checked, 52 + 4 + 11 cards follow, so totalcards(8) ends at 179;
    ''' with all four options checked it reaches 191.
    ''' </summary>
    Sub add_cards()
        Dim x, y As Integer
        ' set the hand variable to these cards
        ' create the draw pile
        For x = 0 To 250
            ' cglas is cleared for slots 0 to 250 here, so deck() must hold at least 251 entries.
            deck(x).cglas = False
        Next
        For x = 0 To 8
            For y = 0 To 250
                hands(x, y) = -1
            Next
            totalcards(x) = 0
        Next x

        For x = 0 To 103
            hands(8, x) = x
        Next x
        For x = 0 To 7
            hands(8, x + 104) = 156 + x
        Next x

        ' x is the next free slot: 104 base cards plus 8 wilds gives 112.
        x = 112
        If MenuRALREDORCards.Checked = True Then
            For y = 104 To 155
                hands(8, x) = y
                x = x + 1
            Next y
            For y = 172 To 175
                hands(8, x) = y
                x = x + 1
            Next y
            For y = 180 To 190
                hands(8, x) = y
                x = x + 1
            Next y
        End If

        If MenuSwitcher.Checked = True Then
            For y = 168 To 171
                hands(8, x) = y
                x = x + 1
            Next y
        End If
        If MenuDumpCards.Checked = True Then
            For y = 164 To 167
                hands(8, x) = y
                x = x + 1
            Next y
        End If
        If MenuUnoLaunch.Checked = True Then
            ' Writes 176 to 179 into x through x+3; the statements run in descending order, but
            ' the cards still end up in ascending order in the pile.
            hands(8, x + 3) = 179
            hands(8, x + 2) = 178
            hands(8, x + 1) = 177
            hands(8, x) = 176
            x = x + 4
        End If
        ' x equals the number of cards placed, because every block was written contiguously from
        ' slot 0.
        totalcards(8) = x
    End Sub
    ''' <summary>
    ''' Blocks on a message box first, then moves discards back to the draw pile and mixes that pile
    ''' with random swaps.
    ''' </summary>
    Sub Shuffle_Cards()
        MsgBox("Time To Shuffle", 0, "Shuffler")

        Dim x, y, z, zz, num As Integer
        Dim tTime As Date
        'shuffle cards code.
        If totalcards(7) > 1 Then
            ' Runs only when more than one discard is counted; it moves the entries at indices 1
            ' through totalcards(7) onto the end of the draw pile and empties their slots, leaving
            ' slot 0 in place. After recycle_deck sets totalcards(7) to 1, this block is skipped.
            For x = 1 To totalcards(7)
                hands(8, totalcards(8)) = hands(7, x)
                hands(7, x) = -1

                totalcards(8) += 1
            Next x
        End If
        ' first determine how many times ran will run.
        For num = 1 To 10
            ' Each of the ten passes first throws away between 0 and 999 Rnd values, with the
            ' count taken from the current millisecond, so the swap sequence depends on timing.
            tTime = Date.Now
            y = tTime.Millisecond
            For z = 1 To y
                x = Rnd() * 100 ' randomize
            Next

            ' Each pass then makes 300 to 400 swap attempts between two random slots from 0 to
            ' 220; Rnd()*220 is rounded to the nearest Integer on assignment.
            For x = 1 To 300 + (Rnd() * 100)
                y = Rnd() * 220
                z = Rnd() * 220
                ' A swap happens only when both slots hold a card. If the pile starts contiguous,
                ' cards never move into the -1 tail, so it stays contiguous, and slots above 220
                ' are never moved.
                If hands(8, y) > -1 And hands(8, z) <> -1 Then
                    zz = hands(8, y)
                    hands(8, y) = hands(8, z)
                    hands(8, z) = zz
                End If
            Next x
        Next num

    End Sub

    ''' <summary>
    ''' Rebuilds the draw pile from every discard except the top one, which stays as the only
    ''' discard at slot 0, then calls Shuffle_Cards. Requires totalcards(7) to be at least 1, since
    ''' the top card is read at totalcards(7) - 1.
    ''' </summary>
    Sub recycle_deck()
        Dim x, z As Integer
        ' The draw count restarts at 0, so the recycled cards are written from slot 0 over
        ' whatever row 8 held.
        totalcards(8) = 0

        ' This reads the top discard. That card stays face up as the only discard.
        z = hands(7, totalcards(7) - 1)
        totalcards(7) = 1
        For x = 0 To 250
            If hands(7, x) > -1 Then
                ' Scans all 251 slots rather than only totalcards(7) of them, and keeps every card
                ' id that differs from the top card z.
                If hands(7, x) <> z Then
                    hands(8, totalcards(8)) = hands(7, x)
                    totalcards(8) += 1
                End If
            End If
        Next
        For x = 0 To 250
            hands(7, x) = -1
        Next
        totalcards(7) = 1
        hands(7, 0) = z
        Shuffle_Cards()

    End Sub

    ''' <summary>
    ''' Deals howmany rounds, turns one card onto the discard pile, sets a start color if none is
    ''' set, sorts hands and then runs turns. When monte(254) holds a seat, the card ids in monte(0)
    ''' through monte(monte(253)) are first pulled from the draw pile, and that seat later draws as
    ''' many cards as were pulled.
    ''' </summary>
    Sub deal_cards(ByVal howmany As Integer)
        Dim x, y, z, crds As Integer
        If monte(254) > -1 Then
            crds = 2
        Else
            crds = 1
        End If
        revsk = 0
        z = 0
        ' Each listed card other than 121 is removed from wherever it sits in row 8 and counted in
        ' z.
        If monte(254) > -1 Then
            For x = 0 To monte(253)
                If monte(x) > -1 Then
                    ' Card 121 is the Blue 7 renamed "Montezuma's Revenge" in build_RALREDOR_Extras. It
                    ' is never pulled from the draw pile here and never put back below.
                    If monte(x) <> 121 Then
                        For y = 0 To 250
                            If hands(8, y) = monte(x) Then hands(8, y) = -1
                        Next
                        z += 1
                    End If
                End If
            Next x
            ' After the loop, x is monte(253) + 1, so the case tested is monte(253) + 2; for
            ' example, monte(253) = 0 selects Case 2, and each case uses a different chat label.
            Select Case x + 1
                Case 7
                    chat("gchat", "Wow, Lay off the Mexican Food!")
                Case 2
                    chat("dchat", "You drank the water didnt you")
                Case 3
                    chat("mchat", "Please, flush that for all our sakes")
                Case 4
                    chat("ochat", "Arent you glad I thought up that card")
                Case 5
                    chat("fchat", "You need the pink stuff!")
                Case 6
                    chat("jchat", "Yea.. it's the shits!")
            End Select

        End If
        compresshands(8)

        ' Writes each listed card except 121 to slot 250 - x, counting down from the end of row 8,
        ' and clears monte slots 0 to 250 on the way. monte(254) is cleared after the draw below,
        ' while monte(253) keeps its value.
        For x = 0 To 250
            If monte(x) > -1 AndAlso monte(x) <> 121 Then
                hands(8, 250 - x) = monte(x)
            End If
            monte(x) = -1
        Next x
        compresshands(8)
        ' Seat monte(254) draws z cards; when no seat was stored, z is still 0.
        drawcard(monte(254), z, -2)
        monte(254) = -1
        ' Each round starts at the seat after currentplayer, wraps from 6 to 0 and ends at
        ' currentplayer; a seat is dealt a card only when its PlayersIn is above 1. Example:
        ' currentplayer 3 gives the order 4, 5, 6, 0, 1, 2, 3.
        y = currentplayer + 1
        For x = 1 To howmany
            crds = 0
            Do While crds = 0
                If y > 6 Then y = 0
                If PlayersIn(y) > 1 Then drawcard(y, 1, -2)
                If y = currentplayer Then crds = 1
                y = y + 1
            Loop
        Next x
        DISCARD.Image = Me.ImageList2.Images.Item(169)
        DISCARD.Visible = True
        ' Seat 7 in drawcard is the discard row, so this opens the discard pile with one card.
        drawcard(7, 1, -2)
        ' A start color is picked only while currentcolor is still W. Rnd()*4 rounds to a value
        ' from 0 to 4: 1, 2 and 3 give Blue, Green and Yellow, and 0 or 4 fall to Case Else for
        ' Red; for example, Rnd() = 0.9 gives 3.6, which rounds to 4 and so to Red.
        If currentcolor = "W" Then
            x = Rnd() * 4
            Select Case x
                Case 1
                    currentcolor = "B"c
                    Me.DCColor.Text = "Blue"

                Case 2
                    currentcolor = "G"c
                    Me.DCColor.Text = "Green"

                Case 3
                    currentcolor = "Y"c
                    Me.DCColor.Text = "Yellow"

                Case Else
                    currentcolor = "R"c
                    Me.DCColor.Text = "Red"

            End Select
        End If
        ' Seats 1 to 6 with PlayersIn above 0 get their hands sorted; seat 0 is not touched here.
        For x = 1 To 6
            If PlayersIn(x) > 0 Then sortcards(x, x)
        Next x

        ' The loop keeps calling computerplays while currentplayer is above 0 and stops once it is
        ' 0 or -1. The check after the loop covers the case where currentplayer is already -1
        ' before any turn runs.
        whosnext()
        ' set who the next player will be
        Do While currentplayer > 0
            computerplays()



            If currentplayer = -1 Then
                scorehands()
            End If
        Loop
        If currentplayer = -1 Then scorehands()
    End Sub

    ''' <summary>
    ''' Puts the text on the label picked by who, waits through timedelay and hides the label again,
    ''' so each call blocks for chatdelay while still pumping window messages; an unmatched who does
    ''' nothing.
    ''' </summary>
    Private Sub chat(ByVal who As String, ByVal what As String)
        Select Case who
            Case "gchat"
                gchat.Text = what
                gchat.Visible = True
                timedelay()
                gchat.Visible = False
            Case "dchat"
                Dchat.Text = what
                Dchat.Visible = True
                timedelay()
                Dchat.Visible = False
            Case "mchat"
                mchat.Text = what
                mchat.Visible = True
                timedelay()
                mchat.Visible = False
            Case "ochat"
                OChat.Text = what
                OChat.Visible = True
                timedelay()
                OChat.Visible = False
            Case "fchat"
                FChat.Text = what
                FChat.Visible = True
                timedelay()
                FChat.Visible = False
            Case "jchat"
                jchat.Text = what
                jchat.Visible = True
                timedelay()
                jchat.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Spin-waits until chatdelay milliseconds have been counted from the millisecond field of the
    ''' clock. Each change adds the step since the last reading, but when the field wraps past 999
    ''' only the new value is added (990 then 5 adds 5), so the real wait is at least chatdelay.
    ''' Application.DoEvents on each pass keeps the form repainting and taking input.
    ''' </summary>
    Private Sub timedelay()
        Dim num1, num2, num3 As Integer
        num1 = Date.Now.Millisecond
        num3 = 0
        Do While num3 < chatdelay
            Application.DoEvents()
            num2 = Date.Now.Millisecond
            If num1 <> num2 Then
                If num2 < num1 Then
                    num3 = num3 + num2
                Else
                    num3 = num3 + (num2 - num1)
                End If
                num1 = Date.Now.Millisecond
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Uses the same counting as timedelay, measured against drawdelay, which is 5 ms by default
    ''' from Form1_Load.
    ''' </summary>
    Private Sub draw_pile_delay()
        Dim num1, num2, num3 As Integer
        num1 = Date.Now.Millisecond
        num3 = 0
        Do While num3 < drawdelay
            Application.DoEvents()
            num2 = Date.Now.Millisecond
            If num1 <> num2 Then
                If num2 < num1 Then
                    num3 = num3 + num2
                Else
                    num3 = num3 + (num2 - num1)
                End If
                num1 = Date.Now.Millisecond
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Uses the same counting as timedelay, measured against gamedelayer, which is 200 ms by
    ''' default.
    ''' </summary>
    Private Sub Game_delayer()
        Dim num1, num2, num3 As Integer
        num1 = Date.Now.Millisecond
        num3 = 0
        Do While num3 < gamedelayer
            Application.DoEvents()
            num2 = Date.Now.Millisecond
            If num1 <> num2 Then
                If num2 < num1 Then
                    num3 = num3 + num2
                Else
                    num3 = num3 + (num2 - num1)
                End If
                num1 = Date.Now.Millisecond
            End If
        Loop
    End Sub
    ''' <summary>
    ''' Shows the draw pile, color box and direction box, plus the count, portrait and name of each
    ''' seat 1 to 6 whose PlayersIn is above 0. With chata = 1, each shown seat also speaks through
    ''' chat one after another, so six seats take six times chatdelay, or 12 seconds at the default
    ''' 2000.
    ''' </summary>
    Private Sub Visible_Board(ByVal chata As Integer)

        PCARDS.Visible = True

        Me.SortpHand.Visible = True
        If PlayersIn(1) > 0 Then
            GCARDS.Visible = True
            GPic.Visible = True
            GName.Visible = True

            If chata = 1 Then chat("gchat", "I'm Watching You..")
        End If
        If PlayersIn(2) > 0 Then
            DCARDS.Visible = True

            DPic.Visible = True
            DName.Visible = True

            If chata = 1 Then chat("dchat", "It IS your Destiny!")
        End If
        If PlayersIn(3) > 0 Then
            MCARDS.Visible = True

            MPic.Visible = True
            MName.Visible = True

            If chata = 1 Then chat("mchat", "You just don't know now do ya")
        End If
        If PlayersIn(4) > 0 Then
            OCARDS.Visible = True

            OPIC.Visible = True
            ONAME.Visible = True

            If chata = 1 Then chat("ochat", "Let's Get it ON!")
        End If
        If PlayersIn(5) > 0 Then
            FCARDS.Visible = True

            FPIC.Visible = True
            FNAME.Visible = True

            If chata = 1 Then chat("fchat", "and light shall prevail")
        End If
        If PlayersIn(6) > 0 Then
            JCARDS.Visible = True
            JPic.Visible = True
            JName.Visible = True

            If chata = 1 Then chat("jchat", "You're gonna fuckin lose eh.")
        End If
        DRAW.Image = ImageList2.Images.Item(191)
        DRAW.Visible = True
        DCColor.Visible = True
        DCColor.BackColor = Drawing.Color.LightGray
        DCColor.Visible = True
        DirectionBox.Visible = True
    End Sub
    ''' <summary>
    ''' Hides the controls for PCARDS; grig_out through jack_out below do the same for seats 1 to 6,
    ''' and Invisible_board calls all seven.
    ''' </summary>
    Private Sub Player_out()
        PCARDS.Visible = False
        PS.Visible = False
        P1.Visible = False

        P2.Visible = False

        P3.Visible = False

        P4.Visible = False

        P5.Visible = False

        P7.Visible = False
        P6.Visible = False
    End Sub

    Private Sub grig_out()
        GS.Visible = False

        G1.Visible = False

        G2.Visible = False

        G3.Visible = False

        G4.Visible = False

        G5.Visible = False

    End Sub
    Private Sub dest_out()
        DS.Visible = False

        D1.Visible = False

        D2.Visible = False

        D3.Visible = False

        D4.Visible = False

        D5.Visible = False

    End Sub
    Private Sub magic_out()
        MS.Visible = False

        M1.Visible = False

        M2.Visible = False

        M3.Visible = False

        M4.Visible = False

        M5.Visible = False

    End Sub
    Private Sub other_out()
        OS.Visible = False

        O1.Visible = False

        O2.Visible = False

        O3.Visible = False

        O4.Visible = False

        O5.Visible = False

    End Sub

    Private Sub felle_out()
        FS.Visible = False

        F1.Visible = False

        F2.Visible = False

        F3.Visible = False

        F4.Visible = False

        F5.Visible = False

    End Sub
    Private Sub jack_out()
        JS.Visible = False

        J1.Visible = False

        J2.Visible = False

        J3.Visible = False

        J4.Visible = False

        J5.Visible = False

    End Sub

    ''' <summary>
    ''' Returns the form to its pre-game look: hides every seat's controls, chat labels and piles,
    ''' sets each card count label to "0", gives DISCARD the same image Visible_Board gives DRAW,
    ''' and sets PS through JS to Maximum 1 and Value 0.
    ''' </summary>
    Private Sub Invisible_board()
        Dim x As Integer
        ' Clears cglas only for 0 to 190, the slots the deck builders fill, whereas add_cards
        ' clears 0 to 250.
        For x = 0 To 190
            deck(x).cglas = False
        Next x
        Player_out()
        grig_out()
        dest_out()
        magic_out()

        other_out()
        felle_out()
        jack_out()

        JCARDS.Visible = False

        FCARDS.Visible = False

        OCARDS.Visible = False

        MCARDS.Visible = False

        DCARDS.Visible = False

        GCARDS.Visible = False

        GPic.Visible = False
        DPic.Visible = False
        JPic.Visible = False
        FPIC.Visible = False
        OPIC.Visible = False
        MPic.Visible = False
        gchat.Visible = False
        Dchat.Visible = False
        jchat.Visible = False
        FChat.Visible = False

        OChat.Visible = False

        mchat.Visible = False

        GName.Visible = False
        DName.Visible = False

        MName.Visible = False

        ONAME.Visible = False
        FNAME.Visible = False
        JName.Visible = False
        DRAW.Visible = False
        GCARDS.Text = "0"
        DCARDS.Text = "0"
        MCARDS.Text = "0"
        OCARDS.Text = "0"
        FCARDS.Text = "0"
        JCARDS.Text = "0"
        PCARDS.Text = "0"
        DCColor.Visible = False
        DirectionBox.Visible = False
        DISCARD.Image = Me.ImageList2.Images.Item(191)
        DISCARD.Visible = False
        SortpHand.Visible = False

        PS.Maximum = 1

        PS.Value = 0
        GS.Maximum = 1

        GS.Value = 0
        DS.Maximum = 1

        DS.Value = 0
        MS.Maximum = 1

        MS.Value = 0
        OS.Maximum = 1

        OS.Value = 0
        FS.Maximum = 1

        FS.Value = 0
        JS.Maximum = 1
        JS.Value = 0
    End Sub
End Class
