''' <summary> The rules of the viewer's image source and layout </summary>
Public Class ViewerRules

    Private Function _Viewer(ByVal _File As String) As OzPB
        ' Relative names such as "test1.jpg" resolve against the current directory, which is set
        ' to the folder of the test assembly.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim _V As New OzPB With {.Size = New Size(400, 300)}
        _V.OzImageFile = _File
        Return _V
    End Function

    <Fact>
    Public Sub _Fits_ExcludeEachOther_FollowResizes_AndAScaleTurnsThemOff()
        Using V As OzPB = _Viewer("test1.jpg")
            V.OzInnerFit = True
            ' Test1 is 800×600 in a 400×300 viewer. Inner fit gives min(0.5, 0.5) = 0.5.
            Assert.Equal(0.5F, V.OzCurrentScale)
            V.OzOuterFit = True
            Assert.False(V.OzInnerFit)
            V.Size = New Size(1600, 600)
            ' The outer fit follows the resize: 1600×600 gives max(2, 1) = 2.
            Assert.Equal(2.0F, V.OzCurrentScale)
            V.OzCurrentScale = 1
            Assert.False(V.OzOuterFit Or V.OzInnerFit)
            V.Size = New Size(400, 300)
            ' Setting a scale turned both fits off, so a resize leaves the scale at 1.
            Assert.Equal(1.0F, V.OzCurrentScale)
        End Using
    End Sub

    <Fact>
    Public Sub _Alignment_OneTrueClearsItsGroup_FalseChangesNothingElse_NoneIsCentre()
        Using V As OzPB = _Viewer("test2.jpg")
            V.OzInnerFit = True
            Dim Changed As Integer = 0
            AddHandler V.OzAlignChanged, Sub() Changed += 1
            V.OzAlignRight = True
            Assert.False(V.OzAlignWidthCenter Or V.OzAlignLeft)
            Assert.Equal(0, V.OzSpaceRight)
            Assert.True(V.OzAlignHightCenter)
            V.OzAlignRight = False
            Assert.False(V.OzAlignLeft Or V.OzAlignWidthCenter)
            ' With no width alignment left, the image is centred, so the spare space is split
            ' evenly between the two sides.
            Assert.Equal(V.OzSpaceLeft, V.OzSpaceRight)
            ' One event is counted for setting OzAlignRight to True and one for setting it back to
            ' False.
            Assert.Equal(2, Changed)
        End Using
    End Sub

    ''' <summary> Of an image larger than the control, a new layout shows the aligned part </summary>
    <Fact>
    Public Sub _Alignment_OfALargeImage_ShowsThatPart()
        Using V As OzPB = _Viewer("test3.jpg")
            V.OzCurrentScale = 1
            V.OzAlignBottom = True
            V.OzAlignLeft = True
            ' Test3 is 1200×900 at scale 1 in a 400×300 viewer. Bottom-left shows x from 0 and y
            ' from 900−300 = 600.
            Assert.Equal(New Rectangle(0, 600, 400, 300), V.OzDisplayRectangle)
            V.OzAlignWidthCenter = True
            ' Centred in width, the rectangle starts at (1200−400)/2 = 400.
            Assert.Equal(400, V.OzDisplayRectangle.X)
        End Using
    End Sub

    <Fact>
    Public Sub _Rotation_OneTrueClearsTheOthers_FlipKeepsTheSize_AChangeClearsTheSelection()
        Using V As OzPB = _Viewer("test1.jpg")
            V.OzRotateLeft = True
            Assert.Equal(New Size(600, 800), V.OzImageSize)
            V.OzSelectedRectangle = New Rectangle(10, 10, 50, 50)
            V.OzFlipVertical = True
            Assert.False(V.OzRotateLeft)
            Assert.Equal(New Size(800, 600), V.OzImageSize)
            Assert.True(V.OzSelectedRectangle.IsEmpty)
            ' Test1 is red at the top: flipped, the bottom row is the red one.
            Assert.True(V.OzSrcBitmap.GetPixel(0, 0).G < 40)
            Using Bmp As Bitmap = _Shot(V)
                Assert.True(Bmp.GetPixel(200, 290).G < Bmp.GetPixel(200, 10).G)
            End Using
            V.OzFlipVertical = False
            ' Clearing the flip does not select no-rotation.
            Assert.False(V.OzNoRotation)
            Assert.Equal(New Size(800, 600), V.OzImageSize)
        End Using
    End Sub

    <Fact>
    Public Sub _AFailedLoad_ThrowsApplicationException_AndKeepsTheImage()
        Using V As OzPB = _Viewer("test2.jpg")
            ' This writes a text file under an image name in the current directory, so the load
            ' fails on its content, not on a missing file.
            IO.File.WriteAllText("notimage.jpg", "text")
            Assert.Throws(Of ApplicationException)(Sub() V.OzImageFile = "notimage.jpg")
            Assert.Equal("test2.jpg", V.OzImageFile)
            Assert.Equal(New Size(480, 640), V.OzImageSize)
        End Using
    End Sub

    <Fact>
    Public Sub _ADisplayRectangleWithoutWidth_ThrowsArgumentException()
        Using V As OzPB = _Viewer("test1.jpg")
            Assert.Throws(Of ArgumentException)(Sub() V.OzDisplayRectangle = New Rectangle(0, 0, 0, 10))
        End Using
    End Sub

    ''' <summary> A new source, no image included: the event, no selection, the limits of its size </summary>
    <Fact>
    Public Sub _ANewSource_RaisesTheEvent_ClearsTheSelection_AndSetsTheLimits()
        Using V As OzPB = _Viewer("test1.jpg")
            V.OzSelectedRectangle = New Rectangle(10, 10, 50, 50)
            V.OzMinimumWidth = 20
            Dim Files As New List(Of String)
            AddHandler V.OzImageFileChanged, Sub(s, e) Files.Add(e.ImageFile)
            Using Bmp As New Bitmap("test2.jpg")
                ' After a bitmap source is set, the limits are reset: minimum width 0 and maximum
                ' height taken from the image's 640 rows.
                V.OzSrcBitmap = Bmp
            End Using
            Assert.Equal(New Size(480, 640), V.OzImageSize)
            Assert.True(V.OzSelectedRectangle.IsEmpty)
            Assert.Equal(0, V.OzMinimumWidth)
            Assert.Equal(640, V.OzMaximumHeight)
            V.OzImageFile = ""
            ' The bitmap source reports "*" and the empty file name reports "". The empty name
            ' also leaves the size empty.
            Assert.Equal({"*", ""}, Files)
            Assert.Equal(Size.Empty, V.OzImageSize)
        End Using
    End Sub

End Class
