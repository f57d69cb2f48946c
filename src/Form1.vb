' Declares the main window: the menu items, image lists, picture boxes, labels, scroll bars and
' button the designer places on it, plus the private counters, arrays and strings that hold its
' state between events. Shared Main is the entry point; it builds one Form1 and hands it to
' Application.Run, which pumps messages until that form closes. The constructor builds the
' controls through InitializeComponent, so every control field stays Nothing until that call
' returns. Dispose releases the designer's component container before the base form tears down its
' own controls and handle.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        ' The base Form constructor has to run first so that the window state exists before
        ' InitializeComponent adds controls to it.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Disposing is True only on an explicit Dispose call; on the finalizer path it is False,
        ' and managed objects such as the container must not be touched then.
        If disposing Then
            ' The container can be Nothing when no component on the form needed one, so it is
            ' checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' Runs on both paths so the base form always disposes its child controls and window
        ' handle, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any Handles clause attach to whatever object is assigned to the field;
    ''' assigning a new object moves those handlers to it, and assigning Nothing detaches them.
    ''' </summary>
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuNewGame As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSpeed As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuStdUno As System.Windows.Forms.MenuItem
    Friend WithEvents MenuRALREDORCards As System.Windows.Forms.MenuItem
    Friend WithEvents MenuStack4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuStack2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem11 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelpCards As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelpRules As System.Windows.Forms.MenuItem
    Friend WithEvents MenuAbout As System.Windows.Forms.MenuItem
    Friend WithEvents MenuDumpCards As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSort As System.Windows.Forms.MenuItem
    Friend WithEvents MenuUnoLaunch As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSwitcher As System.Windows.Forms.MenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents MenuNoMad As System.Windows.Forms.MenuItem
    Friend WithEvents GPic As System.Windows.Forms.PictureBox
    Friend WithEvents GS As System.Windows.Forms.HScrollBar
    Friend WithEvents GName As System.Windows.Forms.Label
    Friend WithEvents DName As System.Windows.Forms.Label
    Friend WithEvents DPic As System.Windows.Forms.PictureBox
    Friend WithEvents D2 As System.Windows.Forms.PictureBox
    Friend WithEvents D1 As System.Windows.Forms.PictureBox
    Friend WithEvents G5 As System.Windows.Forms.PictureBox
    Friend WithEvents G4 As System.Windows.Forms.PictureBox
    Friend WithEvents G3 As System.Windows.Forms.PictureBox
    Friend WithEvents G2 As System.Windows.Forms.PictureBox
    Friend WithEvents G1 As System.Windows.Forms.PictureBox
    Friend WithEvents GCARDS As System.Windows.Forms.Label
    Friend WithEvents J5 As System.Windows.Forms.PictureBox
    Friend WithEvents gchat As System.Windows.Forms.Label
    Friend WithEvents Dchat As System.Windows.Forms.Label
    Friend WithEvents SortpHand As System.Windows.Forms.Button
    Friend WithEvents OChat As System.Windows.Forms.Label
    Friend WithEvents Menu_Exit As System.Windows.Forms.MenuItem
    Friend WithEvents P7 As System.Windows.Forms.PictureBox
    Friend WithEvents FChat As System.Windows.Forms.Label
    Friend WithEvents DCARDS As System.Windows.Forms.Label
    Friend WithEvents DS As System.Windows.Forms.HScrollBar
    Friend WithEvents DRAW As System.Windows.Forms.PictureBox
    Friend WithEvents P5 As System.Windows.Forms.PictureBox
    Friend WithEvents P6 As System.Windows.Forms.PictureBox
    Friend WithEvents D5 As System.Windows.Forms.PictureBox
    Friend WithEvents MCARDS As System.Windows.Forms.Label
    Friend WithEvents MName As System.Windows.Forms.Label
    Friend WithEvents MS As System.Windows.Forms.HScrollBar
    Friend WithEvents MPic As System.Windows.Forms.PictureBox
    Friend WithEvents OCARDS As System.Windows.Forms.Label
    Friend WithEvents ONAME As System.Windows.Forms.Label
    Friend WithEvents jchat As System.Windows.Forms.Label
    Friend WithEvents OS As System.Windows.Forms.HScrollBar
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents OPIC As System.Windows.Forms.PictureBox
    Friend WithEvents P4 As System.Windows.Forms.PictureBox
    Friend WithEvents FCARDS As System.Windows.Forms.Label
    Friend WithEvents FNAME As System.Windows.Forms.Label
    Friend WithEvents FS As System.Windows.Forms.HScrollBar
    Friend WithEvents FPIC As System.Windows.Forms.PictureBox
    Friend WithEvents JCARDS As System.Windows.Forms.Label
    Friend WithEvents MenuScores As System.Windows.Forms.MenuItem
    Friend WithEvents JName As System.Windows.Forms.Label
    Friend WithEvents JS As System.Windows.Forms.HScrollBar
    Friend WithEvents JPic As System.Windows.Forms.PictureBox
    Friend WithEvents PName As System.Windows.Forms.Label
    Friend WithEvents PCARDS As System.Windows.Forms.Label
    Friend WithEvents PS As System.Windows.Forms.HScrollBar
    Friend WithEvents MenuCheat As System.Windows.Forms.MenuItem
    Friend WithEvents D4 As System.Windows.Forms.PictureBox
    Friend WithEvents D3 As System.Windows.Forms.PictureBox
    Friend WithEvents DISCARD As System.Windows.Forms.PictureBox
    Friend WithEvents O1 As System.Windows.Forms.PictureBox
    Friend WithEvents O2 As System.Windows.Forms.PictureBox
    Friend WithEvents O3 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents O4 As System.Windows.Forms.PictureBox
    Friend WithEvents O5 As System.Windows.Forms.PictureBox
    Friend WithEvents F1 As System.Windows.Forms.PictureBox
    Friend WithEvents DCColor As System.Windows.Forms.Label
    Friend WithEvents F2 As System.Windows.Forms.PictureBox
    Friend WithEvents F3 As System.Windows.Forms.PictureBox
    Friend WithEvents F4 As System.Windows.Forms.PictureBox
    Friend WithEvents P3 As System.Windows.Forms.PictureBox
    Friend WithEvents F5 As System.Windows.Forms.PictureBox
    Friend WithEvents J1 As System.Windows.Forms.PictureBox
    Friend WithEvents J2 As System.Windows.Forms.PictureBox
    Friend WithEvents J3 As System.Windows.Forms.PictureBox
    Friend WithEvents J4 As System.Windows.Forms.PictureBox
    Friend WithEvents M5 As System.Windows.Forms.PictureBox
    Friend WithEvents Menuspdgame As System.Windows.Forms.MenuItem
    Friend WithEvents M4 As System.Windows.Forms.PictureBox
    Friend WithEvents DirectionBox As System.Windows.Forms.PictureBox
    Friend WithEvents FlyingCard As System.Windows.Forms.PictureBox
    Friend WithEvents M3 As System.Windows.Forms.PictureBox
    Friend WithEvents P2 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuItem3 As System.Windows.Forms.MenuItem
    Friend WithEvents M2 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuSpdDD As System.Windows.Forms.MenuItem
    Friend WithEvents M1 As System.Windows.Forms.PictureBox
    Friend WithEvents P1 As System.Windows.Forms.PictureBox
    Friend WithEvents MenuSpdCD As System.Windows.Forms.MenuItem

#End Region

    ''' <summary>
    ''' Starts at zero, as do all the Integer fields below, until code assigns them.
    ''' </summary>
    Private numplayers As Integer
    ''' <summary>
    ''' VB array bounds are upper indices, so each (8) array here has nine slots, 0 through 8, and
    ''' can be indexed either from 0 or from 1 through 8.
    ''' </summary>
    Private PlayersIn(8) As Integer
    Private Scores(8) As Integer
    Private chatdelay As Integer
    Private carddelay As Integer
    Private drawdelay As Integer
    ''' <summary>
    ''' Ten rows (0 to 9) by 251 columns (0 to 250); the row bound is one larger than the nine-slot
    ''' arrays, while the column bound matches the 251-entry deck, so a single row can hold as many
    ''' values as the deck array.
    ''' </summary>
    Private hands(9, 250) As Integer
    ''' <summary>
    ''' Nine slots, 0 to 8, the same size as PlayersIn and Scores.
    ''' </summary>
    Private totalcards(8) As Integer
    Private attacker1 As Integer
    Private attacker2 As Integer
    Private attacker3 As Integer
    Private lastplayer As Integer
    Private nextplayer As Integer
    Private currentplayer As Integer
    Private skipplayer As Integer
    Private direction As Integer
    Private replay As Integer
    Private affected As Integer
    Private drawcount As Integer
    Private gamedelayer As Integer
    ''' <summary>
    ''' Nine slots, 0 to 8, the same bound as the other per-index arrays above.
    ''' </summary>
    Private revenge(8) As Integer
    ''' <summary>
    ''' 251 entries, 0 to 250; the element type DeckCards decides whether unassigned entries start
    ''' as Nothing or as a zeroed value.
    ''' </summary>
    Private deck(250) As DeckCards
    Private playername As String
    ''' <summary>
    ''' Nine String slots, all Nothing until assigned.
    ''' </summary>
    Private computers(8) As String
    Private currentcolor As Char
    ''' <summary>
    ''' Seven slots, 0 to 6, a different bound from the nine-slot arrays.
    ''' </summary>
    Private infected(6) As Integer
    Private flying As Integer
    ''' <summary>
    ''' 255 slots, 0 to 254, four more than deck.
    ''' </summary>
    Private monte(254) As Integer
    Private revsk As Integer
    Private AICounter As Integer

    ''' <summary>
    ''' Windows Forms needs a single-threaded apartment on the UI thread for COM-based features such
    ''' as the clipboard, drag and drop and the common dialogs.
    ''' </summary>
    <STAThread()> _
    Public Shared Sub Main()
        ' Blocks until the form closes, then returns and Main ends.
        Application.Run(New Form1())
    End Sub

End Class
