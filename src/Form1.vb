''' <summary>
''' Runs a single-player grid battle game on a ten-by-ten board, with the player's fleet on the
''' defend panel and the computer's hidden fleet on the attack panel. Each side's board is one
''' ArrayList that holds both ships (types 1 to 5) and shot marks (types 6 to 8), and every hit test
''' walks that list through the shared ObjGo field. PlacingObject routes mouse input: mode 1 moves
''' and drops a ship on the defend panel, and mode 2 aims and fires a shot on the attack panel. Each
''' player action that spends a turn (a shot, a research, a purchased ship) ends by calling
''' ComputersTurn, which fires back and then pays the player's gold income. The game starts when the
''' fifth player ship is placed and ends when either side's ship counter reaches zero.
''' </summary>
Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Holds the piece that the mouse handlers move and drop, in mode 1 or mode 2;
    ''' GenerateComputerSetup also uses it to hold each computer ship before adding it.
    ''' </summary>
    Private s As Obj
    ''' <summary>
    ''' Holds the mark that TakeHit creates for a computer shot before it is stored.
    ''' </summary>
    Private s2 As Obj
    ''' <summary>
    ''' Player board contents: the player's ships plus the marks left by computer shots.
    ''' </summary>
    Private ObjCollectionDefend As New ArrayList
    ''' <summary>
    ''' Computer board contents: the computer's ships plus the marks of the player's shots;
    ''' DrawObjectsAttack shows only the marks, so the ships stay hidden.
    ''' </summary>
    Private ObjCollectionAttack As New ArrayList

    ''' <summary>
    ''' Count of live player submarines and carriers; when either reaches zero, the smart torpedo or
    ''' the bomb button is disabled.
    ''' </summary>
    Private SubCount As Integer = 0
    Private CarCount As Integer = 0

    ''' <summary>
    ''' Shared loop variable for the For Each loops below. A method looping over it must not call
    ''' another that loops over it too.
    ''' </summary>
    Private ObjGo

    ''' <summary>
    ''' Count of live player ships, raised on placement and lowered on sinking; reaching 5 during
    ''' setup starts the game.
    ''' </summary>
    Private ShipCount As Integer = 0
    ''' <summary>
    ''' Count of live computer ships; starts at 5 to match the five ships that GenerateComputerSetup
    ''' places.
    ''' </summary>
    Private ShipCount2 As Integer = 5


    ''' <summary>
    ''' Starting gold. A smart torpedo costs 40, a bomb 80, a research 50 and an extra ship 200.
    ''' </summary>
    Private gold As Int64 = 200
    ''' <summary>
    ''' Gold added after every computer turn; each research raises it by 10.
    ''' </summary>
    Private gold_increase As Int64 = 0
    ''' <summary>
    ''' ComputersTurn aims at a known ship when Int(Rnd() * difficulty_level) is 0, so with 2 about
    ''' half its shots are sure hits; larger values make it miss more.
    ''' </summary>
    Private difficulty_level = 2

    ''' <summary>
    ''' Input mode: 0 idle, 1 dragging a ship over the defend panel, 2 aiming a shot over the attack
    ''' panel.
    ''' </summary>
    Private PlacingObject As Integer = 0
    ''' <summary>
    ''' Makes TakeHit do nothing before setup is complete and after either side has lost.
    ''' </summary>
    Private GameInProgress = False
    ''' <summary>
    ''' Set while a purchased ship is being placed, so dropping it charges gold and passes the turn
    ''' instead of starting the game.
    ''' </summary>
    Private BuyShip = False

    ''' <summary>
    ''' Created once in Form1_Load; anything drawn through them is wiped by the panel's next
    ''' Refresh, so every redraw paints the objects after the background.
    ''' </summary>
    Private gDefend, gAttack, gControl As Graphics


    ''' <summary>
    ''' Gets drawing surfaces for the three panels and places the computer fleet before the player
    ''' can act.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        gDefend = pnlDefend.CreateGraphics()
        gAttack = pnlAttack.CreateGraphics()
        gControl = pnlControl.CreateGraphics()

        GenerateComputerSetup()


        lblGold.Text = "Gold: " & gold
    End Sub

    ''' <summary>
    ''' Draws every computer object, ships included, unlike DrawObjectsAttack, which skips types 1
    ''' to 5; the next attack-board redraw hides the ships again.
    ''' </summary>
    Private Sub Cheater()
        For Each ObjGo In ObjCollectionAttack
            ObjGo.draw(gAttack)
        Next
    End Sub

    ''' <summary>
    ''' Draws all player ships and shot marks; callers run DrawBackgroundDefend first so the old
    ''' frame is cleared.
    ''' </summary>
    Private Sub DrawObjectsDefend()
        For Each ObjGo In ObjCollectionDefend
            ObjGo.draw(gDefend)
        Next
    End Sub

    Private Sub DrawObjectsAttack()
        For Each ObjGo In ObjCollectionAttack
            If ObjGo.type > 5 Then
                ObjGo.draw(gAttack)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refresh repaints the panel at once and wipes whatever was drawn through gDefend; this is how
    ''' the board is cleared before its objects are drawn again.
    ''' </summary>
    Private Sub DrawBackgroundDefend()
        pnlDefend.Refresh()
    End Sub
    Private Sub DrawBackgroundAttack()
        pnlAttack.Refresh()
    End Sub

    ''' <summary>
    ''' Fires the armed shot in aiming mode. The target is the cell that pnlAttack_MouseMove last
    ''' stored in s.x and s.y, not the click point itself.
    ''' </summary>
    Private Sub pnlAttack_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlAttack.MouseDown
        If PlacingObject = 2 Then
            ' A cell that already holds a mark is refused before any gold is spent.
            If CheckCordinates(s.x, s.y, s.type) = True Then

                ' A smart torpedo (7) costs 40 and a bomb (8) costs 80; a plain torpedo (6) is
                ' free. Without enough gold the weapon stays armed and the turn is not spent.
                Select Case s.type
                    Case 7
                        If gold < 40 Then
                            txtBoxMessage.Text = "Not enough gold"
                            txtBoxMessage2.Text = " "
                            Exit Sub
                        Else
                            gold = gold - 40
                        End If
                    Case 8
                        If gold < 80 Then
                            txtBoxMessage.Text = "Not enough gold"
                            txtBoxMessage2.Text = " "
                            Exit Sub
                        Else
                            gold = gold - 80
                        End If
                End Select

                ' HitYet stops a shot that hit from also running the area scan.
                Dim HitYet As Boolean = False
                'Attacks the computer and then draws a mark
                If ComputerTakeHit(s.x, s.y, s.type) = True Then
                    HitYet = True
                    s.color = Color.Red
                End If

                ' A smart torpedo that misses scans the 3x3 block around its target; a green mark
                ' reports a nearby ship without damaging it, and its message replaces the miss
                ' text.
                If ((s.type = 7) And (HitYet = False)) Then
                    If scanarea(s.x, s.y) Then
                        txtBoxMessage.Text = "Smart torpedo detected ship"
                        s.color = Color.LimeGreen
                    End If
                End If

                ' The mark joins the computer's list so CheckCordinates refuses this cell later
                ' and DrawObjectsAttack shows it.
                ObjCollectionAttack.Add(s)
                s.Dispose()

                s = Nothing
                PlacingObject = 0
                DrawBackgroundAttack()
                DrawObjectsAttack()


                ' Every completed shot hands the turn to the computer.
                ComputersTurn()

                ' Arms a plain torpedo again so the player can keep aiming; a special weapon must
                ' be chosen again for each turn it is used.
                s = New torpedo_mark(0, 0, 1, 1, Color.White, 6)
                PlacingObject = 2
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reports whether any computer ship covers a cell in the 3x3 block centred on (xx, yy), using
    ''' the same row and column span test as ComputerTakeHit; off-board cells such as x = -1 match
    ''' nothing. Example: a ship at x=2, y=5 with widthz 3 covers x 2 to 4; a miss at (5,4) scans
    ''' (4,5), where 2 &lt; 4 and 2+3 = 5 &gt; 4, so the result is True.
    ''' </summary>
    Function scanarea(ByVal xx As Integer, ByVal yy As Integer) As Boolean
        Dim found As Boolean = False
        For y As Long = (yy - 1) To (yy + 1)
            For x As Long = (xx - 1) To (xx + 1)
                For Each ObjGo In ObjCollectionAttack
                    If (((ObjGo.type > 0) And (ObjGo.type < 6)) And (found = False)) Then
                        If ObjGo.y = y Then
                            If ObjGo.x = x Then found = True
                            If ((ObjGo.x) < x) Then
                                If (((ObjGo.x) + (ObjGo.widthz)) > x) Then found = True
                            End If
                        End If
                        If ObjGo.x = x Then
                            If ObjGo.y = y Then found = True
                            If ((ObjGo.y) < y) Then
                                If (((ObjGo.y) + (ObjGo.heightz)) > y) Then found = True
                            End If
                        End If
                    End If
                    If found = True Then Return True
                Next
            Next
        Next
        Return False

    End Function

    ''' <summary>
    ''' Places the five computer ships in order (carrier 5, battleship 4, cruiser 3, submarine 3,
    ''' destroyer 2), drawing a random cell and orientation for each until CheckComputerOverlap
    ''' accepts one.
    ''' </summary>
    Public Sub GenerateComputerSetup()

        Dim x As Integer
        Dim y As Integer
        Dim rotate As Integer
        Dim width As Integer
        Dim height As Integer

        'This randomizes the computer's start
        Randomize()

        'Computer's carrier
        Do
            ' Int(Rnd() * 10) gives a cell index from 0 to 9; rotate is 0 or 1, where 1 gives a 5
            ' by 1 footprint and 0 gives 1 by 5.
            y = Int(Rnd() * 10)
            x = Int(Rnd() * 10)
            rotate = Int(Rnd() * 2)
            If (rotate = 1) Then
                width = 5
                height = 1
            Else
                width = 1
                height = 5
            End If
        Loop Until (CheckComputerOverlap(y, x, width, height) = True)

        ' The Ship arguments repeat the coordinates and footprint that were just tested, so the
        ' stored ship sits where the overlap check passed.
        If (rotate <> 0) Then
            s = New Ship(y, x, 5, 1, Color.Yellow, 1, 1)
        Else
            s = New Ship(y, x, 1, 5, Color.Yellow, 1, 0)
        End If
        ' Each ship is added before the next loop runs, so every later ship is tested against it.
        ObjCollectionAttack.Add(s)
        s.Dispose()


        'Computer's battleship
        Do
            y = Int(Rnd() * 10)
            x = Int(Rnd() * 10)
            rotate = Int(Rnd() * 2)
            If (rotate = 1) Then
                width = 4
                height = 1
            Else
                width = 1
                height = 4
            End If
        Loop Until (CheckComputerOverlap(y, x, width, height) = True)

        If (rotate <> 0) Then
            s = New Ship(y, x, 4, 1, Color.DarkOrange, 2, 1)
        Else
            s = New Ship(y, x, 1, 4, Color.DarkOrange, 2, 0)
        End If
        ObjCollectionAttack.Add(s)
        s.Dispose()


        'Computer's cruiser
        Do
            y = Int(Rnd() * 10)
            x = Int(Rnd() * 10)
            rotate = Int(Rnd() * 2)
            If (rotate = 1) Then
                width = 3
                height = 1
            Else
                width = 1
                height = 3
            End If
        Loop Until (CheckComputerOverlap(y, x, width, height) = True)

        If (rotate <> 0) Then
            s = New Ship(y, x, 3, 1, Color.Magenta, 3, 1)
        Else
            s = New Ship(y, x, 1, 3, Color.Magenta, 3, 0)
        End If
        ObjCollectionAttack.Add(s)
        s.Dispose()


        'Computer's submarine
        Do
            y = Int(Rnd() * 10)
            x = Int(Rnd() * 10)
            rotate = Int(Rnd() * 2)
            If (rotate = 1) Then
                width = 3
                height = 1
            Else
                width = 1
                height = 3
            End If
        Loop Until (CheckComputerOverlap(y, x, width, height) = True)

        If (rotate <> 0) Then
            s = New Ship(y, x, 3, 1, Color.LimeGreen, 4, 1)
        Else
            s = New Ship(y, x, 1, 3, Color.LimeGreen, 4, 0)
        End If
        ObjCollectionAttack.Add(s)
        s.Dispose()


        'Computer's destroyer
        Do
            y = Int(Rnd() * 10)
            x = Int(Rnd() * 10)
            rotate = Int(Rnd() * 2)
            If (rotate = 1) Then
                width = 2
                height = 1
            Else
                width = 1
                height = 2
            End If
        Loop Until (CheckComputerOverlap(y, x, width, height) = True)

        If (rotate <> 0) Then
            s = New Ship(y, x, 2, 1, Color.DeepSkyBlue, 5, 1)
        Else
            s = New Ship(y, x, 1, 2, Color.DeepSkyBlue, 5, 0)
        End If
        ObjCollectionAttack.Add(s)
        s.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the player's shot at (x, y) to the computer fleet. A ship is hit when the cell is in
    ''' its row and within x to x+widthz-1, or in its column and within y to y+heightz-1. Example: a
    ''' ship at (3,6) with heightz 4 covers y 6 to 9 in column 3, so (3,8) hits because 6 &lt; 8 and
    ''' 6+4 = 10 &gt; 8.
    ''' </summary>
    Public Function ComputerTakeHit(ByVal x As Integer, ByVal y As Integer, ByVal attack_type As Integer) As Boolean
        Dim hit As Boolean = False
        For Each ObjGo In ObjCollectionAttack
            If (((ObjGo.type > 0) And (ObjGo.type < 6)) And (hit = False)) Then
                If ObjGo.y = y Then
                    If ObjGo.x = x Then
                        hit = True
                    Else
                        If ((ObjGo.x) < x) Then
                            If (((ObjGo.x) + (ObjGo.widthz)) > x) Then
                                hit = True
                            End If
                        End If
                    End If
                End If
                If ObjGo.x = x Then
                    If ObjGo.y = y Then
                        hit = True
                    Else
                        If ((ObjGo.y) < y) Then
                            If (((ObjGo.y) + (ObjGo.heightz)) > y) Then
                                hit = True
                            End If
                        End If
                    End If
                End If
            End If
            ' Only a hit ship gets here; each hit costs one Life, and a bomb (type 8) empties Life
            ' outright.
            If hit = True Then
                ObjGo.Life = ObjGo.Life - 1
                If attack_type = 8 Then
                    ObjGo.Life = 0
                End If
                txtBoxMessage.Text = "Computers " & ObjGo.FullName & " was hit"
                If ObjGo.Life = 0 Then
                    txtBoxMessage.Text = "Computers " & ObjGo.FullName & " was destroyed"
                    ' The list changes inside the For Each; this works only because the Return
                    ' below leaves before the enumerator moves on.
                    ObjCollectionAttack.Remove(ObjGo)
                    ObjGo.Dispose()
                    ShipCount2 = ShipCount2 - 1
                    ' When the last computer ship sinks, all three panels are disabled, so no more
                    ' shots or turns can happen.
                    If ShipCount2 = 0 Then
                        pnlDefend.Enabled = False
                        pnlAttack.Enabled = False
                        pnlControl.Enabled = False
                        txtBoxMessage.Text = "Game Over"
                        txtBoxMessage2.Text = "You Win"
                        GameInProgress = False
                    End If
                End If
                Return True
            End If
        Next
        ' Reached only when no ship matched; pnlAttack_MouseDown may replace this text with a scan
        ' result.
        txtBoxMessage.Text = "You Missed"
        Return False
    End Function

    ''' <summary>
    ''' Returns True when a wid by hei footprint at (x, y) stays on the board and is clear of every
    ''' computer ship. Two ships are clear when their spans do not meet on x or do not meet on y,
    ''' and equal start coordinates leave that axis not clear. Example: another ship at x=1 with
    ''' widthz 4 spans 1 to 4; a new ship at x=5 is clear on x because 4 &lt; 5, but at x=4 it is
    ''' not.
    ''' </summary>
    Public Function CheckComputerOverlap(ByVal x As Integer, ByVal y As Integer, ByVal wid As Integer, ByVal hei As Integer) As Boolean
        Dim allow As Boolean = True
        Dim other

        For Each other In ObjCollectionAttack
            ' Shot marks are ignored here, and none exist yet while GenerateComputerSetup calls
            ' this at load.
            If ((other.type > 0) And (other.type < 6)) Then
                Dim clearX As Boolean = False
                Dim clearY As Boolean = False

                If other.x < x Then
                    If ((other.x + other.widthz) - 1) < x Then
                        clearX = True
                    End If
                ElseIf other.x > x Then
                    If ((x + wid) - 1) < other.x Then
                        clearX = True
                    End If
                End If


                If other.y < y Then
                    If ((other.y + other.heightz) - 1) < y Then
                        clearY = True
                    End If
                ElseIf other.y > y Then
                    If ((y + hei) - 1) < other.y Then
                        clearY = True
                    End If
                End If


                If (clearX = False And clearY = False) Then
                    allow = False
                End If
            End If
        Next

        ' The last cell, x+wid-1, must be 9 or less; x=6 with wid 5 gives 11 > 10 and is refused.
        If (x + wid > 10) Or (y + hei > 10) Then
            allow = False
        End If

        If allow = True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Applies a computer shot at (x, y) to the player's fleet, stores a mark there (red on a hit,
    ''' white on a miss) and redraws the defend board. Returns False without storing anything when
    ''' the game is not in progress.
    ''' </summary>
    Public Function TakeHit(ByVal x As Integer, ByVal y As Integer, ByVal attack_type As Integer) As Boolean
        If GameInProgress = False Then Return False

        'Checks the coordinantes for the attacker
        Dim hit As Boolean = False
        For Each ObjGo In ObjCollectionDefend
            If (((ObjGo.type > 0) And (ObjGo.type < 6)) And (hit = False)) Then
                If ObjGo.y = y Then
                    If ObjGo.x = x Then
                        hit = True
                    Else
                        If ((ObjGo.x) < x) Then
                            If (((ObjGo.x) + (ObjGo.widthz)) > x) Then
                                hit = True
                            End If
                        End If
                    End If
                End If
                If ObjGo.x = x Then
                    If ObjGo.y = y Then
                        hit = True
                    Else
                        If ((ObjGo.y) < y) Then
                            If (((ObjGo.y) + (ObjGo.heightz)) > y) Then
                                hit = True
                            End If
                        End If
                    End If
                End If
            End If

            ' A new mark is made on every pass; only the one from the hitting pass, or from the
            ' final pass, is kept.
            s2 = New torpedo_mark(x, y, 1, 1, Color.White, 6)
            If hit = True Then
                s2.color = Color.Red

                ObjGo.Life = ObjGo.Life - 1
                If attack_type = 8 Then
                    ObjGo.Life = 0
                End If
                txtBoxMessage2.Text = "Your " & ObjGo.FullName & " was hit"
                If ObjGo.Life = 0 Then
                    txtBoxMessage2.Text = "Your " & ObjGo.FullName & " was destroyed"
                    ObjCollectionDefend.Remove(ObjGo)

                    ' Losing the last carrier or submarine disables the bomb or the smart torpedo,
                    ' matching how placing those ship types enabled them.
                    If ObjGo.type = 1 Then
                        CarCount = CarCount - 1
                    End If
                    If ObjGo.type = 4 Then
                        SubCount = SubCount - 1
                    End If

                    If SubCount = 0 Then
                        lblGun2.Enabled = False
                    End If
                    If CarCount = 0 Then
                        lblGun3.Enabled = False
                    End If

                    ObjGo.Dispose()
                    ShipCount = ShipCount - 1
                    ' Sinking the last player ship ends the game as a loss.
                    If ShipCount = 0 Then
                        pnlDefend.Enabled = False
                        pnlAttack.Enabled = False
                        pnlControl.Enabled = False
                        txtBoxMessage.Text = "Game Over"
                        txtBoxMessage2.Text = "You lose"
                        GameInProgress = False
                    End If
                End If
                ' Adding the mark and returning at once keeps the For Each from going on over the
                ' changed list.
                ObjCollectionDefend.Add(s2)
                s2.Dispose()
                DrawBackgroundDefend()
                DrawObjectsDefend()
                Return True
            End If
        Next
        ' No ship matched, so the white miss mark from the final pass is stored.
        ObjCollectionDefend.Add(s2)
        s2.Dispose()
        DrawBackgroundDefend()
        DrawObjectsDefend()
        txtBoxMessage2.Text = "Computer Missed"
        Return False
    End Function

    ''' <summary>
    ''' Plays the computer's shot, then pays the player's income. With odds of about 1 in
    ''' difficulty_level it loops until it draws an untargeted cell on a player ship, giving a sure
    ''' hit; otherwise it loops until any untargeted cell comes up. Always returns True.
    ''' </summary>
    Public Function ComputersTurn()
        Dim x As Integer
        Dim y As Integer
        Dim hit As Boolean = False
        Dim attack_type As Integer = 6
        Dim random As Integer

        random = Int(Rnd() * difficulty_level)
        If random = 0 Then
            Do
                ' Same span test as TakeHit, used here only to choose a cell; no damage is done
                ' until TakeHit runs.
                y = Int(Rnd() * 10)
                x = Int(Rnd() * 10)
                hit = False
                For Each ObjGo In ObjCollectionDefend
                    If (((ObjGo.type > 0) And (ObjGo.type < 6)) And (hit = False)) Then
                        If ObjGo.y = y Then
                            If ObjGo.x = x Then
                                hit = True
                            Else
                                If ((ObjGo.x) < x) Then
                                    If (((ObjGo.x) + (ObjGo.widthz)) > x) Then
                                        hit = True
                                    End If
                                End If
                            End If
                        End If
                        If ObjGo.x = x Then
                            If ObjGo.y = y Then
                                hit = True
                            Else
                                If ((ObjGo.y) < y) Then
                                    If (((ObjGo.y) + (ObjGo.heightz)) > y) Then
                                        hit = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Loop Until (ComputerCheckCordinates(x, y, 6) = True) And (hit = True)
        Else
            Do
                y = Int(Rnd() * 10)
                x = Int(Rnd() * 10)
            Loop Until ComputerCheckCordinates(x, y, 6) = True
        End If

        ' attack_type stays 6, so the computer fires only plain torpedoes.
        TakeHit(x, y, attack_type)
        ' Income arrives once per computer turn, so each turn the player spends also pays out
        ' gold_increase.
        gold = gold + gold_increase
        lblGold.Text = "Gold: " & gold
        Return True
    End Function

    ''' <summary>
    ''' True when no mark (type above 5) sits exactly on (x, y) on the player's board, so the
    ''' computer does not fire at the same cell twice.
    ''' </summary>
    Public Function ComputerCheckCordinates(ByVal x As Integer, ByVal y As Integer, ByVal attack_type As Integer) As Boolean
        For Each ObjGo In ObjCollectionDefend
            If (((ObjGo.type > 5) And (ObjGo.x = x) And (ObjGo.y = y))) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Same test for the player's shots on the computer board, with a message posted when the cell
    ''' is refused.
    ''' </summary>
    Public Function CheckCordinates(ByVal x As Integer, ByVal y As Integer, ByVal attack_type As Integer) As Boolean

        For Each ObjGo In ObjCollectionAttack
            If (((ObjGo.type > 5) And (ObjGo.x = x) And (ObjGo.y = y))) Then
                txtBoxMessage.Text = "Already targeted this area"
                txtBoxMessage2.Text = " "
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Turns the pointer position into a cell (30 pixels each) and pulls the ship back so its far
    ''' end stays on the board. Example: e.X = 280 gives 280 \ 30 = 9, and a ship with widthz 5
    ''' moves back to x = 5, covering 5 to 9. The ship is drawn after the board is repainted so it
    ''' shows on top.
    ''' </summary>
    Private Sub pnlDefend_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDefend.MouseMove
        If PlacingObject = 1 Then
            s.x = e.X \ 30L
            s.y = e.Y \ 30L

            If s.x > (10 - s.widthz) Then
                s.x = 10 - s.widthz
            End If
            If s.y > (10 - s.heightz) Then
                s.y = 10 - s.heightz
            End If

            DrawBackgroundDefend()
            DrawObjectsDefend()
            s.draw(gDefend)
        End If
    End Sub


    ''' <summary>
    ''' Same snapping for the aiming mark; with a 1 by 1 mark the clamp keeps x and y at 9 or less,
    ''' and the redraw leaves only the current cursor mark on screen.
    ''' </summary>
    Private Sub pnlAttack_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlAttack.MouseMove
        If PlacingObject = 2 Then
            s.x = e.X \ 30L
            s.y = e.Y \ 30L

            If ((s.x + s.widthz) > 10) Then
                s.x = 10 - s.widthz
            End If
            If ((s.y) > (10 - s.heightz)) Then
                s.y = 10 - s.heightz
            End If


            DrawBackgroundAttack()
            DrawObjectsAttack()
            s.draw(gAttack)

        End If
    End Sub


    ''' <summary>
    ''' Drops the dragged ship where pnlDefend_MouseMove last put it, but only if it overlaps
    ''' nothing already on the board; bounds need no check because MouseMove already clamped the
    ''' position.
    ''' </summary>
    Private Sub pnlDefend_Mousedown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlDefend.MouseDown
        If PlacingObject = 1 Then
            If ((s.type > 0) And (s.type < 6)) Then

                Dim allow As Boolean = True
                Dim other
                Dim clearX As Boolean
                Dim clearY As Boolean

                ' There is no type filter here, so shot marks count as obstacles too: a bought
                ' ship cannot be placed over a cell the computer has already shot.
                For Each other In ObjCollectionDefend
                    clearX = False
                    clearY = False

                    ' Two shapes are clear of each other when they are apart on x or apart on y.
                    ' Equal x leaves clearX False, so shapes starting in the same column count as
                    ' touching on x. Example: other at x=2 with widthz 3 spans 2..4, and s at x=5 is
                    ' clear because 4 < 5.
                    If other.x < s.x Then
                        If ((other.x + other.widthz) - 1) < s.x Then
                            clearX = True
                        End If
                    ElseIf other.x > s.x Then
                        If ((s.x + s.widthz) - 1) < other.x Then
                            clearX = True
                        End If
                    End If


                    If other.y < s.y Then
                        If ((other.y + other.heightz) - 1) < s.y Then
                            clearY = True
                        End If
                    ElseIf other.y > s.y Then
                        If ((s.y + s.heightz) - 1) < other.y Then
                            clearY = True
                        End If
                    End If


                    If (clearX = False And clearY = False) Then
                        allow = False
                    End If
                Next

                'This is if it is allowed
                If allow = True Then
                    ' Hides both orientation buttons so each ship type is placed once during
                    ' setup; carriers and submarines also enable the bomb and the smart torpedo.
                    Select Case s.type
                        Case 1
                            bCarW.Visible = False
                            bCarL.Visible = False
                            CarCount += 1
                            lblGun3.Enabled = True
                        Case 2
                            bBatW.Visible = False
                            bBatL.Visible = False
                        Case 3
                            bCruW.Visible = False
                            bCruL.Visible = False
                        Case 4
                            bSubW.Visible = False
                            bSubL.Visible = False
                            SubCount += 1
                            lblGun2.Enabled = True
                        Case 5
                            bDesW.Visible = False
                            bDesL.Visible = False
                    End Select
                    ObjCollectionDefend.Add(s)
                    ' ShipCount goes up before the start check below, so the fifth drop starts the
                    ' game.
                    ShipCount += 1
                    s.Dispose()
                    s = Nothing
                    PlacingObject = 0

                    ' GameInProgress tells setup apart from a later purchase that brings the fleet
                    ' back to five; a purchase charges 200 and gives the computer its turn.
                    If (ShipCount = 5) And (GameInProgress = False) Then
                        GameInProgress = True
                        pnlAttack.Visible = True
                        pnlControl.Visible = True
                        lblGun1.Visible = True
                        lblGun2.Visible = True
                        lblGun3.Visible = True
                        lblBuyShip.Visible = True
                        lblGold.Visible = True
                        lblSelectShips.Visible = False
                    ElseIf BuyShip = True Then
                        ' Charged only now, after the ship has been placed; lblBuyShip_Click only
                        ' checked the balance.
                        gold -= 200
                        txtBoxMessage.Text = "Ship purchased"
                        Me.DoneBuyingShip()
                        ComputersTurn()
                    End If

                    DrawBackgroundDefend()
                    DrawObjectsDefend()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drops any piece not yet placed and starts mode 1 with a new ship at the origin; each W and L
    ''' button pair builds the same ship type in its two orientations, and the handlers below repeat
    ''' this for every type.
    ''' </summary>
    Private Sub bCarW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCarW.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 5, 1, Color.Yellow, 1, 1)
        PlacingObject = 1
    End Sub

    Private Sub bCarL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCarL.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 1, 5, Color.Yellow, 1, 0)
        PlacingObject = 1
    End Sub

    Private Sub bBatW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBatW.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 4, 1, Color.DarkOrange, 2, 1)
        PlacingObject = 1
    End Sub

    Private Sub bBatL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBatL.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 1, 4, Color.DarkOrange, 2, 0)
        PlacingObject = 1
    End Sub

    Private Sub bCruW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCruW.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 3, 1, Color.Magenta, 3, 1)
        PlacingObject = 1
    End Sub

    Private Sub bCruL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bCruL.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 1, 3, Color.Magenta, 3, 0)
        PlacingObject = 1
    End Sub

    Private Sub bSubW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSubW.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 3, 1, Color.LimeGreen, 4, 1)
        PlacingObject = 1
    End Sub

    Private Sub bSubL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bSubL.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 1, 3, Color.LimeGreen, 4, 0)
        PlacingObject = 1
    End Sub

    Private Sub bDesW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDesW.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 2, 1, Color.DeepSkyBlue, 5, 1)
        PlacingObject = 1
    End Sub

    Private Sub bDesL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bDesL.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New Ship(0, 0, 1, 2, Color.DeepSkyBlue, 5, 0)
        PlacingObject = 1
    End Sub

    ''' <summary>
    ''' Starts aiming mode with a plain torpedo mark; the next two handlers do the same with a smart
    ''' torpedo (7) and a bomb (8).
    ''' </summary>
    Private Sub lblGun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGun1.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New torpedo_mark(0, 0, 1, 1, Color.White, 6)
        PlacingObject = 2
    End Sub

    Private Sub lblGun2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGun2.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New smartTorpedo_mark(0, 0, 1, 1, Color.White, 7)
        PlacingObject = 2
    End Sub

    Private Sub lblGun3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGun3.Click
        If Not s Is Nothing Then
            s.Dispose()
        End If
        s = New bomb_mark(0, 0, 1, 1, Color.White, 8)
        PlacingObject = 2
    End Sub

    ''' <summary>
    ''' Gold is only checked here; the 200 is taken when the bought ship is placed, so cancelling
    ''' costs nothing. All ten ship buttons come back, so any type may be bought again.
    ''' </summary>
    Private Sub lblBuyShip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyShip.Click
        'Allow the player to pick out a new ship
        If gold < 200 Then
            txtBoxMessage.Text = "Not enough gold"
            txtBoxMessage2.Text = " "
        Else
            ' Clearing the mode disarms any aimed weapon, and hiding the attack and control panels
            ' keeps shots and other actions out of the purchase.
            PlacingObject = 0
            pnlAttack.Visible = False
            pnlControl.Visible = False
            bCarW.Visible = True
            bCarL.Visible = True
            bBatW.Visible = True
            bBatL.Visible = True
            bCruW.Visible = True
            bCruL.Visible = True
            bSubW.Visible = True
            bSubL.Visible = True
            bDesW.Visible = True
            bDesL.Visible = True
            lblCancelShip.Visible = True

            BuyShip = True
        End If
    End Sub

    Private Sub lblCancelShip_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCancelShip.Click
        Me.DoneBuyingShip()
    End Sub

    ''' <summary>
    ''' Used by both the cancel button and a finished purchase: hides the ship buttons again and
    ''' brings back the game panels.
    ''' </summary>
    Private Sub DoneBuyingShip()
        bCarW.Visible = False
        bCarL.Visible = False
        bBatW.Visible = False
        bBatL.Visible = False
        bCruW.Visible = False
        bCruL.Visible = False
        bSubW.Visible = False
        bSubL.Visible = False
        bDesW.Visible = False
        bDesL.Visible = False
        lblCancelShip.Visible = False
        pnlAttack.Visible = True
        pnlControl.Visible = True

        ' Drops a ship that was picked but not placed, so cancelling leaves nothing to place.
        PlacingObject = 0
        BuyShip = False
    End Sub


    ''' <summary>
    ''' Each hover handler highlights its label and shows a description and one picture in the info
    ''' area; the leave handlers below set the text back to white.
    ''' </summary>
    Private Sub lblGun1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun1.MouseEnter
        lblGun1.ForeColor = Color.Yellow
        txtInfo.Text = "Damages a ship upon impact."
        PicTorp.Visible = True
        PicSmart.Visible = False
        PicBomb.Visible = False
        PicShip.Visible = False
        PicResearch.Visible = False
    End Sub

    Private Sub lblGun2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun2.MouseEnter
        lblGun2.ForeColor = Color.Yellow
        txtInfo.Text = "Damages a ship upon impact or else scans the surrounding area for ships."
        PicTorp.Visible = False
        PicSmart.Visible = True
        PicBomb.Visible = False
        PicShip.Visible = False
        PicResearch.Visible = False
    End Sub

    Private Sub lblGun3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun3.MouseEnter
        lblGun3.ForeColor = Color.Yellow
        txtInfo.Text = "Sinks an entire ship upon impact."
        PicTorp.Visible = False
        PicSmart.Visible = False
        PicBomb.Visible = True
        PicShip.Visible = False
        PicResearch.Visible = False
    End Sub

    Private Sub lblBuyShip_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyShip.MouseEnter
        lblBuyShip.ForeColor = Color.Yellow
        txtInfo.Text = "Adds an ship of your choosing to your fleet."
        PicTorp.Visible = False
        PicSmart.Visible = False
        PicBomb.Visible = False
        PicShip.Visible = True
        PicResearch.Visible = False
    End Sub
    Private Sub lblCancelShip_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCancelShip.MouseEnter
        lblCancelShip.ForeColor = Color.Yellow
    End Sub
    Private Sub lblResearch_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResearch.MouseEnter
        lblResearch.ForeColor = Color.Yellow
        txtInfo.Text = "Reseaches submarine technologies.  Increases gold flow by 10."
        PicTorp.Visible = False
        PicSmart.Visible = False
        PicBomb.Visible = False
        PicShip.Visible = False
        PicResearch.Visible = True
    End Sub

    Private Sub lblGun1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun1.MouseLeave
        lblGun1.ForeColor = Color.White
    End Sub
    Private Sub lblGun2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun2.MouseLeave
        lblGun2.ForeColor = Color.White
    End Sub
    Private Sub lblGun3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGun3.MouseLeave
        lblGun3.ForeColor = Color.White
    End Sub
    Private Sub lblBuyShip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBuyShip.MouseLeave
        lblBuyShip.ForeColor = Color.White
    End Sub
    Private Sub lblCancelShip_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCancelShip.MouseLeave
        lblCancelShip.ForeColor = Color.White
    End Sub
    Private Sub lblResearch_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblResearch.MouseLeave
        lblResearch.ForeColor = Color.White
    End Sub

    ''' <summary>
    ''' Repaints the board without the aiming mark once the pointer leaves.
    ''' </summary>
    Private Sub pnlAttack_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlAttack.MouseLeave
        If PlacingObject = 2 Then
            DrawBackgroundAttack()
            DrawObjectsAttack()
        End If
    End Sub

    Private Sub pnlDefend_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles pnlDefend.MouseLeave
        If PlacingObject = 1 Then
            DrawBackgroundDefend()
            DrawObjectsDefend()
        End If
    End Sub

    ''' <summary>
    ''' End stops the application at once.
    ''' </summary>
    Private Sub lblExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        End
    End Sub

    ''' <summary>
    ''' Redraws both boards, since the panels do not keep what was drawn through CreateGraphics.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        Me.DrawBackgroundDefend()
        Me.DrawObjectsDefend()
        Me.DrawBackgroundAttack()
        Me.DrawObjectsAttack()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ComputersTurn()
    End Sub

    ''' <summary>
    ''' Shows the computer's hidden ships until the next attack-board redraw clears them.
    ''' </summary>
    Private Sub Cheat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cheat.Click
        Cheater()
    End Sub

    ''' <summary>
    ''' Research costs 50 gold and a turn, and adds 10 to the income paid after each computer turn.
    ''' Example: after two researches gold_increase is 20, so each later computer turn adds 20 gold.
    ''' </summary>
    Private Sub lblResearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblResearch.Click
        If gold < 50 Then
            txtBoxMessage.Text = "Not enough gold"
            txtBoxMessage2.Text = " "
        Else
            gold -= 50
            gold_increase += 10

            txtBoxMessage.Text = "Researched. Gold flow at " & gold_increase
            Me.ComputersTurn()
        End If
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        End
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        MsgBox("Posted Online")
    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        MsgBox("Ship Attack Single Player - By Alex Example (See Multiplayer Mode - By Team Blue Gull) Copyright 2004")
    End Sub

End Class
