''' <summary>
''' Marks a cell with six concentric 13-point polygons that look like rings. They are centred in the
''' object's rectangle and drawn in its colour.
''' </summary>
Public Class bomb_mark : Inherits Obj
    Public Sub New(ByVal xx As Int32, ByVal yy As Int32, ByVal wid As Int32, ByVal hgt As Int32, ByVal col As System.Drawing.Color, ByVal t As Int32)
        MyBase.New(xx, yy, wid, hgt, col, t)
    End Sub
    Public Overrides Sub draw(ByVal gr As System.Drawing.Graphics)
        MyBase.draw(gr)

        Dim ring As Int32
        ' Each ring is drawn at half this value, so the rings have radii of 2.5, 5, 7.5, 10, 12.5
        ' and 15 pixels. Their size does not depend on widthz or heightz.
        Dim radius As Int32 = 5

        For ring = 0 To 5
            Dim anglein As Single
            Dim points(12) As Point
            Dim angle As Single
            Dim i As Int32 = 0
            anglein = 0
            angle = 0

            ' Angles go from 30 to 390 degrees in 30-degree steps, so the 13th point repeats the
            ' first and closes the ring. The centre of a 1 by 1 cell at (2, 3) is (75, 105). Each
            ' coordinate is rounded when it is stored into the integer Point.
            For i = 0 To 12
                anglein += 30
                angle = anglein / (180 / Math.PI)
                points(i).Y = (Math.Sin(angle) * (radius / 2)) + (y * 30 + heightz * 30 / 2)
                points(i).X = (Math.Cos(angle) * (radius / 2)) + (x * 30 + widthz * 30 / 2)
            Next
            Using p As New Pen(colour, 1)
                gr.DrawPolygon(p, points)
            End Using
            radius += 5
        Next ring

    End Sub

End Class
