''' <summary>
''' A ship that takes its name and starting life from its type code. It draws a horizontal or
''' vertical image chosen by orientation, then a coloured outline. Cell coordinates from Obj are
''' scaled by 30 pixels per cell.
''' </summary>
Public Class Ship : Inherits Obj
    Private orientation As Boolean
    Public life As Int32
    Public fullName As String
    Public Sub New(ByVal xx As Int32, ByVal yy As Int32, ByVal wid As Int32, ByVal hgt As Int32, ByVal col As System.Drawing.Color, ByVal t As Int32, ByVal o As Int32)
        MyBase.New(xx, yy, wid, hgt, col, t)
        ' The Int32 argument becomes a Boolean, so 0 gives False and any other value gives True.
        orientation = o
        ' Codes 1 to 5 set life to 5, 4, 3, 3 and 2. Any other code leaves fullName as Nothing and
        ' life as 0.
        Select Case t
            Case 1 'carrier
                fullName = "Carrier"
                life = 5
            Case 2 'battleShip
                fullName = "BattleShip"
                life = 4
            Case 3 'cruiser
                fullName = "Cruiser"
                life = 3
            Case 4 'submarine
                fullName = "Submarine"
                life = 3
            Case 5 'destroyer
                fullName = "Destroyer"
                life = 2
        End Select

    End Sub

    Public Overrides Sub draw(ByVal gr As System.Drawing.Graphics)
        MyBase.draw(gr)

        ' Each type code matches at most one test in each orientation pair. True picks a W image
        ' and False an H image. An unknown code draws only the outline. With x = 2 and y = 3, the
        ' image is drawn at pixel (60, 90).
        If (type = 1 And orientation) Then
            ImgCarrierW.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 1 And Not orientation) Then
            ImgCarrierH.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 2 And orientation) Then
            ImgBattleW.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 2 And Not orientation) Then
            ImgBattleH.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 3 And orientation) Then
            ImgCruiserW.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 3 And Not orientation) Then
            ImgCruiserH.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 4 And orientation) Then
            ImgSubW.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 4 And Not orientation) Then
            ImgSubH.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 5 And orientation) Then
            ImgDesW.Draw(gr, x * 30, y * 30, 0)
        End If

        If (type = 5 And Not orientation) Then
            ImgDesH.Draw(gr, x * 30, y * 30, 0)
        End If

        ' The rectangle is inset 1 pixel from the cell corner and is 1 pixel short of the full
        ' span, so the 2-pixel pen stays within the ship's cells. A 5-cell width gives 149 pixels.
        Using p As New Pen(Me.colour, 2)
            gr.DrawRectangle(p, x * 30 + 1, y * 30 + 1, widthz * 30 - 1, heightz * 30 - 1)
        End Using
    End Sub

End Class
