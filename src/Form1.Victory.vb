' Plays the end-of-game celebrations and shows the score table. bastard runs a scripted animation
' of four card pictures when someone collects all four special cards. victorylap bounces the
' winner's picture, or a card with changing faces, around the board while chat lines appear.
' showscores formats Scores into a message box. All three use the same winner and seat numbering,
' 0 for the human and 1 to 6 for the opponents, and check PlayersIn to see which opponents are
' present. The animations run inline, paced by draw_pile_delay, and each one resets the controls
' it moved to fixed positions and images afterward.
Partial Public Class Form1

#Region "Misc Subs"

    '****************************************************************************************************************************************
    '**************************************************************GENERAL SUBS**************************************************************
    '****************************************************************************************************************************************

    Private Sub bastard(ByVal who As Integer)
        ' The board is hidden first, so the six character pictures and the four cards P1 to P4 are
        ' the only things drawn; who values outside 0 to 6 match no case in either Select Case but
        ' still play the animation.
        Invisible_board()
        GPic.Visible = True
        FPIC.Visible = True
        DPic.Visible = True
        MPic.Visible = True
        OPIC.Visible = True
        JPic.Visible = True
        ' The chat box keys follow the same order used in victorylap (1 gchat, 2 dchat, 3 mchat, 4
        ' ochat, 5 fchat, 6 jchat), so a case can route lines to the winner's box or to
        ' bystanders.
        Select Case who
            Case 0 'the player
                chat("gchat", "I can't believe it!")
                chat("jchat", "You did it eh..")
                chat("dchat", "It's amazing!")
            Case 1 'the computer
                chat("jchat", "Grigorian has done it!")
                chat("ochat", "Grigorian collected all the bastard cards")
            Case 2 'the computer
                chat("gchat", "Destiny! You Rock")
                chat("fchat", "Grats Destiny on collecting all the bastard cards")
            Case 3 'the computer
                chat("mchat", "What?? I Did it!!")
                chat("fchat", "Yep you did, Magic")
                chat("ochat", "Magic collected all the bastard cards")
            Case 4 'the computer
                chat("fchat", "You Rock BSOD!")
                chat("gchat", "BSOD You collected all the bastard cards")
            Case 5 'the computer
                chat("mchat", "Felle has done it!")
                chat("jchat", "Felle collected all the bastard cards")
            Case 6 'the computer
                chat("mchat", "Ok Grimm, Canada does kick ass!")
                chat("dchat", "Grimm got all the bastard cards!")
        End Select
        ' The four cards start side by side, 84 pixels apart on one row, with ImageList2 indices
        ' 190 down to 187; the same images are set again at the end of the sub.
        P1.Left = 384
        P1.Top = 192
        P1.Image = ImageList2.Images(190)
        P1.Visible = True
        P2.Left = 468
        P2.Top = 192
        P2.Image = ImageList2.Images(189)
        P2.Visible = True
        P3.Left = 552
        P3.Top = 192
        P3.Image = ImageList2.Images(188)
        P3.Visible = True
        P4.Left = 636
        P4.Top = 192
        P4.Image = ImageList2.Images(187)
        P4.Visible = True
        Dim x As Int32
        ' Each leg moves the cards one pixel per frame, with draw_pile_delay setting the pace, and
        ' neighbouring cards move in opposite directions so the pairs split and cross; for example
        ' P1 starts at top 192 and sits at 104 after this 88-frame leg, while P2 has dropped to
        ' 280.
        For x = 1 To 88
            P1.Top -= 1
            P2.Top += 1
            P3.Top -= 1
            P4.Top += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Left += 1
            P2.Left -= 1
            P3.Left += 1
            P4.Left -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 176
            P1.Top += 1
            P2.Top -= 1
            P3.Top += 1
            P4.Top -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 130
            P1.Left -= 1
            P2.Left += 1
            P3.Left -= 1
            P4.Left += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Top -= 1
            P2.Top += 1
            P3.Top -= 1
            P4.Top += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Left += 1
            P2.Left -= 1
            P3.Left += 1
            P4.Left -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Top += 1
            P2.Top -= 1
            P3.Top += 1
            P4.Top -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 130
            P1.Left -= 1
            P2.Left += 1
            P3.Left -= 1
            P4.Left += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Top += 1
            P2.Top += 1
            P3.Top -= 1
            P4.Top += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Left += 1
            P2.Left -= 1
            P3.Left += 1
            P4.Left -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Top -= 1
            P2.Top -= 1
            P3.Top += 1
            P4.Top -= 1
            draw_pile_delay()
        Next x
        For x = 1 To 130
            P1.Left -= 1
            P2.Left += 1
            P3.Left -= 1
            P4.Left += 1
            draw_pile_delay()
        Next x
        For x = 1 To 88
            P1.Top -= 1
            P2.Top += 1
            P3.Top -= 1
            P4.Top += 1
            draw_pile_delay()
        Next x
        ' The winner announcement is posted only after the slow choreography has finished.
        Select Case who
            Case 0
                chat("mchat", "You collected ALL 4 Bastard Cards")
                chat("ochat", "You Win the Game!")
            Case 1
                chat("mchat", "Grigorian collected ALL 4 Bastard Cards")
                chat("ochat", "Grigorian Wins the Game!")
            Case 2
                chat("mchat", "Destiny collected ALL 4 Bastard Cards")
                chat("ochat", "Destiny Wins the Game!")
            Case 3
                chat("gchat", "Magic collected ALL 4 Bastard Cards")
                chat("ochat", "Magic Wins the Game!")
            Case 4
                chat("mchat", "BSOD collected ALL 4 Bastard Cards")
                chat("jchat", "BSOD Wins the Game!")
            Case 5
                chat("mchat", "Felle collected ALL 4 Bastard Cards")
                chat("ochat", "Felle Wins the Game!")
            Case 6
                chat("mchat", "Grimm collected ALL 4 Bastard Cards")
                chat("ochat", "Grimm Wins the Game!")
        End Select
        ' These three shaking loops have no draw_pile_delay call, so they run without pauses;
        ' their net effect is +60 pixels on both axes for P1 and P2 and -60 for P3 and P4 (80 -
        ' 100 + 80).
        For x = 1 To 80
            P1.Left += 1
            P1.Top += 1
            P2.Left += 1
            P2.Top += 1
            P3.Left -= 1
            P3.Top -= 1
            P4.Left -= 1
            P4.Top -= 1
        Next
        For x = 1 To 100
            P1.Left -= 1
            P1.Top -= 1
            P2.Left -= 1
            P2.Top -= 1
            P3.Left += 1
            P3.Top += 1
            P4.Left += 1
            P4.Top += 1
        Next
        For x = 1 To 80
            P1.Left += 1
            P1.Top += 1
            P2.Left += 1
            P2.Top += 1
            P3.Left -= 1
            P3.Top -= 1
            P4.Left -= 1
            P4.Top -= 1
        Next x
        ' Assigning Rnd() * 8 to an Int32 rounds the Double, so each drift step is a whole number
        ' from 0 to 8.
        Dim drift1x As Int32 = Rnd() * 8
        Dim drift1y As Int32 = Rnd() * 8
        Dim drift2x As Int32 = Rnd() * 8
        Dim drift2y As Int32 = Rnd() * 8
        ' Rnd() * 2 rounds to 0, 1 or 2, and only 1 flips the sign, so each drift direction is
        ' negated about half the time.
        x = Rnd() * 2
        Select Case x
            Case 1
                ' This makes the step negative.
                drift1x = -drift1x
        End Select
        x = Rnd() * 2
        Select Case x
            Case 1
                drift1y = -drift1y
        End Select
        x = Rnd() * 2
        Select Case x
            Case 1
                drift2x = -drift2x
        End Select
        x = Rnd() * 2
        Select Case x
            Case 1
                drift2y = -drift2y
        End Select
        ' Over 150 frames a card can travel up to 1200 pixels on each axis; P1 moves diagonally by
        ' drift1x, P2 by drift1y, and P3 and P4 mix the two.
        For x = 1 To 150
            P1.Left += drift1x
            P1.Top += drift1x
            P2.Left += drift1y
            P2.Top += drift1y
            P3.Left += drift1x
            P3.Top += drift1y
            P4.Left += drift1y
            P4.Top += drift1x
        Next x
        ' The cards are hidden and parked back on their row at top 544 with their original images,
        ' so the controls end in the same layout on every call, wherever the drift left them.
        P1.Visible = False
        P2.Visible = False
        P3.Visible = False
        P4.Visible = False
        P1.Left = 296
        P1.Top = 544
        P1.Image = ImageList2.Images(190)
        P2.Left = 360
        P2.Top = 544
        P2.Image = ImageList2.Images(189)
        P3.Left = 424
        P3.Top = 544
        P3.Image = ImageList2.Images(188)
        P4.Left = 488
        P4.Top = 544
        P4.Image = ImageList2.Images(187)
    End Sub

    '**************************************************************SCORE SUBS*****************************************************************

    Private Sub victorylap(ByVal who As Integer)
        ' textx and texty hold the moving picture's position, cardleft and cardtop hold its
        ' per-frame velocity, and chatby counts frames; all start at 0, which the human branch
        ' relies on because no case sets its start point.
        Dim cardleft, cardtop, textx, texty, chatby As Int32
        ' The For loops run from 0 to loops inclusive, giving 831 frames with two draw_pile_delay
        ' calls each.
        Dim loops As Int32 = 830
        Dim caller As String
        ' For each opponent this sets the start coordinates and caller, the chat box that carries
        ' the taunts; case 0 sets neither because the human branch never uses caller.
        Select Case who
            Case 0 'human
            Case 1 'grigorian
                chat("gchat", "Yea Baby!!! Watch This!")
                textx = 23
                texty = 392
                caller = "gchat"
            Case 2 'destiny
                chat("dchat", "I said, it's my destiny to win")
                textx = 24
                texty = 200
                caller = "dchat"
            Case 3 'magic
                chat("mchat", "Would u expect anything less..")
                textx = 24
                texty = 8
                caller = "mchat"
            Case 4 'death
                chat("ochat", "Oh yea, I Rock, Oh Yea")
                textx = 856
                texty = 8
                caller = "ochat"
            Case 5 'felle
                chat("fchat", "The backs are all the same")
                textx = 864
                texty = 184
                caller = "fchat"
            Case 6 'grimm jack
                chat("jchat", "Fucken A.. Eh")
                textx = 864
                texty = 400
                caller = "jchat"
        End Select
        ' The initial velocity is a rounded Rnd() * 10, so 0 to 10 pixels per frame on each axis,
        ' never negative at the start.
        cardleft = Rnd() * 10
        cardtop = Rnd() * 10
        If who > 0 Then
            Invisible_board()
            ' ImageList1 indices 0 to 5 line up with opponents 1 to 6, hence who - 1.
            FPIC.Image = ImageList1.Images(who - 1)
            FPIC.Visible = True
            For chatby = 0 To loops
                ' Past the left or top limit the velocity is redrawn as a random 0 to 10, and past
                ' the right limit 870 or bottom limit 410 it becomes a fixed -10; a redraw of 0
                ' keeps the picture below the limit, so the check redraws again on the next frame.
                If textx < 20 Then cardleft = Rnd() * 10
                If textx > 870 Then cardleft = -10
                If texty < 8 Then cardtop = Rnd() * 10
                If texty > 410 Then cardtop = -10
                ' CInt(Rnd() * 1900) yields 0 to 1900 and only eight values trigger a taunt, so
                ' each frame has about an 8 in 1901 chance, roughly three or four taunts over 831
                ' frames.
                Select Case CInt(Rnd() * 1900)
                    Case 4
                        chat(caller, "MUFASA!")
                    Case 6
                        chat(caller, "Who's House???")
                    Case 9
                        chat(caller, "You Suck, I proved it")
                    Case 11
                        chat(caller, "Me.. Me.. ME!!!")
                    Case 14
                        chat(caller, "I kicked your butt..")
                    Case 18
                        chat(caller, "You're a loser!!!")
                    Case 19
                        chat(caller, "I get the award for WINNING!")
                    Case 20
                        chat(caller, "Ya should have played frogger")
                End Select
                ' Position moves after the limit checks, so a frame can overshoot a limit by up to
                ' 10 pixels; for example texty 405 plus 10 gives 415, and the next frame sets
                ' cardtop to -10.
                textx += cardleft
                texty += cardtop
                FPIC.Left = textx
                FPIC.Top = texty
                FPIC.Refresh()
                draw_pile_delay()
                draw_pile_delay()
            Next
            ' After the lap the picture is hidden and set to ImageList1 index 4 at 864, 184, the
            ' image and coordinates of the who 5 case, whichever opponent ran.
            chat(caller, "Try Again Slick")
            FPIC.Visible = False
            FPIC.Image = ImageList1.Images(4)
            FPIC.Left = 864
            FPIC.Top = 184
        Else 'Human
            ' Fills all six chat boxes but shows only those whose opponent has PlayersIn above 0.
            gchat.Text = "I foresaw your win.."
            If PlayersIn(1) > 0 Then
                gchat.Visible = True
            End If
            mchat.Text = "Next time baby.. next time."
            If PlayersIn(3) > 0 Then
                mchat.Visible = True
            End If
            Dchat.Text = "It was your DESTINY"
            If PlayersIn(2) > 0 Then
                Dchat.Visible = True
            End If
            OChat.Text = "You kicked my ass.."
            If PlayersIn(4) > 0 Then
                OChat.Visible = True
            End If
            FChat.Text = "I knew you had it in you"
            If PlayersIn(5) > 0 Then
                FChat.Visible = True
            End If
            jchat.Text = "You cheated eh.."
            If PlayersIn(6) > 0 Then
                jchat.Visible = True
            End If
            ' Starting from 0, 0, the card is below both the left and top limits, so its velocity
            ' is redrawn every frame until textx reaches 20 and texty reaches 8.
            For chatby = 0 To loops
                If textx < 20 Then cardleft = Rnd() * 10
                If textx > 870 Then cardleft = -10
                If texty < 8 Then cardtop = Rnd() * 10
                If texty > 410 Then cardtop = -10
                textx += cardleft
                texty += cardtop
                FlyingCard.Left = textx
                FlyingCard.Top = texty
                ' CInt(Rnd() * 190) rounds to 0 to 190, the ImageList2 index range that includes
                ' the four cards used in bastard.
                If chatby / 5 + chatby / 5 + chatby / 5 + chatby / 5 + chatby / 5 = chatby Then FlyingCard.Image = ImageList2.Images(CInt(Rnd() * 190))
                FlyingCard.Visible = True
                FlyingCard.Refresh()
                draw_pile_delay()
                draw_pile_delay()
            Next
            ' The card ends hidden with ImageList1 index 0 at 23, 392, the image and start point
            ' of the who 1 case, and the board is hidden again.
            FlyingCard.Visible = False
            FlyingCard.Image = ImageList1.Images(0)
            FlyingCard.Left = 23
            FlyingCard.Top = 392
            Invisible_board()
        End If
    End Sub

    '****************************************************************************************************************************************

    Private Sub showscores()
        Dim x As Int32
        Dim output As String
        ' Chr(13) ends each line and Chr(9) pads the columns; the human row uses playername with
        ' Scores(0).
        output = "Score for the current game:" & Chr(13) & playername & Chr(9) & Chr(9) & ": " & Scores(0) & Chr(13)
        ' Opponent rows follow seat order 1 to 6, skip any seat whose PlayersIn is 0 or less, and
        ' read Scores at the same index.
        For x = 1 To 6
            If PlayersIn(x) > 0 Then
                Select Case x
                    Case 1
                        output += "Grigorian" & Chr(9)
                    Case 2
                        output += "Destiny" & Chr(9)
                    Case 3
                        output += "Magic" & Chr(9)
                    Case 4
                        output += "Death" & Chr(9)
                    Case 5
                        output += "Felle" & Chr(9)
                    Case 6
                        ' Grimm Jack gets no tab after the name, so its row has one tab before the
                        ' colon where the other rows have two.
                        output += "Grimm Jack"
                End Select
                output = output & Chr(9) & ": " & Scores(x) & Chr(13)
            End If
        Next
        ' MsgBox style 0 shows only an OK button, and the call blocks until it is dismissed.
        MsgBox(output, 0, "Scoretable")
    End Sub

    '****************************************************************************************************************************************

#End Region

End Class
