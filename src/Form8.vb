''' <summary>
''' Shows the rules help as read-only multiline text in a fixed dialog centred on its parent. OK is
''' also the accept button, so Enter presses it, and it closes the dialog.
''' </summary>
Public Class Form8
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' components stays Nothing unless the designer adds container-owned components, so
            ' this check avoids disposing Nothing.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(8, 8)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(584, 400)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Lines = New String() {
            "A game is played in hands. In each hand, every player tries to be the first to be rid of their cards.",
            "",
            "NEW GAME asks for your name (the first time), then how many computer players sit at the table (2 to 6). A dealer is drawn at random. When you deal, you choose how many cards each player gets (5 to 15); a computer dealer picks the number. The deck is shuffled and dealt, and the first card of the draw pile is turned up to start the discard pile; when that is a wild, the colour is drawn at random. The box above the draw pile shows the colour to play.",
            "",
            "TURNS go round the table from the player after the dealer, in the direction shown by the box below the discard pile. On your turn, double-click one of your cards to play it: it must match the top of the discard pile by colour, number or symbol, or play on anything (see Help On Cards). A card that does not play stays in your hand. When you hold more than seven cards, the scrollbar below them brings the others in view; Sort Hand orders them by colour.",
            "Instead, you may double-click the draw pile to draw a card. If it plays, you are asked whether to play it at once. Then the turn passes.",
            "PENALTIES: after a draw card the colour box shows how many cards are owed, and the draw pile is marked. The next player may answer with a card that stacks on it (see the Stack options) or with a card that answers anything pending (Aids, Fucker, Holy Defender); otherwise they double-click the draw pile to take the cards.",
            "When the draw pile runs out, the discards but the top one are shuffled into a new draw pile.",
            "A player put out of a hand (by Quitter or Mutual Assured Destruction) plays no more in it, but the cards they hold still count when it ends; they are back for the next hand.",
            "",
            "END OF A HAND: a hand ends when a player plays their last card, or when fewer than two players are left in it. Cards still owed are drawn first. The score sheet then lists every player's cards and what they cost (see Help On Cards for the special scores), and each player's score for the hand is added to their running total, shown next. The winner of the hand deals the next one; when that is you, you choose how many cards.",
            "END OF THE GAME: once a running total passes 1000 the game ends, and the player with the lowest total wins.",
            "",
            "RULES MENU (the cards each option adds or takes out come with the next deal):",
            "Standard Uno: only the standard cards (numbers, Reverse, Skip, Draw Two, Wild and Wild Draw 4); every other option is turned off.",
            "Hot Death Cards: adds a third set of numbers, Double Skip, Reverse Skip, Draw Two Spreader, the special wilds and the extras; turns on both Stack options and No Mad On 3 Players, and turns off Uno Launcher, Hand Switchers and Dump Cards.",
            "Uno Launcher: adds the Wild ? Draw and Wild Draw Spreader cards (with Hot Death Cards on, in place of the Green Draw Two Spreader and the Yellow Double Skip, Reverse Skip and Draw Two Spreader). Every draw launches a random number of cards, from none to five for each card owed, and a drawn card cannot be played at once. Turning it on also turns on Hand Switchers and Dump Cards.",
            "Stack Draw 4's: a pending Wild Draw 4 or other draw wild can be answered with a Wild Draw 4, Wild Hot Death, Mystery Wild, Delayed Blast Draw 4, Harvester of Sorrows or Wild ? Draw, which adds to what is owed.",
            "Stack Draw 2's: a pending Draw Two can be answered with another Draw Two, which adds 2 to what is owed.",
            "No Mad On 3 Players: Mutual Assured Destruction does nothing while three or fewer players are in the hand.",
            "Hand Switchers: adds the four Change Hands cards.",
            "Dump Cards: adds the four X cards.",
            "",
            "SPEED MENU: Chat Delay, Draw Delay and Game Play Delay set, in milliseconds, how long the computer players' remarks stay, how slowly the cards fly and how long each computer turn waits. Anything but a number sets 0.",
            "SHOW SCORES shows the running totals."}
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(256, 416)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        '
        'Form8
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 456)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form8"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help On Rules"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
