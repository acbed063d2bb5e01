''' <summary> The selection, through Form1, then the rules it rests on </summary>
Public Class SelectionTests

    ''' <summary> Test1 at scale 1 from the top-left corner: client points are image points </summary>
    Private Function _Plain() As Form1
        Dim _F As Form1 = _Start()
        _F._B_File.PerformClick()
        _F._PB.OzCurrentScale = 1
        _F._RB_T.Checked = True
        _F._RB_L.Checked = True
        Return _F
    End Function

    <Fact>
    Public Sub _MouseSelection_FillsTheBoxes_TheLabels_AndThePreview()
        ' _Plain shows test1, which the other tests show as 800×600, so the clamping tests below
        ' take 800 and 600 as the image's right and bottom edges.
        Using F As Form1 = _Plain()
            ' From (100,50) to (300,150) the selection is 300−100 = 200 wide and 150−50 = 100
            ' high.
            _Drag(F._PB, 100, 50, 300, 150)
            Assert.Equal(New Rectangle(100, 50, 200, 100), F._PB.OzSelectedRectangle)
            Assert.Equal({"100", "50", "200", "100"}, {F._TB_SelX.Text, F._TB_SelY.Text, F._TB_SelW.Text, F._TB_SelH.Text})
            Assert.Equal(" 選択枠       100 , 50 , 200 , 100", F._L_SelRect.Text)
            ' The ratio shown is height over width: 100 / 200 = 0.50.
            Assert.Equal("0.50", F._L_Asp.Text)
            Assert.Equal(New Size(200, 100), F._PB_Sel.OzImageSize)
        End Using
    End Sub

    <Fact>
    Public Sub _PointMode_AFirstClickFixesACorner_TheRectangleFollows_ASecondFixesTheOther()
        Using F As Form1 = _Plain()
            F._CbBx_SelMode.SelectedIndex = 1
            Assert.Equal(OzPB._EnumSelMode.PointMode, F._PB.OzSelectMode)
            ' The first click fixes (300,200), and a move with no button stretches the rectangle
            ' to the pointer, ordering the corners so a point up and left still gives (250,120) to
            ' (300,200), 50×80.
            _Mouse(F._PB, "OnMouseDown", 300, 200)
            _Mouse(F._PB, "OnMouseUp", 300, 200)
            _Mouse(F._PB, "OnMouseMove", 250, 120, MouseButtons.None)
            Assert.Equal(New Rectangle(250, 120, 50, 80), F._PB.OzSelectedRectangle)
            ' The second click fixes (200,100), so the rectangle is (200,100) to (300,200), and
            ' the later move to (10,10) leaves it unchanged.
            _Mouse(F._PB, "OnMouseDown", 200, 100)
            _Mouse(F._PB, "OnMouseUp", 200, 100)
            _Mouse(F._PB, "OnMouseMove", 10, 10, MouseButtons.None)
            Assert.Equal(New Rectangle(200, 100, 100, 100), F._PB.OzSelectedRectangle)
            Assert.Equal("100", F._TB_SelW.Text)
        End Using
    End Sub

    <Fact>
    Public Sub _SetButton_AppliesTheBoxes_AnEmptyBoxLogsAndChangesNothing()
        Using F As Form1 = _Plain()
            F._TB_SelX.Text = "10" : F._TB_SelY.Text = "20" : F._TB_SelW.Text = "30" : F._TB_SelH.Text = "40"
            F._B_SetRect.PerformClick()
            Assert.Equal(New Rectangle(10, 20, 30, 40), F._PB.OzSelectedRectangle)
            ' With a box empty, the click only writes to the log, which _Log catches through a
            ' trace listener, and the previous rectangle stays.
            F._TB_SelW.Text = ""
            Assert.Contains("by test", _Log(Sub() F._B_SetRect.PerformClick()))
            Assert.Equal(New Rectangle(10, 20, 30, 40), F._PB.OzSelectedRectangle)
        End Using
    End Sub

    ''' <summary> The frame in its colour and width, solid or dashed, the handles in theirs </summary>
    <Fact>
    Public Sub _Look_FrameAndHandles()
        Using F As Form1 = _Plain()
            F._TB_LinW.Text = "3"
            F._ChkB_Dot.Checked = False
            F._PB.OzSelectedRectangleColor = Color.Lime
            F._PB.OzSelectedRectangle = New Rectangle(100, 100, 200, 100)
            Dim Bmp As Bitmap = _Shot(F._PB)
            ' A 3-wide frame on the top edge y = 100 covers rows 99 to 101; the samples stop short
            ' of the corners, where the handles are drawn.
            For X As Integer = 120 To 280 Step 7
                For Y As Integer = 99 To 101
                    Assert.Equal(Color.Lime.ToArgb, Bmp.GetPixel(X, Y).ToArgb)
                Next
            Next
            ' (302,202) lies just outside the bottom-right corner (300,200), inside the handle,
            ' which is red.
            Assert.Equal(Color.Red.ToArgb, Bmp.GetPixel(302, 202).ToArgb)
            F._ChkB_Dot.Checked = True
            Bmp = _Shot(F._PB)
            Assert.Contains(Enumerable.Range(120, 40).Select(Function(X) Bmp.GetPixel(X, 100).ToArgb), Function(C) C <> Color.Lime.ToArgb)
            ' The 枠 button's colour dialog, cancelled, leaves the frame's colour as it was.
            Using T As New Timer With {.Interval = 100}
                ' The colour dialog is modal, so this timer ticks inside its message loop and
                ' cancels every form other than F, which lets PerformClick return.
                AddHandler T.Tick, Sub()
                                       For Each D As Form In Application.OpenForms.OfType(Of Form).Where(Function(W) W IsNot F).ToList
                                           D.DialogResult = DialogResult.Cancel
                                       Next
                                   End Sub
                T.Start()
                F._B_Lcol.PerformClick()
            End Using
            Assert.Equal(Color.Lime.ToArgb, F._PB.OzSelectedRectangleColor.ToArgb)
            Assert.Equal(Color.Lime.ToArgb, F._B_Lcol.BackColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub _Limits_HoldForMouseAndSet()
        Using F As Form1 = _Plain()
            F._TB_MaxW.Text = "150"
            F._TB_MinH.Text = "60"
            ' The drag would make 300×20; the maximum width cuts it to 150 and the minimum height
            ' raises it to 60.
            _Drag(F._PB, 100, 100, 400, 120)
            Assert.Equal(New Rectangle(100, 100, 150, 60), F._PB.OzSelectedRectangle)
            F._TB_Asp.Text = "2"
            ' With a ratio of 2, the height comes from the width, 50 × 2 = 100, and the typed 10
            ' is ignored.
            F._TB_SelW.Text = "50" : F._TB_SelH.Text = "10"
            F._B_SetRect.PerformClick()
            Assert.Equal(New Size(50, 100), F._PB.OzSelectedRectangle.Size)
            Assert.Equal("2.00", F._L_Asp.Text)
        End Using
    End Sub

    <Fact>
    Public Sub _Copy_PutsAFinishedSelectionOnTheClipboard()
        Using F As Form1 = _Plain()
            F._ChkB_Clip.Checked = True
            ' The clipboard is put to text first, so it holds an image only if the finished drag
            ' put one there.
            Clipboard.SetText("none")
            _Drag(F._PB, 10, 10, 60, 40)
            Assert.True(Clipboard.ContainsImage)
        End Using
    End Sub

    ''' <summary> Dragging inside the selection moves it; a corner handle resizes it about the opposite corner </summary>
    <Fact>
    Public Sub _DraggingInside_Moves_AHandle_Resizes()
        Using F As Form1 = _Plain()
            _Drag(F._PB, 100, 100, 200, 200)
            ' Grabbing inside the selection and moving by (+20,−10) shifts it from (100,100) to
            ' (120,90) and keeps its size.
            _Drag(F._PB, 150, 150, 170, 140)
            Assert.Equal(New Rectangle(120, 90, 100, 100), F._PB.OzSelectedRectangle)
            ' The bottom-right corner is (220,190), so (221,191) grabs its handle; dragging to
            ' (250,300) gives 130×210.
            _Drag(F._PB, 221, 191, 250, 300)
            Assert.Equal(New Rectangle(120, 90, 130, 210), F._PB.OzSelectedRectangle)
            ' The top-left handle dragged past the opposite corner (250,300) to (300,350) makes
            ' that corner the top-left, which gives 50×50.
            _Drag(F._PB, 119, 89, 300, 350)
            Assert.Equal(New Rectangle(250, 300, 50, 50), F._PB.OzSelectedRectangle)
        End Using
    End Sub

    ''' <summary> A selection stays inside the image, by the mouse and when set </summary>
    <Fact>
    Public Sub _TheSelection_StaysInsideTheImage()
        Using F As Form1 = _Plain()
            ' A rectangle that runs past the right or bottom edge is shifted back in, keeping its
            ' size: 780 + 50 > 800, so X becomes 750, and Y becomes 560.
            F._PB.OzSelectedRectangle = New Rectangle(780, 590, 50, 40)
            Assert.Equal(New Rectangle(750, 560, 50, 40), F._PB.OzSelectedRectangle)
            ' A negative X is raised to 0, and a width over 800 is cut to 800.
            F._PB.OzSelectedRectangle = New Rectangle(-5, 0, 900, 10)
            Assert.Equal(New Rectangle(0, 0, 800, 10), F._PB.OzSelectedRectangle)
            _Drag(F._PB, 750, 300, 850, 350)
            Assert.Equal(800, F._PB.OzSelectedRectangle.Right)
        End Using
    End Sub

    ''' <summary> The aspect ratio fixes the height from the width, within the room the image leaves </summary>
    <Fact>
    Public Sub _AspectRatio_FixesTheHeight()
        Using F As Form1 = _Plain()
            F._TB_Asp.Text = "0.5"
            _Drag(F._PB, 100, 100, 300, 120)
            Assert.Equal(New Rectangle(100, 100, 200, 100), F._PB.OzSelectedRectangle)
            ' Width 600 would need height 300, but only 600 − 500 = 100 rows are left below y =
            ' 500, so the height is 100 and the width goes back to 200 to keep the ratio.
            _Drag(F._PB, 100, 500, 700, 510)
            Assert.Equal(New Rectangle(100, 500, 200, 100), F._PB.OzSelectedRectangle)
        End Using
    End Sub

End Class
