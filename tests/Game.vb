<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the program's main window and drives it through its own members, which are Private, by
''' reflection. A timer answers the dialogs that the game opens: each with the first queued answer
''' that takes it, or else with its OK (or Yes, or first) button.
''' </summary>
Public Class Game
    Implements IDisposable

    Private Const Members As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    Public ReadOnly Main As New cybeTor.Form1
    ''' <summary>Every dialog answered, as its class, caption and message.</summary>
    Public ReadOnly Seen As New List(Of String)
    Public ReadOnly Answers As New List(Of Func(Of Form, Boolean))
    ''' <summary>The seats' card counts as last seen before the first discard was turned: the deal.</summary>
    Public Dealt() As Integer
    ''' <summary>Runs on every tick of the timer, while a dialog is open or the game pauses.</summary>
    Public Watch As Action
    Private ReadOnly ticker As New Timer With {.Interval = 1}

    Public Sub New()
        Main.Show()
        Item("chatdelay") = 0
        Item("drawdelay") = 0
        Item("gamedelayer") = 0
        AddHandler ticker.Tick, AddressOf Tick
        ticker.Start()
    End Sub

    ''' <summary>A field of Form1, or one of its controls (a WithEvents property).</summary>
    Default Public Property Item(ByVal name As String) As Object
        Get
            Dim field = GetType(cybeTor.Form1).GetField(name, Members)
            If field Is Nothing Then Return GetType(cybeTor.Form1).GetProperty(name, Members).GetValue(Main)
            Return field.GetValue(Main)
        End Get
        Set(ByVal value As Object)
            GetType(cybeTor.Form1).GetField(name, Members).SetValue(Main, value)
        End Set
    End Property

    Public Function Run(ByVal name As String, ByVal ParamArray args() As Object) As Object
        Try
            Return GetType(cybeTor.Form1).GetMethod(name, Members).Invoke(Main, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>Raises a control's or menu item's handler, as a click on it does.</summary>
    Public Sub Click(ByVal handler As String)
        Run(handler, Main, EventArgs.Empty)
    End Sub

    Public ReadOnly Property Hands As Integer(,)
        Get
            Return Item("hands")
        End Get
    End Property
    Public ReadOnly Property Count As Integer()
        Get
            Return Item("totalcards")
        End Get
    End Property
    Public ReadOnly Property Seated As Integer()
        Get
            Return Item("PlayersIn")
        End Get
    End Property
    Public ReadOnly Property Deck As cybeTor.Form1.DeckCards()
        Get
            Return Item("deck")
        End Get
    End Property

    ''' <summary>The cards of one row of hands: a seat, 7 the discard pile or 8 the draw pile.</summary>
    Public Function Row(ByVal r As Integer) As Integer()
        Return Enumerable.Range(0, Count(r)).Select(Function(i) Hands(r, i)).ToArray()
    End Function

    ''' <summary>
    ''' Lays out a hand in play: the seats given (Nothing for an empty seat), top on the discard pile,
    ''' pile as the draw pile (its last card drawn first), the colour of top, and the player to move.
    ''' </summary>
    Public Sub Table(ByVal top As Integer, ByVal pile() As Integer, ByVal ParamArray seats()() As Integer)
        For r = 0 To 8
            Fill(r, New Integer() {})
        Next
        For s = 0 To 6
            Seated(s) = If(s < seats.Length AndAlso seats(s) IsNot Nothing, 2, 0)
            If Seated(s) = 2 Then Fill(s, seats(s))
        Next
        Fill(7, {top})
        Fill(8, pile)
        Item("currentcolor") = CChar(Strings.Left(Deck(top).cColor, 1))
        Item("currentplayer") = 0
        Item("lastplayer") = 0
        Item("nextplayer") = 0
        For Each name In {"direction", "skipplayer", "replay", "affected", "drawcount", "revsk"}
            Item(name) = 0
        Next
    End Sub

    Public Sub Fill(ByVal r As Integer, ByVal cards() As Integer)
        For i = 0 To 250
            Hands(r, i) = If(i < cards.Length, cards(i), -1)
        Next
        Count(r) = cards.Length
    End Sub

    ''' <summary>Gives every image of ImageList2 its own colour, so that Face tells which one a box shows.</summary>
    Public Sub MarkFaces()
        Dim list As ImageList = Item("ImageList2")
        list.ColorDepth = ColorDepth.Depth24Bit
        list.Images.Clear()
        For id = 0 To 196
            Dim face As New Bitmap(64, 88)
            Using paint = Graphics.FromImage(face)
                paint.Clear(Color.FromArgb(id, 0, 99))
            End Using
            list.Images.Add(face)
        Next
    End Sub

    Public Function Face(ByVal box As String) As Integer
        Return CType(CType(Item(box), PictureBox).Image, Bitmap).GetPixel(9, 9).R
    End Function

    ''' <summary>Queues an answer for the next dialog of that class (Form6, MessageBoxForm, or Form for an InputBox).</summary>
    Public Sub Answer(ByVal dialog As String, ByVal act As Action(Of Form))
        Answers.Add(Function(f As Form)
                        If f.GetType().Name <> dialog Then Return False
                        act(f)
                        Return True
                    End Function)
    End Sub

    Public Sub Type(ByVal text As String)
        Answer("Form", Sub(f)
                           f.Controls.OfType(Of TextBox)().First().Text = text
                           Press(f, "OK")
                       End Sub)
    End Sub

    Public Sub Pick(ByVal number As Integer)
        Answer("Form6", Sub(f)
                            CType(f.Controls("HScrollBar1"), HScrollBar).Value = number
                            Press(f, "OK")
                        End Sub)
    End Sub

    Public Sub Choose(ByVal name As String)
        Answer("Form3", Sub(f)
                            CType(f.Controls("ListBox1"), ListBox).SelectedItem = name
                            CType(f.Controls("Button1"), Button).PerformClick()
                        End Sub)
    End Sub

    Public Sub Reply(ByVal dialog As String, ByVal button As String)
        Answer(dialog, Sub(f) Press(f, button))
    End Sub

    Public Shared Sub Press(ByVal f As Form, ByVal text As String)
        f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        If Watch IsNot Nothing Then Watch()
        If Count(7) = 0 AndAlso Count.Take(7).Any(Function(n) n > 0) Then Dealt = Count.Take(7).ToArray()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f Is Main OrElse Not f.Visible Then Continue For
            Dim message = f.GetType().GetField("msgbox_text", Members)
            Seen.Add(f.GetType().Name & "|" & f.Text & "|" & If(message Is Nothing, "", message.GetValue(f)))
            Dim taken = Answers.FirstOrDefault(Function(a) a(f))
            If taken IsNot Nothing Then
                Answers.Remove(taken)
            Else
                Dim buttons = f.Controls.OfType(Of Button)()
                Dim ok = buttons.FirstOrDefault(Function(b) b.Text = "OK" OrElse b.Text = "Yes")
                If ok Is Nothing Then ok = buttons.First()
                ok.PerformClick()
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ticker.Stop()
        ticker.Dispose()
        If Not Main.IsDisposed Then Main.Close()
        Main.Dispose()
    End Sub
End Class
