Public Class Form4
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
            "Every card has a colour and a number or symbol. A card plays on the top of the discard pile when it has the same colour, the same number or the same symbol, or when it plays on anything. The points are what a card costs the player who still holds it when a hand ends.",
            "",
            "NUMBER CARDS, two of each per colour (three with Hot Death Cards, the third Blue 7 being Montezuma's Revenge); points: the number.",
            "Red 0, Red 1, Red 2, Red 3, Red 4, Red 5, Red 6, Red 7, Red 8, Red 9",
            "Blue 0, Blue 1, Blue 2, Blue 3, Blue 4, Blue 5, Blue 6, Blue 7, Blue 8, Blue 9",
            "Green 0, Green 1, Green 2, Green 3, Green 4, Green 5, Green 6, Green 7, Green 8, Green 9",
            "Yellow 0, Yellow 1, Yellow 2, Yellow 3, Yellow 4, Yellow 5, Yellow 6, Yellow 7, Yellow 8, Yellow 9",
            "",
            "Red Reverse, Blue Reverse, Green Reverse, Yellow Reverse: two per colour, 20 points. Reverses the direction of play; with two players it skips the other one.",
            "Red Skip, Blue Skip, Green Skip, Yellow Skip: two per colour, 20 points. The next player is skipped.",
            "Red Draw Two, Blue Draw Two, Green Draw Two, Yellow Draw Two: two per colour, 20 points. The next player must draw 2.",
            "Red Double Skip, Blue Double Skip, Green Double Skip, Yellow Double Skip: one per colour (Hot Death Cards), 40 points. Skips two players (one when two play). It and a Skip play on each other.",
            "Red Reverse Skip, Blue Reverse Skip, Green Reverse Skip, Yellow Reverse Skip: one per colour (Hot Death Cards), 40 points. Reverses the direction and skips a player. It and a Reverse play on each other.",
            "Red Draw Two Spreader, Blue Draw Two Spreader, Green Draw Two Spreader, Yellow Draw Two Spreader: one per colour (Hot Death Cards), 40 points. Every other player draws 2, and its player plays again. It and a Draw Two play on each other.",
            "Red X, Blue X, Green X, Yellow X: one per colour (Dump Cards), 40 points. Its player also dumps every other card of its colour from their hand onto the discard pile.",
            "Red Change Hands, Blue Change Hands, Green Change Hands, Yellow Change Hands: one per colour (Hand Switchers), 40 points. Its player swaps hands with an opponent of their choice (a computer picks the one with the fewest cards). A target holding Fucker or Holy Defender may spend it to stop the swap.",
            "",
            "WILDS play on anything, and their player names the next colour:",
            "Wild: four, 50 points.",
            "Wild Draw 4: four, 50 points. The next player must draw 4.",
            "Wild Hot Death: one (Hot Death Cards), 100 points. The next player must draw 8.",
            "Mystery Wild: one (Hot Death Cards), 0 points. The next player must draw as many cards as the number of the card beneath it (69 on a Yellow 69). When a hand ends it costs ten times the highest card value in its holder's hand, 10 at least.",
            "Delayed Blast Draw 4: one (Hot Death Cards), 100 points. The next player is skipped, and the one after must draw 4.",
            "Harvester of Sorrows: one (Hot Death Cards), 0 points. The next player draws every card owed plus 4 at once, and is skipped.",
            "Wild ? Draw: two (Uno Launcher), 100 points. In play it does what Mystery Wild does.",
            "Wild Draw Spreader: two (Uno Launcher), 50 points. Every other player draws 1, and its player plays again.",
            "",
            "EXTRAS, one of each (Hot Death Cards), with the colour and number they play as:",
            "Deflection (Blue 2): 75 points. While you hold it, a Draw Two Spreader or Wild Draw Spreader of another player bounces back: that player draws your share and you take the turn. When a hand ends it adds the highest card value in your hand once more.",
            "Yellow 69: 69 points. It plays on a 6 or a 9 and they play on it; while you hold it, your 6s and 9s play on each other. When a hand ends your hand costs 69, whatever else it holds.",
            "Luck O The Irish (Green 4): 75 points. While you hold it, every penalty you draw is one card less.",
            "Magic Red 5 (Red 5): -5 points. It plays on anything while nothing is pending, and on a pending Wild Hot Death, whose draw it cancels.",
            "Mutual Assured Destruction (Yellow 1): 100 points. Its player and an opponent of their choice (a computer picks the one with the most cards) are both out of the hand; with No Mad On 3 Players on, it does nothing while three or fewer players are in.",
            "Aids (Green 3): 3 points. It answers anything pending. On a draw owed, the draw is shared between its player and the player of the draw card, who takes the larger half. Against a Quitter, it puts out both the Quitter's player and its own. Against Glasnost, both hands are shown. When a hand ends it infects its holder: 10 points, and 10 more for every further hand the infection is carried, until the holder wins a hand.",
            "Glasnost (Red 2): 75 points. Shows the cards of an opponent of its player's choice (a computer picks the one with the most cards) face up until they are played. A target holding Fucker, Holy Defender or Aids gets the turn to answer it instead.",
            "Montezuma's Revenge (Blue 7): -50 points. Whoever holds it when a hand ends gets the other cards of that hand back at the next deal, on top of the cards dealt.",
            "Quitter (Green 0): 100 points. The next player is out of the hand, unless they hold Fucker, Holy Defender or Aids to answer it.",
            "Fucker (Blue 0): 100 points. It answers anything pending: it reverses the direction and sends the effect back to the player who caused it. Held with Quitter when a hand ends, it costs 1000 points more.",
            "Holy Defender (Red 0): 0 points. It answers anything pending: it passes a draw owed or a Quitter on to the next player, stops Glasnost, and answered to an Aids it makes the Aids player draw all that was owed. When a hand ends it halves its holder's total.",
            "Shitter (Yellow 0): 0 points. It plays only as its holder's last card, or on a Holy Defender or Magic Red 5. When a hand ends its holder adds the highest score of that hand.",
            "Whoever holds Quitter, Fucker, Holy Defender and Shitter at once is hailed on the table as the winner; the hand goes on."}
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(256, 416)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 32)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "OK"
        '
        'Form4
        '
        Me.AcceptButton = Me.Button1
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(600, 456)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Help On Cards"
        Me.ResumeLayout(False)

    End Sub

#End Region

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
