''' <summary> The build and the start, through Form1 </summary>
Public Class StartTests

    <Fact>
    Public Sub _Start_FillsTheLabelsFromTheEmptyViewer()
        ' The assertions read the labels exactly as the form shows them right after _Start, before
        ' any image has been loaded. The size label expects a leading space, and the viewer label
        ' must echo the viewer's own Width×Height.
        Using F As Form1 = _Start()
            Assert.Equal(" 原寸 0×0", F._L_ImgSiz.Text)
            Assert.Equal(F._PB.Size.Width & "×" & F._PB.Size.Height, F._L_PB.Text)
            Assert.True(F._ChkB_OutFit.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub _FileButton_ShowsTest1()
        Using F As Form1 = _Start()
            ' PerformClick runs the button's Click handler synchronously, so the label and text
            ' box can be checked on the next line.
            F._B_File.PerformClick()
            Assert.Equal("test1.jpg", F._L_File.Text)
            Assert.Equal("test1.jpg", F._TB_File.Text)
            Assert.Equal(" 原寸 800×600", F._L_ImgSiz.Text)
        End Using
    End Sub

    ''' <summary> The file event raised off the UI thread still sets the label and reads the status </summary>
    <Fact>
    Public Sub _FileEvent_FromAWorkerThread_SetsTheLabelAndTheStatus()
        ' With this flag on, WinForms throws InvalidOperationException when a control is touched
        ' from a thread other than its creator. So the handler passes only if it marshals its
        ' label updates to the UI thread.
        Control.CheckForIllegalCrossThreadCalls = True
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            ' The label is cleared first so that the final assertion proves the handler wrote the
            ' scale again, rather than the value being left over from the earlier load.
            F._L_Scl.Text = ""
            ' This reads the event's hidden delegate field on OzPB by reflection. Invoking it
            ' directly runs every attached handler on the worker thread and bypasses OzPB's own
            ' raising code.
            Dim _Event As [Delegate] = CType(GetType(OzPB).GetField("OzImageFileChangedEvent", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F._PB), [Delegate])
            Dim _T As New Threading.Thread(Sub() _Event.DynamicInvoke(F._PB, New OzPB.OzImageFileChangedEventArgs("other.jpg")))
            ' An empty result means _Log collected nothing while the worker ran.
            Assert.Equal("", _Log(Sub()
                                      _T.Start()
                                      ' The UI thread keeps processing messages while the worker
                                      ' is alive. If the handler marshals back with a blocking
                                      ' call, a UI thread that only waited would leave both
                                      ' threads stuck.
                                      While _T.IsAlive
                                          _Pump()
                                      End While
                                  End Sub))
            Assert.Equal("other.jpg", F._L_File.Text)
            Assert.Equal(F._PB.OzCurrentScale.ToString, F._L_Scl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub _ImgButton_ShowsTest3AsABitmap()
        Using F As Form1 = _Start()
            F._B_Img.PerformClick()
            ' A bitmap source has no file, so the file label shows "*" instead of a name.
            Assert.Equal("*", F._L_File.Text)
            Assert.Equal(" 原寸 1200×900", F._L_ImgSiz.Text)
        End Using
    End Sub

    ''' <summary> Under Mono the clipboard holds no image: the viewer's message, the image kept </summary>
    <Fact>
    Public Sub _ClipButton_ShowsTest2OrTheNoImageMessage()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._B_Clip.PerformClick()
            ' The test accepts two outcomes. A clipboard image gives the file "#" and test2's
            ' 480×640 size; no image gives the message while the previous 800×600 image stays.
            If F._PB.OzImageFile = "#" Then
                Assert.Equal(" 原寸 480×640", F._L_ImgSiz.Text)
            Else
                Assert.Equal("クリップボードに画像がありません", F._StsMsg3.Text)
                Assert.Equal(" 原寸 800×600", F._L_ImgSiz.Text)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub _FileNameBox_LoadsWhenLeft_AndAWrongPathKeepsTheImageAndLogs()
        Using F As Form1 = _Start()
            F._TB_File.Text = "test2.jpg"
            ' The text box loads only when focus leaves it, so the Leave handler is raised
            ' directly instead of relying on focus changes.
            _Raise(F._TB_File, "OnLeave", EventArgs.Empty)
            Assert.Equal("test2.jpg", F._L_File.Text)
            Assert.Equal(" 原寸 480×640", F._L_ImgSiz.Text)
            F._TB_File.Text = "nofile.jpg"
            ' A missing file must not escape as an exception from the handler. Its
            ' ApplicationException text ends up in what _Log returns, and the viewer keeps test2.
            Assert.Contains("ApplicationException", _Log(Sub() _Raise(F._TB_File, "OnLeave", EventArgs.Empty)))
            Assert.Equal(" 原寸 480×640", F._L_ImgSiz.Text)
            Assert.Equal("test2.jpg", F._PB.OzImageFile)
        End Using
    End Sub

    <Fact>
    Public Sub _FileNameBox_EmptyLoadsNothing()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._TB_File.Text = ""
            ' Leaving the box empty must not replace the loaded test1.
            _Raise(F._TB_File, "OnLeave", EventArgs.Empty)
            Assert.Equal(" 原寸 800×600", F._L_ImgSiz.Text)
        End Using
    End Sub

    ''' <summary> Checking ｲﾝﾅｰﾌｨｯﾄ while ｱｳﾀｰﾌｨｯﾄ is on: the inner fit, at the smaller ratio </summary>
    <Fact>
    Public Sub _Fit_CheckingOneClearsTheOther()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            Dim Cs As Size = F._PB.ClientSize
            F._ChkB_InFit.Checked = True
            Assert.True(F._ChkB_InFit.Checked)
            Assert.False(F._ChkB_OutFit.Checked)
            ' Inner fit uses the smaller ratio and outer fit the larger. For a 500×300 client, the
            ' ratios are 0.625 and 0.5, so inner shows 0.5 and outer 0.625. The Single's ToString
            ' is compared to match the label's formatting.
            Assert.Equal(CSng(Math.Min(Cs.Width / 800, Cs.Height / 600)).ToString, F._L_Scl.Text)
            F._ChkB_OutFit.Checked = True
            Assert.False(F._ChkB_InFit.Checked)
            Assert.Equal(CSng(Math.Max(Cs.Width / 800, Cs.Height / 600)).ToString, F._L_Scl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub _Alignment_MovesTheImageToThatSide()
        Using F As Form1 = _Start()
            F._TB_File.Text = "test2.jpg"
            _Raise(F._TB_File, "OnLeave", EventArgs.Empty)
            F._ChkB_InFit.Checked = True
            F._RB_L.Checked = True
            Assert.Equal("0", F._L_Spc_L.Text)
            ' Test2 at inner fit is narrower than the viewer. Aligning left puts all of the spare
            ' width on the right, and aligning right puts it all on the left.
            Assert.True(CInt(F._L_Spc_R.Text) > 100)
            F._RB_R.Checked = True
            Assert.Equal("0", F._L_Spc_R.Text)
            Assert.True(CInt(F._L_Spc_L.Text) > 100)
        End Using
    End Sub

    <Fact>
    Public Sub _Rotation_TurnsTheImage()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            F._RB_RotR.Checked = True
            Assert.Equal(" 原寸 600×800", F._L_ImgSiz.Text)
            ' Test1 runs red at the top to yellow at the bottom: turned right, red is on the right.
            Using Bmp As Bitmap = _Shot(F._PB)
                Dim Cs As Size = F._PB.ClientSize
                ' Red (255,0,0) and yellow (255,255,0) differ only in green. After the turn, the
                ' pixel 20 right of centre must be redder, so its green is lower than the pixel 20
                ' left of centre.
                Assert.True(Bmp.GetPixel(Cs.Width \ 2 + 20, Cs.Height \ 2).G < Bmp.GetPixel(Cs.Width \ 2 - 20, Cs.Height \ 2).G)
            End Using
            F._RB_RotNon.Checked = True
            Assert.Equal(" 原寸 800×600", F._L_ImgSiz.Text)
        End Using
    End Sub

    <Fact>
    Public Sub _Alpha_DrawsTheImageThatOpaque_NonNumericIgnored()
        Using F As Form1 = _Start()
            F._B_File.PerformClick()
            Dim Mid As New Point(F._PB.ClientSize.Width \ 2, F._PB.ClientSize.Height \ 2)
            ' The red channel at the centre at full opacity is the reference for the half-alpha
            ' check.
            Dim Full As Integer = _Shot(F._PB).GetPixel(Mid.X, Mid.Y).R
            F._TB_Alpha.Text = "0.5"
            _Raise(F._TB_Alpha, "OnLeave", EventArgs.Empty)
            Assert.Equal(0.5F, F._PB.OzAlpha)
            ' At alpha 0.5, the centre red must be within ±10 of half the reference. A reference
            ' of 200 allows 90 to 110.
            Assert.InRange(CInt(_Shot(F._PB).GetPixel(Mid.X, Mid.Y).R), Full \ 2 - 10, Full \ 2 + 10)
            F._TB_Alpha.Text = "abc"
            ' Non-numeric text is ignored, so OzAlpha stays at the last valid 0.5.
            _Raise(F._TB_Alpha, "OnLeave", EventArgs.Empty)
            Assert.Equal(0.5F, F._PB.OzAlpha)
        End Using
    End Sub

    ''' <summary> Test3 at the outer fit shows 1200×530 of it; the boxes move and widen that part </summary>
    <Fact>
    Public Sub _DisplayBoxes_ShowThatPart()
        Using F As Form1 = _Start()
            F._B_Img.PerformClick()
            ' No Leave is raised here; setting the text alone changes the display rectangle. Doing
            ' so also clears the outer fit, as the next assertion checks.
            F._TB_DspY.Text = "0"
            Assert.Equal(0, F._PB.OzDisplayRectangle.Y)
            Assert.False(F._ChkB_OutFit.Checked)
            F._TB_DspH.Text = "900"
            Assert.Equal(New Rectangle(0, 0, 1200, 900), F._PB.OzDisplayRectangle)
            ' With all 900 rows shown, the scale is the client height over 900. It is compared to
            ' three decimal places because it is a Single.
            Assert.Equal(F._PB.ClientSize.Height / 900.0F, F._PB.OzCurrentScale, 3)
            Assert.Equal("900", F._TB_DspH.Text)
        End Using
    End Sub

    ''' <summary> The hook stand-in reports the pointer: screen point, then the point in the viewer </summary>
    <Fact>
    Public Sub _PointerPosition_InTheStatusStrip()
        Using F As Form1 = _Start()
            Dim P As Point = F._PB.PointToScreen(New Point(30, 40))
            ' The cursor first moves to an offset point, so that arriving at P is a real move even
            ' if the cursor already sat there. Messages are pumped after each move.
            For Each At As Point In {P + New Size(5, 5), P}
                Cursor.Position = At
                _Pump(200)
            Next
            Assert.Equal(P.ToString, F._StsMsg1.Text)
            Assert.Equal(New Point(30, 40).ToString, F._StsMsg2.Text)
        End Using
    End Sub

    ''' <summary> _Test2: the two viewers render test1 and test2, cross-faded into _PB; the last frame is test2 </summary>
    <Fact>
    Public Sub _Test2_CrossFadesTwoViewersIntoPB()
        Using F As Form1 = _Start()
            ' Two new viewers are passed in as the two sources that get cross-faded. Afterwards
            ' _PB holds a bitmap, hence "*", with test1's 800×600 size.
            F._Test2(0, New OzPB, New OzPB)
            Assert.Equal("*", F._PB.OzImageFile)
            Assert.Equal(New Size(800, 600), F._PB.OzImageSize)
            ' Test2 (blue to cyan) fills 800×600 at its inner fit, centred: its middle is blue.
            Dim C As Color = F._PB.OzSrcBitmap.GetPixel(400, 300)
            ' The colour is passed as the failure message so a mismatch shows the actual pixel.
            Assert.True(C.B > 200 AndAlso C.R < 50, C.ToString)
        End Using
    End Sub

End Class
