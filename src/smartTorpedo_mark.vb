''' <summary>
''' Draws a ten-spoke star in the object's rectangle with a 4-pixel pen. A single line path goes out
''' to the rim of the ellipse and back to the centre for each spoke.
''' </summary>
Public Class smartTorpedo_mark : Inherits Obj
    Public Sub New(ByVal xx As Int32, ByVal yy As Int32, ByVal wid As Int32, ByVal hgt As System.Int32, ByVal col As System.Drawing.Color, ByVal t As Int32)
        MyBase.New(xx, yy, wid, hgt, col, t)
    End Sub

    Public Overrides Sub draw(ByVal gr As System.Drawing.Graphics)
        MyBase.draw(gr)
        Dim anglein As Single = 0
        Dim points(20) As Point
        Dim angle As Single = 0
        Dim i As Int32 = 0
        ' Set up the points of the star (lines between points)

        For i = 1 To 19 Step 2
            anglein += 36 ' 360/10
            angle = anglein / (180 / Math.PI)

            points(i).Y = Math.Sin(angle) * (heightz * 30) / 2 + (y * 30 + heightz * 30 / 2)
            points(i).X = Math.Cos(angle) * (widthz * 30) / 2 + (x * 30 + widthz * 30 / 2)
        Next i

        ' Every even index is set to the centre. This makes DrawLines return to the middle between
        ' tips, instead of joining the tips into a polygon.
        For i = 0 To 20 Step 2
            points(i).Y = (y * 30 + heightz * 30 / 2)
            points(i).X = (x * 30 + widthz * 30 / 2)
        Next

        Using p As New Pen(colour, 4)
            gr.DrawLines(p, points)
        End Using
    End Sub

End Class
