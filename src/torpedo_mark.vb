''' <summary>
''' Draws a four-spoke cross inside an ellipse that fills the object's rectangle, both with a
''' 1-pixel pen in the object's colour.
''' </summary>
Public Class torpedo_mark : Inherits Obj

    Public Sub New(ByVal xx As Int32, ByVal yy As Int32, ByVal wid As Int32, ByVal hgt As Int32, ByVal col As System.Drawing.Color, ByVal t As Int32)
        MyBase.New(xx, yy, wid, hgt, col, t)
    End Sub

    Public Overrides Sub draw(ByVal gr As System.Drawing.Graphics)
        MyBase.draw(gr)
        Dim anglein As Single = 0
        Dim points(8) As Point
        Dim angle As Single = 0
        Dim i As Int32 = 0
        ' Set up the points of the star (lines between points)

        For i = 1 To 7 Step 2
            anglein += 90
            angle = anglein / (180 / Math.PI)

            points(i).Y = Math.Sin(angle) * (heightz * 30) / 2 + (y * 30 + heightz * 30 / 2)
            points(i).X = Math.Cos(angle) * (widthz * 30) / 2 + (x * 30 + widthz * 30 / 2)
        Next i

        ' The five even indices are all the centre point. Because of this, DrawLines draws each
        ' arm out and back rather than a diamond around the tips.
        For i = 0 To 8 Step 2
            points(i).Y = (y * 30 + heightz * 30 / 2)
            points(i).X = (x * 30 + widthz * 30 / 2)
        Next

        Using p As New Pen(colour, 1)
            gr.DrawLines(p, points)
            ' draw the circle
            gr.DrawEllipse(p, x * 30, y * 30, widthz * 30, heightz * 30)
        End Using
    End Sub

End Class
