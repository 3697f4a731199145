Partial Class Obj

    Friend WithEvents ImgCruiserW As System.Windows.Forms.ImageList
    Friend WithEvents ImgCarrierW As System.Windows.Forms.ImageList
    Friend WithEvents ImgCruiserH As System.Windows.Forms.ImageList
    Friend WithEvents ImgCarrierH As System.Windows.Forms.ImageList
    Friend WithEvents ImgBattleW As System.Windows.Forms.ImageList
    Friend WithEvents ImgBattleH As System.Windows.Forms.ImageList
    Friend WithEvents ImgDesH As System.Windows.Forms.ImageList
    Friend WithEvents ImgDesW As System.Windows.Forms.ImageList
    Friend WithEvents ImgSubW As System.Windows.Forms.ImageList
    Friend WithEvents ImgSubH As System.Windows.Forms.ImageList
    Private components As System.ComponentModel.IContainer
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Obj))
        Me.ImgCruiserW = New System.Windows.Forms.ImageList(components)
        Me.ImgCarrierW = New System.Windows.Forms.ImageList(components)
        Me.ImgCruiserH = New System.Windows.Forms.ImageList(components)
        Me.ImgCarrierH = New System.Windows.Forms.ImageList(components)
        Me.ImgBattleW = New System.Windows.Forms.ImageList(components)
        Me.ImgBattleH = New System.Windows.Forms.ImageList(components)
        Me.ImgDesH = New System.Windows.Forms.ImageList(components)
        Me.ImgDesW = New System.Windows.Forms.ImageList(components)
        Me.ImgSubW = New System.Windows.Forms.ImageList(components)
        Me.ImgSubH = New System.Windows.Forms.ImageList(components)
        '
        'ImgCruiserW
        '
        Me.ImgCruiserW.ImageSize = New System.Drawing.Size(90, 30)
        Me.ImgCruiserW.ImageStream = CType(resources.GetObject("ImgCruiserW.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCruiserW.TransparentColor = System.Drawing.Color.Black
        '
        'ImgCarrierW
        '
        Me.ImgCarrierW.ImageSize = New System.Drawing.Size(150, 30)
        Me.ImgCarrierW.ImageStream = CType(resources.GetObject("ImgCarrierW.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCarrierW.TransparentColor = System.Drawing.Color.Black
        '
        'ImgCruiserH
        '
        Me.ImgCruiserH.ImageSize = New System.Drawing.Size(30, 90)
        Me.ImgCruiserH.ImageStream = CType(resources.GetObject("ImgCruiserH.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCruiserH.TransparentColor = System.Drawing.Color.Black
        '
        'ImgCarrierH
        '
        Me.ImgCarrierH.ImageSize = New System.Drawing.Size(30, 150)
        Me.ImgCarrierH.ImageStream = CType(resources.GetObject("ImgCarrierH.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgCarrierH.TransparentColor = System.Drawing.Color.Black
        '
        'ImgBattleW
        '
        Me.ImgBattleW.ImageSize = New System.Drawing.Size(120, 30)
        Me.ImgBattleW.ImageStream = CType(resources.GetObject("ImgBattleW.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgBattleW.TransparentColor = System.Drawing.Color.Black
        '
        'ImgBattleH
        '
        Me.ImgBattleH.ImageSize = New System.Drawing.Size(30, 120)
        Me.ImgBattleH.ImageStream = CType(resources.GetObject("ImgBattleH.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgBattleH.TransparentColor = System.Drawing.Color.Black
        '
        'ImgDesH
        '
        Me.ImgDesH.ImageSize = New System.Drawing.Size(30, 60)
        Me.ImgDesH.ImageStream = CType(resources.GetObject("ImgDesH.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgDesH.TransparentColor = System.Drawing.Color.Black
        '
        'ImgDesW
        '
        Me.ImgDesW.ImageSize = New System.Drawing.Size(60, 30)
        Me.ImgDesW.ImageStream = CType(resources.GetObject("ImgDesW.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgDesW.TransparentColor = System.Drawing.Color.Black
        '
        'ImgSubW
        '
        Me.ImgSubW.ImageSize = New System.Drawing.Size(90, 30)
        Me.ImgSubW.ImageStream = CType(resources.GetObject("ImgSubW.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgSubW.TransparentColor = System.Drawing.Color.Black
        '
        'ImgSubH
        '
        Me.ImgSubH.ImageSize = New System.Drawing.Size(30, 90)
        Me.ImgSubH.ImageStream = CType(resources.GetObject("ImgSubH.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgSubH.TransparentColor = System.Drawing.Color.Black
        '
        'Obj
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Name = "Obj"

    End Sub

End Class
