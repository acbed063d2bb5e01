Imports System.Reflection

''' <summary> The wheel, keys, menu, drop, drag-out and comment, through Form1, with the rules they rest on </summary>
Public Class InputTests

    ''' <summary> A private member of the viewer (its menu, its tooltip) </summary>
    Private Function _Field(ByVal _V As OzPB, ByVal _Name As String) As Object
        Return GetType(OzPB).GetField(_Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(_V)
    End Function

    ''' <summary> The wheel zooms by 1.2 a notch about the pointer and turns the fit off; off, it does nothing </summary>
    <Fact>
    Public Sub _Wheel_ZoomsAboutThePointer()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            Dim S As Single = F._PB.OzCurrentScale
            _Mouse(F._PB, "OnMouseWheel", 300, 200, MouseButtons.None, 120)
            Assert.False(F._ChkB_OutFit.Checked)
            Assert.Equal(S * 1.2F, F._PB.OzCurrentScale, 4)
            Assert.Equal(F._PB.OzCurrentScale.ToString, F._L_Scl.Text)
            Dim Under As Func(Of Single) = Function() F._PB.OzDisplayRectangle.X + 300 / F._PB.OzCurrentScale
            Dim Before As Single = Under()
            _Mouse(F._PB, "OnMouseWheel", 300, 200, MouseButtons.None, 240)
            Assert.InRange(Under(), Before - 1.5F, Before + 1.5F)
            F._ChkB_Whl.Checked = False
            S = F._PB.OzCurrentScale
            _Mouse(F._PB, "OnMouseWheel", 300, 200, MouseButtons.None, 120)
            Assert.Equal(S, F._PB.OzCurrentScale)
        End Using
    End Sub

    ''' <summary> An arrow key moves the view a tenth of the visible size; off, the key is not the viewer's </summary>
    <Fact>
    Public Sub _ArrowKeys_MoveTheView()
        Using F As Form1 = _Start()
            F._B_Img.PerformClick()
            Dim IsInput As MethodInfo = GetType(Control).GetMethod("IsInputKey", BindingFlags.NonPublic Or BindingFlags.Instance)
            Assert.False(CBool(IsInput.Invoke(F._PB, New Object() {Keys.Down})))
            F._ChkB_AlwMov.Checked = True
            Assert.True(CBool(IsInput.Invoke(F._PB, New Object() {Keys.Down})))
            Dim D As Rectangle = F._PB.OzDisplayRectangle
            _Raise(F._PB, "OnKeyDown", New KeyEventArgs(Keys.Down))
            Assert.InRange(F._PB.OzDisplayRectangle.Y - D.Y, D.Height \ 10 - 1, D.Height \ 10 + 1)
            Assert.Equal(F._PB.OzDisplayRectangle.Y.ToString, F._TB_DspY.Text)
            _Raise(F._PB, "OnKeyDown", New KeyEventArgs(Keys.Up))
            _Raise(F._PB, "OnKeyDown", New KeyEventArgs(Keys.Up))
            Assert.InRange(D.Y - F._PB.OzDisplayRectangle.Y, D.Height \ 10 - 1, D.Height \ 10 + 1)
        End Using
    End Sub

    ''' <summary> A right click opens the menu, its items enabled by their boxes; リセット and クリア do their part </summary>
    <Fact>
    Public Sub _Menu_ItemsEnabledByTheirBoxes_ResetAndClear()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._ChkB_Reset.Checked = True
            F._ChkB_Clr.Checked = True
            F._RB_RotL.Checked = True
            F._PB.OzCurrentScale = 2
            _Mouse(F._PB, "OnMouseUp", 50, 50, MouseButtons.Right)
            Dim Mnu As ContextMenuStrip = CType(_Field(F._PB, "_Mnu"), ContextMenuStrip)
            Assert.True(Mnu.Visible)
            Assert.Equal({True, True, False}, Mnu.Items.Cast(Of ToolStripItem).Select(Function(I) I.Enabled))
            Mnu.Items(0).PerformClick()
            Assert.True(F._RB_RotNon.Checked)
            Assert.Equal(" 原寸 800×600", F._L_ImgSiz.Text)
            Dim D As Rectangle = F._PB.OzDisplayRectangle
            Assert.InRange(D.X * 2 + D.Width, 799, 801)
            Mnu.Items(1).PerformClick()
            Assert.Equal("", F._L_File.Text)
            Assert.Equal(" 原寸 0×0", F._L_ImgSiz.Text)
            Mnu.Close()
            F._ChkB_Mnu.Checked = False
            _Mouse(F._PB, "OnMouseUp", 50, 50, MouseButtons.Right)
            Assert.False(Mnu.Visible)
        End Using
    End Sub

    ''' <summary> A dropped file is shown; with OzNormalDrop the drop is the host's </summary>
    <Fact>
    Public Sub _Drop_ShowsTheFile_NormalDropLeavesItToTheHost()
        Using F As Form1 = _Start()
            Dim Drop As Func(Of String, DragEventArgs) = Function(File) New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {File}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
            Dim E As DragEventArgs = Drop("test2.jpg")
            _Raise(F._PB, "OnDragEnter", E)
            Assert.Equal(DragDropEffects.Copy, E.Effect)
            _Raise(F._PB, "OnDragDrop", E)
            Assert.Equal("test2.jpg", F._L_File.Text)
            Assert.Equal(" 原寸 480×640", F._L_ImgSiz.Text)
            Dim HostDrops As Integer = 0
            AddHandler F._PB.DragDrop, Sub() HostDrops += 1
            F._PB.OzNormalDrop = True
            _Raise(F._PB, "OnDragDrop", Drop("test3.jpg"))
            Assert.Equal(1, HostDrops)
            Assert.Equal("test2.jpg", F._PB.OzImageFile)
        End Using
    End Sub

    ''' <summary>
    ''' With both 外部D boxes on, a real drag (xdotool moves and presses the pointer) carries the
    ''' selected image out of the viewer, and the preview takes it.
    ''' </summary>
    <Fact>
    Public Sub _DragOut_CarriesTheSelectionToThePreview()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._ChkB_Outer.Checked = True
            F._ChkB_OutDrag.Checked = True
            F._PB.OzSelectedRectangle = New Rectangle(100, 100, 50, 40)
            F._PB_Sel.OzImageFile = ""
            Dim From As Point = F._PB.PointToScreen(New Point(200, 150))
            Dim [To] As Point = F._PB_Sel.PointToScreen(New Point(30, 30))
            Dim Steps As String() = {
                "mousemove " & From.X & " " & From.Y, "mousedown 1", "mousemove " & From.X + 20 & " " & From.Y + 20,
                "mousemove " & [To].X & " " & [To].Y, "mousemove " & [To].X + 2 & " " & [To].Y + 2, "mouseup 1"}
            Dim Hand As New Threading.Thread(
                Sub()
                    For Each S As String In Steps
                        Threading.Thread.Sleep(300)
                        Process.Start("xdotool", S).WaitForExit()
                    Next
                End Sub)
            Hand.Start()
            Do While Hand.IsAlive
                _Pump()
            Loop
            _Pump(300)
            Assert.Equal(New Size(50, 40), F._PB_Sel.OzImageSize)
            Assert.Equal(New Rectangle(100, 100, 50, 40), F._PB.OzSelectedRectangle)
        End Using
    End Sub

    ''' <summary> The comment, applied when its box is left, is drawn at the top-left and is the tooltip </summary>
    <Fact>
    Public Sub _Comment_DrawnAndAsTooltip()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._TB_Cmnt.Text = "■■■■"
            _Raise(F._TB_Cmnt, "OnLeave", EventArgs.Empty)
            F._ChkB_Comnt.Checked = True
            F._ChkB_TT.Checked = True
            Dim Bmp As Bitmap = _Shot(F._PB)
            Assert.Contains(Enumerable.Range(0, 40).Select(Function(X) Bmp.GetPixel(X, 8).ToArgb), Function(C) C = Color.Blue.ToArgb)
            Dim TT As ToolTip = CType(_Field(F._PB, "_TT"), ToolTip)
            Assert.Equal("■■■■", TT.GetToolTip(F._PB))
            F._ChkB_Comnt.Checked = False
            Assert.Equal("", TT.GetToolTip(F._PB))
        End Using
    End Sub

End Class
