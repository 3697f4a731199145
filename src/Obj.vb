' Holds an object's grid cell position, size in cells, numeric type code and colour. Ship and the
' mark classes build on it. Its own draw paints nothing, and subclasses override it to turn these
' cell values into pixels.
Partial Public Class Obj : Inherits System.Windows.Forms.Form
    Private mvarx_pos, mvary_pos, mvarwidth, mvarheight, mvartype As Int32
    Protected colour As Color
    Public Sub New(ByVal xx As Int32, ByVal yy As Int32, ByVal wid As Int32, ByVal hgt As Int32, ByVal col As System.Drawing.Color, ByVal t As Int32)
        mvarx_pos = xx
        mvary_pos = yy
        mvarwidth = wid
        mvarheight = hgt
        mvartype = t
        colour = col
        InitializeComponent()
    End Sub
    Public Property color()
        Get
            color = colour
        End Get
        Set(ByVal Value)
            colour = Value
        End Set
    End Property

    Public Property type()
        Get
            type = mvartype
        End Get
        Set(ByVal Value)
            mvartype = Value
        End Set
    End Property

    ''' <summary>
    ''' x, y, widthz and heightz are typed As Object, so arithmetic on their getters is late-bound.
    ''' A value is converted to Int32 only when the setter stores it in the backing field.
    ''' </summary>
    Public Property x() As Object
        Get
            x = mvarx_pos
        End Get
        Set(ByVal Value As Object)
            mvarx_pos = Value
        End Set
    End Property

    Public Property widthz() As Object
        Get
            widthz = mvarwidth
        End Get
        Set(ByVal Value As Object)
            mvarwidth = Value
        End Set
    End Property

    Public Property y() As Object
        Get
            y = mvary_pos
        End Get
        Set(ByVal Value As Object)
            mvary_pos = Value
        End Set
    End Property

    Public Property heightz() As Object
        Get
            heightz = mvarheight
        End Get
        Set(ByVal Value As Object)
            mvarheight = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets an absolute cell position through the properties; width and height stay as they are.
    ''' </summary>
    Public Sub moveto(ByVal newx As Int32, ByVal newy As Int32)
        x = newx
        y = newy
    End Sub

    Public Overridable Sub moveby(ByVal dx As Int32, ByVal dy As Int32)
        ' Shifts relative to the current cell; for example x = 2 and dx = 3 gives x = 5. There is
        ' no bounds check, so negative deltas can take the object off the grid.
        x = x + dx
        y = y + dy
    End Sub

    Public Overridable Sub draw(ByVal gr As System.Drawing.Graphics)
    End Sub

End Class
