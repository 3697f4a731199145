''' <summary>The rules that the jobs rest on.</summary>
Public Class RuleTests

    ''' <summary>
    ''' Each fleet is expanded into its cells with k Mod widthz and k \ widthz. A 3-wide ship at (2,
    ''' 5) gives (2, 5), (3, 5) and (4, 5). Seventeen distinct cells means no two ships overlap.
    ''' </summary>
    <Fact>
    Public Sub ShipsAndShotsStayOnTheGridAndOffEachOther()
        ' The seed is set only after Load, so the twenty games can place the computer's fleet
        ' differently.
        For i = 1 To 20
            Using g As New Game()
                Dim cells = g.Attack.Cast(Of Object).SelectMany(Function(o) Enumerable.Range(0, o.widthz * o.heightz).Select(Function(k) New Point(o.x + k Mod o.widthz, o.y + k \ o.widthz))).ToList()
                Assert.Equal(17, cells.Distinct().Count())
                Assert.All(cells, Sub(c) Assert.True(c.X >= 0 And c.X < 10 And c.Y >= 0 And c.Y < 10))
            End Using
        Next

        Using g As New Game()
            g.LayOutFleet()
            Game.Click(g.F.lblGun1)
            ' Pixel (380, 380) lies past the 300-pixel grid; the shot is expected to land on cell
            ' (9, 9).
            Dim e As New MouseEventArgs(MouseButtons.Left, 1, 380, 380, 0)
            Game.Raise(g.F.pnlAttack, "MouseMove", e)
            Game.Raise(g.F.pnlAttack, "MouseDown", e)
            Assert.NotNull(Game.MarkAt(g.Attack, 9, 9))

            ' A bought ship may not be laid over a cell the computer has fired at.
            Dim water = g.Water()
            ' LayOutFleet puts ships only in even rows, so a computer shot in an odd row is a miss
            ' on open water. The search stops before the next click once one is found.
            Dim miss As Object = Nothing
            For Each c In water
                miss = g.Defend.Cast(Of Object).FirstOrDefault(Function(o) o.type = 6 And o.y Mod 2 = 1)
                If miss IsNot Nothing Then Exit For
                Game.ClickCell(g.F.pnlAttack, c.X, c.Y)
            Next
            Dim count = g.Defend.Count
            Game.Click(g.F.lblBuyShip)
            g.F.bDesW.PerformClick()
            ' A destroyer laid across that missed cell must be refused. The count stays the same
            ' and the purchase stays open.
            Game.ClickCell(g.F.pnlDefend, miss.x, miss.y)
            Assert.Equal(count, g.Defend.Count)
            Assert.True(g.F.lblCancelShip.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub EachWeaponCostsGoldOnlyWhenItIsFired()
        Using g As New Game()
            g.LayOutFleet()
            Dim f = g.F
            Dim w = g.Water()
            g.Fire(f.lblGun2, w(0).X, w(0).Y)
            ' Gold is stored as a Long, so the raw field is compared with 160L.
            Assert.Equal(160L, g.Field("gold"))
            Dim turns = g.Defend.Count
            g.Fire(f.lblGun2, w(0).X, w(0).Y)
            Assert.Equal("Already targeted this area", g.Message)
            Assert.Equal(160L, g.Field("gold"))
            ' An unchanged count of the player's list shows the refused repeat shot gave the
            ' computer no turn.
            Assert.Equal(turns, g.Defend.Count)

            g.Fire(f.lblGun3, w(1).X, w(1).Y)
            g.Fire(f.lblGun3, w(2).X, w(2).Y)
            ' Two bombs take the 160 left: 160 - 80 - 80 = 0.
            Assert.Equal("Gold: 0", f.lblGold.Text)
            g.Fire(f.lblGun2, w(3).X, w(3).Y)
            Assert.Equal("Not enough gold", g.Message)
            g.Fire(f.lblGun1, w(3).X, w(3).Y)
            ' At 0 gold the torpedo still fires, while every paid action is refused.
            Assert.Equal("You Missed", g.Message)
            Game.Click(f.lblResearch)
            Assert.Equal("Not enough gold", g.Message)
            g.Fire(f.lblGun1, w(4).X, w(4).Y)
            g.Fire(f.lblGun3, w(5).X, w(5).Y)
            Assert.Equal("Not enough gold", g.Message)
            ' The refused bomb leaves no mark on its cell.
            Assert.Null(Game.MarkAt(g.Attack, w(5).X, w(5).Y))
            Assert.Equal(0L, g.Field("gold"))
        End Using
    End Sub

    <Fact>
    Public Sub SmartTorpedoScansTheBlockAroundACellAtTheEdgesToo()
        Using g As New Game()
            For Each c In Game.Cells()
                ' Compares the form's scan with ShipNear on all 100 cells. That includes edges and
                ' corners, where the 3x3 block is cut short.
                Assert.Equal(g.ShipNear(c.X, c.Y), g.F.scanarea(c.X, c.Y))
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SmartTorpedoAndBombNeedASubmarineAndACarrierAfloat()
        ' With this seed the computer sinks the submarine and the carrier before the last ship.
        Using g As New Game(2)
            g.LayOutFleet()
            Dim f = g.F
            Game.Click(f.lblResearch)
            Game.Click(f.lblGun1)
            ' Type 4 is the submarine and type 1 the carrier, following the order of the ship
            ' buttons.
            Dim afloat = Function(type As Integer) g.Defend.Cast(Of Object).Any(Function(o) o.type = type)
            For Each c In g.Water()
                If Not (afloat(1) Or afloat(4)) Or f.txtBoxMessage2.Text = "You lose" Then Exit For
                Game.ClickCell(f.pnlAttack, c.X, c.Y)
                ' After each turn, the smart torpedo is enabled only while a submarine is afloat,
                ' and the bomb only while a carrier is afloat.
                Assert.Equal(afloat(4), f.lblGun2.Enabled)
                Assert.Equal(afloat(1), f.lblGun3.Enabled)
            Next
            Assert.False(f.lblGun2.Enabled Or f.lblGun3.Enabled)
            ' Losing both weapons still leaves the control panel usable.
            Assert.True(f.pnlControl.Enabled)

            For Each b In {f.bSubL, f.bCarL}
                Game.Click(f.lblBuyShip)
                b.PerformClick()
                ' Tries cells in order until the cancel label hides, which shows the bought ship
                ' was laid.
                For Each c In Game.Cells()
                    If Not f.lblCancelShip.Visible Then Exit For
                    Game.ClickCell(f.pnlDefend, c.X, c.Y)
                Next
                Assert.Equal("Ship purchased", g.Message)
            Next
            ' Buying a submarine and a carrier enables both weapons again.
            Assert.True(f.lblGun2.Enabled And f.lblGun3.Enabled)
        End Using
    End Sub
End Class
