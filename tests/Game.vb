Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows a Form1 as the program does and plays it through its own controls: clicks, mouse moves
''' and presses in pixels of 30 per cell, and reads what the player sees.
''' </summary>
Public Class Game
    Implements IDisposable

    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Public ReadOnly F As New ShipGraphics.Form1()

    ''' <summary>
    ''' Shows the form so its Load runs, then fixes the seed of Rnd so the computer's shots repeat
    ''' from run to run; the computer's fleet stays where Load put it.
    ''' </summary>
    Public Sub New(Optional seed As Integer = 1)
        F.Show()
        Pump()
        Rnd(-1)
        Randomize(seed)
    End Sub

    ''' <summary>Lets the window map and paint, so what is drawn next stays on the screen.</summary>
    Public Shared Sub Pump()
        For i = 1 To 5
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
    End Sub

    Public Shared Sub Raise(c As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod("On" & name, Hidden).Invoke(c, {e})
    End Sub

    Public Shared Sub Click(c As Control)
        Raise(c, "Click", EventArgs.Empty)
    End Sub

    ''' <summary>Points at the middle of cell (x, y) of a grid, then presses the button there.</summary>
    Public Shared Sub ClickCell(grid As Panel, x As Integer, y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x * 30 + 15, y * 30 + 15, 0)
        Raise(grid, "MouseMove", e)
        Raise(grid, "MouseDown", e)
    End Sub

    Public Function Field(name As String) As Object
        Return GetType(ShipGraphics.Form1).GetField(name, Hidden).GetValue(F)
    End Function

    Public ReadOnly Property Attack As ArrayList
        Get
            Return Field("ObjCollectionAttack")
        End Get
    End Property

    Public ReadOnly Property Defend As ArrayList
        Get
            Return Field("ObjCollectionDefend")
        End Get
    End Property

    Public ReadOnly Property Message As String
        Get
            Return F.txtBoxMessage.Text
        End Get
    End Property

    ''' <summary>The ship (type 1 to 5) of a grid's list that covers cell (x, y), or Nothing.</summary>
    Public Shared Function ShipAt(list As ArrayList, x As Integer, y As Integer) As Object
        For Each o In list
            If o.type < 6 AndAlso x >= o.x AndAlso x < o.x + o.widthz AndAlso y >= o.y AndAlso y < o.y + o.heightz Then Return o
        Next
        Return Nothing
    End Function

    ''' <summary>The mark (type 6 and above) of a grid's list on cell (x, y), or Nothing.</summary>
    Public Shared Function MarkAt(list As ArrayList, x As Integer, y As Integer) As Object
        For Each o In list
            If o.type > 5 AndAlso o.x = x AndAlso o.y = y Then Return o
        Next
        Return Nothing
    End Function

    ''' <summary>True when a computer ship covers a cell of the 3x3 block around (x, y).</summary>
    Public Function ShipNear(x As Integer, y As Integer) As Boolean
        For Each c In Cells()
            If Math.Abs(c.X - x) <= 1 AndAlso Math.Abs(c.Y - y) <= 1 AndAlso ShipAt(Attack, c.X, c.Y) IsNot Nothing Then Return True
        Next
        Return False
    End Function

    Public Shared Iterator Function Cells() As IEnumerable(Of Point)
        For y = 0 To 9
            For x = 0 To 9
                Yield New Point(x, y)
            Next
        Next
    End Function

    ''' <summary>The attack grid's cells that hold neither a computer ship nor a mark.</summary>
    Public Function Water() As List(Of Point)
        Return Cells().Where(Function(c) ShipAt(Attack, c.X, c.Y) Is Nothing AndAlso MarkAt(Attack, c.X, c.Y) Is Nothing).ToList()
    End Function

    ''' <summary>
    ''' Lays the five ships across, at column 0 of rows 0, 2, 4, 6 and 8, then lets the attack grid and
    ''' the control panel that this opens paint.
    ''' </summary>
    Public Sub LayOutFleet()
        Dim row = 0
        For Each b In {F.bCarW, F.bBatW, F.bCruW, F.bSubW, F.bDesW}
            b.PerformClick()
            ClickCell(F.pnlDefend, 0, row)
            row += 2
        Next
        Pump()
    End Sub

    Public Sub Fire(weapon As Label, x As Integer, y As Integer)
        Click(weapon)
        ClickCell(F.pnlAttack, x, y)
    End Sub

    ''' <summary>The colour on the screen at pixel (px, py) of a control.</summary>
    Public Shared Function Pixel(c As Control, px As Integer, py As Integer) As Color
        Application.DoEvents()
        Using bmp As New Bitmap(1, 1), g = Graphics.FromImage(bmp)
            g.CopyFromScreen(c.PointToScreen(New Point(px, py)), Point.Empty, New Size(1, 1))
            Return bmp.GetPixel(0, 0)
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
    End Sub
End Class
