''' <summary>One test for each job of shared/jobs.md but the menu, played as the player plays it.</summary>
Public Class JobTests

    ''' <summary>
    ''' Checks the state right after Load. The player's list is empty, all ten ship buttons show,
    ''' the computer's list holds its five ships, the attack grid is hidden and gold starts at 200.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheEmptyGridShipButtonsAndTheHiddenComputerFleet()
        Using g As New Game()
            Dim f = g.F
            Assert.Empty(g.Defend)
            Assert.All({f.bCarW, f.bCarL, f.bBatW, f.bBatL, f.bCruW, f.bCruL, f.bSubW, f.bSubL, f.bDesW, f.bDesL}, Sub(b) Assert.True(b.Visible))
            Assert.True(f.lblSelectShips.Visible)
            Assert.Equal("Select Your Ship Layout Above", f.lblSelectShips.Text)
            ' The computer's list is compared as an ordered sequence. It must hold exactly five
            ' entries, of types 1 to 5 in that order, and no marks yet.
            Assert.Equal({1, 2, 3, 4, 5}, g.Attack.Cast(Of Object).Select(Function(o) CInt(o.type)))
            Assert.False(f.pnlAttack.Visible)
            Assert.Equal("Gold: 200", f.lblGold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LayingOutTheFleetKeepsShipsOnTheGridRefusesOverlapsAndOpensTheAttack()
        Using g As New Game()
            Dim f = g.F
            f.bCarW.PerformClick()
            ' Pixel (299, 95) lies in cell (9, 3), since 299 \ 30 = 9 and 95 \ 30 = 3. A carrier
            ' laid across from column 9 would leave the grid, so the test expects it pulled back
            ' to start at column 5.
            Game.Raise(f.pnlDefend, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 299, 95, 0))
            ' The hover alone must already draw the pulled-back carrier in yellow. The pixel is
            ' one in from the left edge of cell (5, 3), the carrier's first cell.
            Assert.Equal(Color.Yellow.ToArgb(), Game.Pixel(f.pnlDefend, 5 * 30 + 1, 3 * 30 + 15).ToArgb())
            Game.Raise(f.pnlDefend, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 299, 95, 0))
            ' The carrier still covers (9, 3) and starts at column 5, so it was moved rather than
            ' refused.
            Dim carrier = Game.ShipAt(g.Defend, 9, 3)
            Assert.Equal(5, carrier.x)
            ' Both orientation buttons hide once a ship is laid, so each ship can be laid only
            ' once.
            Assert.False(f.bCarW.Visible Or f.bCarL.Visible)

            ' A vertical battleship from (7, 0) is expected to meet the carrier lying across row
            ' 3. The refusal shows as the list keeping one ship and the button staying visible.
            f.bBatL.PerformClick()
            Game.ClickCell(f.pnlDefend, 7, 0)
            Assert.Single(g.Defend)
            Assert.True(f.bBatL.Visible)

            ' The battleship stays selected after the refused click, so this click lays it at (0,
            ' 0) without pressing its button again.
            Game.ClickCell(f.pnlDefend, 0, 0)
            f.bCruW.PerformClick()
            Game.ClickCell(f.pnlDefend, 2, 0)
            f.bSubL.PerformClick()
            ' A vertical submarine started on the bottom row is pulled upward. The later check
            ' expects it to start at row 7.
            Game.ClickCell(f.pnlDefend, 9, 9)
            ' With one ship still unplaced, the attack grid must stay hidden.
            Assert.False(f.pnlAttack.Visible)
            f.bDesW.PerformClick()
            Game.ClickCell(f.pnlDefend, 0, 9)
            Assert.Equal(5, g.Defend.Count)
            Assert.Equal(7, Game.ShipAt(g.Defend, 9, 9).y)
            ' Laying the fifth ship opens the attack grid and every part of the control panel.
            Assert.True(f.pnlAttack.Visible And f.pnlControl.Visible And f.lblGun1.Visible And f.lblGun2.Visible And f.lblGun3.Visible And f.lblBuyShip.Visible And f.lblGold.Visible)
            Assert.False(f.lblSelectShips.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub TorpedoHitsSinksMissesAndRefusesAMarkedCellForFree()
        Using g As New Game()
            g.LayOutFleet()
            Dim carrier = g.Attack(0)
            ' Attack(0) is the computer's carrier because its list starts with the ships in type
            ' order. The shot goes at the carrier's top-left cell.
            g.Fire(g.F.lblGun1, carrier.x, carrier.y)
            Assert.Equal("Computers Carrier was hit", g.Message)
            Assert.Equal(4, carrier.life)
            ' Each shot adds a mark to the computer's list: red on a hit, white on a miss.
            Assert.Equal(Color.Red, Game.MarkAt(g.Attack, carrier.x, carrier.y).color)

            ' The torpedo stays selected after Fire, so a bare cell click fires it again.
            Dim water = g.Water()(0)
            Game.ClickCell(g.F.pnlAttack, water.X, water.Y)
            Assert.Equal("You Missed", g.Message)
            Assert.Equal(Color.White, Game.MarkAt(g.Attack, water.X, water.Y).color)

            ' Index 4 is still the destroyer, because new marks go after the five ships and
            ' nothing has been removed yet.
            Dim destroyer = g.Attack(4)
            Game.ClickCell(g.F.pnlAttack, destroyer.x, destroyer.y)
            ' Hitting the first cell and the cell at x + widthz - 1, y + heightz - 1 covers a
            ' two-cell ship in either orientation.
            Game.ClickCell(g.F.pnlAttack, destroyer.x + destroyer.widthz - 1, destroyer.y + destroyer.heightz - 1)
            Assert.Equal("Computers Destroyer was destroyed", g.Message)
            Assert.DoesNotContain(destroyer, g.Attack.Cast(Of Object))

            ' A click on an already marked cell must add no mark and cost nothing; gold is still
            ' 200 after three torpedo shots.
            Dim marks = g.Attack.Count
            Game.ClickCell(g.F.pnlAttack, water.X, water.Y)
            Assert.Equal("Already targeted this area", g.Message)
            Assert.Equal(marks, g.Attack.Count)
            Assert.Equal("Gold: 200", g.F.lblGold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SmartTorpedoCostsFortyAndDetectsAShipNearAMiss()
        Using g As New Game()
            g.LayOutFleet()
            ' Picks the first empty, unmarked cell that has a computer ship somewhere in its 3x3
            ' block, so the scan has something to find.
            Dim c = g.Water().First(Function(p) g.ShipNear(p.X, p.Y))
            g.Fire(g.F.lblGun2, c.X, c.Y)
            Assert.Equal("Smart torpedo detected ship", g.Message)
            Assert.Equal(Color.LimeGreen, Game.MarkAt(g.Attack, c.X, c.Y).color)
            ' A smart torpedo costs 40: 200 - 40 = 160.
            Assert.Equal("Gold: 160", g.F.lblGold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub BombCostsEightyAndSinksTheWholeShip()
        Using g As New Game()
            g.LayOutFleet()
            Dim battleship = g.Attack(1)
            ' A single bomb on one cell of the battleship must remove the whole ship. That leaves
            ' four ships and 200 - 80 = 120 gold.
            g.Fire(g.F.lblGun3, battleship.x, battleship.y)
            Assert.Equal("Computers BattleShip was destroyed", g.Message)
            Assert.Equal(4, g.Attack.Cast(Of Object).Count(Function(o) o.type < 6))
            Assert.Equal("Gold: 120", g.F.lblGold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheComputerFiresBackAfterEveryShotUntilThePlayerLoses()
        Using g As New Game()
            g.LayOutFleet()
            Dim water = g.Water()
            g.Fire(g.F.lblGun1, water(0).X, water(0).Y)
            ' The player's five ships fill indices 0 to 4, so index 5 is the first entry the
            ' computer's reply adds. Type 6 marks a shot.
            Dim shot = g.Defend(5)
            Assert.Equal(6, shot.type)
            Dim hit = Game.ShipAt(g.Defend, shot.x, shot.y)
            ' Which message appears depends on whether the computer's shot fell on one of the
            ' player's ships.
            If hit Is Nothing Then
                Assert.Equal("Computer Missed", g.F.txtBoxMessage2.Text)
            Else
                Assert.Equal("Your " & hit.fullName & " was hit", g.F.txtBoxMessage2.Text)
                Assert.Equal(Color.Red, shot.color)
            End If

            ' Keeps firing torpedoes into water until the computer reports a loss. The seed fixed
            ' in Game makes this run the same each time.
            For Each c In water.Skip(1)
                If g.F.txtBoxMessage2.Text = "You lose" Then Exit For
                Game.ClickCell(g.F.pnlAttack, c.X, c.Y)
            Next
            Assert.Equal("Game Over", g.Message)
            Assert.Equal("You lose", g.F.txtBoxMessage2.Text)
            ' At the loss, no ship of type 1 to 5 remains in the player's list, and all three
            ' panels are disabled.
            Assert.DoesNotContain(g.Defend.Cast(Of Object), Function(o) o.type < 6)
            Assert.False(g.F.pnlDefend.Enabled Or g.F.pnlAttack.Enabled Or g.F.pnlControl.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub SinkingTheWholeComputerFleetWins()
        Using g As New Game()
            g.LayOutFleet()
            ' Selecting the torpedo once is enough, because it stays selected across cell clicks.
            Game.Click(g.F.lblGun1)
            ' ToList fixes the 17 target cells from the fleet as laid, before any shot removes a
            ' sunk ship from the list.
            For Each c In Game.Cells().Where(Function(p) Game.ShipAt(g.Attack, p.X, p.Y) IsNot Nothing).ToList()
                Game.ClickCell(g.F.pnlAttack, c.X, c.Y)
            Next
            Assert.Equal("Game Over", g.Message)
            Assert.Equal("You Win", g.F.txtBoxMessage2.Text)
            Assert.False(g.F.pnlDefend.Enabled Or g.F.pnlAttack.Enabled Or g.F.pnlControl.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub BuyingAShipCostsTwoHundredAndATurnWhileCancellingIsFree()
        Using g As New Game()
            g.LayOutFleet()
            Dim f = g.F
            ' Buying shows the ship buttons and a cancel label, and hides the attack grid.
            Game.Click(f.lblBuyShip)
            Assert.True(f.bDesL.Visible And f.lblCancelShip.Visible)
            Assert.False(f.pnlAttack.Visible)
            f.bDesL.PerformClick()
            Game.Click(f.lblCancelShip)
            Assert.False(f.bDesL.Visible Or f.lblCancelShip.Visible)
            Assert.True(f.pnlAttack.Visible And f.pnlControl.Visible)
            ' After a cancel, a click on the defend grid must lay nothing and charge nothing.
            Game.ClickCell(f.pnlDefend, 9, 0)
            Assert.Equal(5, g.Defend.Count)
            Assert.Equal("Gold: 200", f.lblGold.Text)

            Game.Click(f.lblBuyShip)
            f.bDesL.PerformClick()
            Game.ClickCell(f.pnlDefend, 9, 0)
            Assert.Equal("Ship purchased", g.Message)
            ' A ship costs the full 200 gold.
            Assert.Equal("Gold: 0", f.lblGold.Text)
            ' Seven entries means the bought ship plus the computer's reply shot, so buying uses
            ' up a turn.
            Assert.Equal(7, g.Defend.Count)
            Assert.False(f.bDesL.Visible Or f.lblCancelShip.Visible)

            ' With 0 gold the purchase is refused before the cancel label appears.
            Game.Click(f.lblBuyShip)
            Assert.Equal("Not enough gold", g.Message)
            Assert.False(f.lblCancelShip.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ResearchRaisesTheGoldPaidEveryComputerTurn()
        Using g As New Game()
            g.LayOutFleet()
            Game.Click(g.F.lblResearch)
            Assert.Equal("Researched. Gold flow at 10", g.Message)
            Game.Click(g.F.lblResearch)
            Assert.Equal("Researched. Gold flow at 20", g.Message)
            ' Two researches take 70 gold between them.
            Assert.Equal("Gold: 130", g.F.lblGold.Text)
            Dim c = g.Water()(0)
            g.Fire(g.F.lblGun1, c.X, c.Y)
            ' The computer's turn after this shot pays the flow of 20: 130 + 20 = 150.
            Assert.Equal("Gold: 150", g.F.lblGold.Text)
        End Using
    End Sub

    <Fact>
    Public Sub CheatShowsTheComputerFleet()
        Using g As New Game()
            g.LayOutFleet()
            Dim carrier = g.Attack(0)
            ' Before the cheat, the computer's carrier is not drawn, so its first cell is not
            ' yellow.
            Assert.NotEqual(Color.Yellow.ToArgb(), Game.Pixel(g.F.pnlAttack, carrier.x * 30 + 1, carrier.y * 30 + 15).ToArgb())
            Game.Click(g.F.Cheat)
            Assert.Equal(Color.Yellow.ToArgb(), Game.Pixel(g.F.pnlAttack, carrier.x * 30 + 1, carrier.y * 30 + 15).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub RefreshRedrawsTheFleetAndTheMarksButHidesTheComputerShips()
        Using g As New Game()
            g.LayOutFleet()
            Dim carrier = g.Attack(0)
            Dim water = g.Water()(0)
            g.Fire(g.F.lblGun1, water.X, water.Y)
            Game.Click(g.F.Cheat)
            ' Label1 redraws both grids. The cheat's view of the computer's ships is dropped, the
            ' white miss mark stays, and the player's carrier at (0, 0) reappears in yellow.
            Game.Click(g.F.Label1)
            Assert.NotEqual(Color.Yellow.ToArgb(), Game.Pixel(g.F.pnlAttack, carrier.x * 30 + 1, carrier.y * 30 + 15).ToArgb())
            Assert.Equal(Color.White.ToArgb(), Game.Pixel(g.F.pnlAttack, water.X * 30 + 15, water.Y * 30 + 15).ToArgb())
            Assert.Equal(Color.Yellow.ToArgb(), Game.Pixel(g.F.pnlDefend, 1, 15).ToArgb())
        End Using
    End Sub

    <Fact>
    Public Sub HoveringOverAControlExplainsItAndLeavingRestoresIt()
        Using g As New Game()
            g.LayOutFleet()
            Dim f = g.F
            Dim help = {
                (f.lblGun1, "Damages a ship upon impact.", f.PicTorp),
                (f.lblGun2, "Damages a ship upon impact or else scans the surrounding area for ships.", f.PicSmart),
                (f.lblGun3, "Sinks an entire ship upon impact.", f.PicBomb),
                (f.lblBuyShip, "Adds an ship of your choosing to your fleet.", f.PicShip),
                (f.lblResearch, "Reseaches submarine technologies.  Increases gold flow by 10.", f.PicResearch)}
            For Each h In help
                Game.Raise(h.Item1, "MouseEnter", EventArgs.Empty)
                Assert.Equal(Color.Yellow, h.Item1.ForeColor)
                Assert.Equal(h.Item2, f.txtInfo.Text)
                ' Exactly one of the five pictures must show, the one paired with the hovered
                ' control.
                Assert.Equal({h.Item3}, help.Select(Function(o) o.Item3).Where(Function(p) p.Visible))
                Game.Raise(h.Item1, "MouseLeave", EventArgs.Empty)
                Assert.Equal(Color.White, h.Item1.ForeColor)
            Next
            ' The cancel label only changes colour, with no help text or picture.
            Game.Raise(f.lblCancelShip, "MouseEnter", EventArgs.Empty)
            Assert.Equal(Color.Yellow, f.lblCancelShip.ForeColor)
            Game.Raise(f.lblCancelShip, "MouseLeave", EventArgs.Empty)
            Assert.Equal(Color.White, f.lblCancelShip.ForeColor)
        End Using
    End Sub
End Class
