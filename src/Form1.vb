' Drives an OzPB image viewer (_PB) from a test form. Checkboxes, text boxes, a combo box and
' colour buttons each push one setting into the viewer. The viewer's change events flow back and
' refresh the status through _GetSts. Handlers check _Inz and do not push control values into the
' viewer while it is set. Viewer events may arrive off the UI thread, so they check InvokeRequired
' and marshal through delegates before touching controls. Exceptions go to _LogOut, except an
' ApplicationException from the load buttons, whose message is shown in _StsMsg3.
#Region " Imports "

Imports OzPB

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " _KMH MouseHoock "

    ''' <summary> MouseHoock </summary>
    Friend WithEvents _KMH As OzKMHook.MyKeyMouseHook

#End Region

#Region " Me_Load Form Load "

    ''' <summary>
    ''' Runs before the form is first displayed and configures layout and the hook before Me_Shown
    ''' reads the status. Making both the split panel and the viewer transparent lets the parent
    ''' background show through where the viewer draws nothing.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            Me.Location = New Point(100, 100)

            _SC.SplitterDistance = 380
            _SC.Panel1.BackColor = Color.Transparent
            _PB.BackColor = Color.Transparent

            ''' <summary> Empty </summary>
            _PB.OzImageFile = ""
            ''' <summary> MouseDown check </summary>
            _KMH.CheckMouse = True
            ''' <summary> MouseMove rose the event </summary>
            _KMH.MoveEvent = True
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shown fires after Load, once the form is on screen, so the first status read sees the viewer
    ''' with the settings from Me_Load applied.
    ''' </summary>
    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        _GetSts()
    End Sub

#End Region

#Region " _PB Eventes "

    ''' <summary>
    ''' Raised by the viewer when its image file changes, possibly from a worker thread. Invoke is
    ''' synchronous, so the label is set before _GetSts runs, in the same order as on the UI thread.
    ''' </summary>
    Private Sub _PB_OzImageFileChanged(ByVal sender As Object, ByVal e As OzImageFileChangedEventArgs) Handles _PB.OzImageFileChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                ' The lambda captures e, so e.ImageFile is read on the UI thread while the calling
                ' thread waits for Invoke to return.
                Me.Invoke(New MethodInvoker(Sub() _L_File.Text = e.ImageFile))
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _L_File.Text = e.ImageFile
                _GetSts()
            End If
            ' Focus is handed back to the viewer after each change, so keyboard input goes to it
            ' again rather than to the last clicked control.
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the status is refreshed here; the event arguments are not used.
    ''' </summary>
    Private Sub _PB_OzScaleChanged(ByVal sender As Object, ByVal e As OzScaleChangedEventArgs) Handles _PB.OzScaleChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _GetSts()
            End If
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same marshal-then-refresh pattern as the scale handler.
    ''' </summary>
    Private Sub _PB_OzDisplayedRectangleChanged(ByVal sender As Object, ByVal e As OzDisplayedRectangleChangedEventArgs) Handles _PB.OzDisplayedRectangleChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _GetSts()
            End If
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the new selection into the four fields through _SetVal, with index 1 to 4 for X, Y,
    ''' Width and Height, and shows the selected part of the image in _PB_Sel. Example: a 30x40
    ''' selection at (10,20) calls _SetVal(1,10), (2,20), (3,30) and (4,40). This handler does not
    ''' return focus to the viewer.
    ''' </summary>
    Private Sub _PB_OzSelectedRectangleChanged(ByVal sender As Object, ByVal e As OzSelectedRectangleChangedEventArgs) Handles _PB.OzSelectedRectangleChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Interlocked with the worker thread
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
                ' Invoke with extra arguments passes the index and the coordinate to _SetVal as
                ' its parameters on the UI thread.
                Me.Invoke(New _DlgSet(AddressOf _SetVal), 1, e.SelectedRectangle.X)
                Me.Invoke(New _DlgSet(AddressOf _SetVal), 2, e.SelectedRectangle.Y)
                Me.Invoke(New _DlgSet(AddressOf _SetVal), 3, e.SelectedRectangle.Width)
                Me.Invoke(New _DlgSet(AddressOf _SetVal), 4, e.SelectedRectangle.Height)
                ' The image is wrapped in an Object array so that it reaches _SetImg as its single
                ' argument.
                Me.Invoke(New _DlgImg(AddressOf _SetImg), New Object() {_PB.OzSelectedImage})
            Else
                _GetSts()
                _SetVal(1, e.SelectedRectangle.X)
                _SetVal(2, e.SelectedRectangle.Y)
                _SetVal(3, e.SelectedRectangle.Width)
                _SetVal(4, e.SelectedRectangle.Height)
                _GetSts()

                ' OzSelectedImage can be Nothing. In that case _PB_Sel keeps the bitmap it had.
                If Not _PB.OzSelectedImage Is Nothing Then
                    _PB_Sel.OzSrcBitmap = _PB.OzSelectedImage
                    ' Invalidate schedules a repaint, so the new bitmap is drawn on the next
                    ' paint.
                    _PB_Sel.Invalidate()
                End If
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the scale handler, for alignment changes.
    ''' </summary>
    Private Sub _PB_OzAlignChanged(ByVal sender As Object, ByVal e As OzAlignChangedEventArgs) Handles _PB.OzAlignChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _GetSts()
            End If
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern, for rotation changes.
    ''' </summary>
    Private Sub _PB_OzRotationChanged(ByVal sender As Object, ByVal e As OzRotationChangedEventArgs) Handles _PB.OzRotationChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _GetSts()
            End If
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Size changes of the viewer also refresh the status and return focus to it.
    ''' </summary>
    Private Sub _PB_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _PB.SizeChanged
        Try
            If _Inz Then Exit Sub

            '''<summary>
            '''    Not interlocked with the worker thread, it is set
            '''</summary>
            If Me.InvokeRequired Then
                Me.Invoke(New _Dlg(AddressOf _GetSts))
            Else
                _GetSts()
            End If
            _PB.Focus()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region " _B Button "

    ''' <summary>
    ''' Loads test images by file name, relative to the working directory. With _ChkB_Loop checked
    ''' it runs 101 passes (0 to 100). Odd passes load test1.jpg and even passes load test2.jpg, so
    ''' both the first pass and the last pass show test2.jpg. Unchecked, it loads test1.jpg once.
    ''' </summary>
    Private Sub _B_File_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_File.Click
        Dim _Pass As Integer
        Try
            If _Inz Then Exit Sub
            ' The message is cleared and the status repainted at once, because the loop below
            ' keeps the UI thread busy.
            _StsMsg3.Text = ""
            _Sts.Refresh()

            If _ChkB_Loop.Checked Then
                For _Pass = 0 To 100
                    If (_Pass Mod 2) = 1 Then
                        _PB.OzImageFile = "test1.jpg"
                    Else
                        _PB.OzImageFile = "test2.jpg"
                    End If
                    ' DoEvents lets pending window messages such as repaints run between passes.
                    ' Without it the form would only show the final image once the loop ends.
                    Application.DoEvents()
                    _L_File.Text = _PB.OzImageFile
                    _StsMsg3.Text = _Pass.ToString
                    _Sts.Refresh()
                    _GetSts()
                Next
                _StsMsg3.Text = "done"
            Else
                _PB.OzImageFile = "test1.jpg"
                _L_File.Text = _PB.OzImageFile
                _GetSts()
            End If
        Catch tae As ApplicationException
            _StsMsg3.Text = tae.Message
            _Sts.Refresh()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Tests loading through the clipboard. A bitmap is read from disk, placed on the clipboard and
    ''' disposed, then "#" is assigned to OzImageFile. The loop parity matches _B_File_Click, and a
    ''' single run uses test2.jpg.
    ''' </summary>
    Private Sub _B_Clip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_Clip.Click
        Dim _Bmp As Bitmap
        Dim _Pass As Integer
        Try
            If _Inz Then Exit Sub
            _StsMsg3.Text = ""
            _Sts.Refresh()
            If _ChkB_Loop.Checked Then
                For _Pass = 0 To 100
                    If (_Pass Mod 2) = 1 Then
                        _Bmp = New Bitmap("test1.jpg")
                        Clipboard.SetImage(_Bmp)
                        _Bmp.Dispose()
                    Else
                        _Bmp = New Bitmap("test2.jpg")
                        Clipboard.SetImage(_Bmp)
                        _Bmp.Dispose()
                    End If
                    ' The clipboard already holds this pass's bitmap when "#" is assigned.
                    _PB.OzImageFile = "#"
                    Application.DoEvents()
                    ' The label shows whatever OzImageFile reports after the assignment.
                    _L_File.Text = _PB.OzImageFile
                    _StsMsg3.Text = _Pass.ToString
                    _Sts.Refresh()
                    _GetSts()
                Next
                _StsMsg3.Text = "done"
            Else
                _Bmp = New Bitmap("test2.jpg")
                Clipboard.SetImage(_Bmp)
                _Bmp.Dispose()

                _PB.OzImageFile = "#"
                _L_File.Text = _PB.OzImageFile
                _GetSts()
            End If
        Catch tae As ApplicationException
            _StsMsg3.Text = tae.Message
            _Sts.Refresh()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Hands bitmaps directly to the viewer through OzSrcBitmap instead of a file name. In the loop
    ''' each bitmap is disposed after DoEvents. A single run uses test3.jpg and does not dispose its
    ''' bitmap.
    ''' </summary>
    Private Sub _B_Img_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_Img.Click
        Dim _Bmp As Bitmap
        Dim _Pass As Integer
        Try
            If _Inz Then Exit Sub
            _StsMsg3.Text = ""
            _Sts.Refresh()
            If _ChkB_Loop.Checked Then
                For _Pass = 0 To 100
                    If (_Pass Mod 2) = 1 Then
                        _Bmp = New Bitmap("test1.jpg")
                    Else
                        _Bmp = New Bitmap("test2.jpg")
                    End If
                    _PB.OzSrcBitmap = _Bmp
                    Application.DoEvents()
                    _Bmp.Dispose()
                    ' OzImageFile is read back, so the label shows what the viewer reports as its
                    ' file after a bitmap was assigned.
                    _L_File.Text = _PB.OzImageFile
                    _StsMsg3.Text = _Pass.ToString
                    _Sts.Refresh()
                    _GetSts()
                Next
                _StsMsg3.Text = "done"
            Else
                _Bmp = New Bitmap("test3.jpg")
                _PB.OzSrcBitmap = _Bmp
                _L_File.Text = _PB.OzImageFile
                _GetSts()
            End If

        Catch tae As ApplicationException
            _StsMsg3.Text = tae.Message
            _Sts.Refresh()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region " Button Click "

    ''' <summary>
    ''' _ColDlg is shared by all three colour buttons, so the dialog opens on the last colour chosen
    ''' with any of them.
    ''' </summary>
    Private Sub _B_Hcol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Hcol.Click
        Try
            If _Inz Then Exit Sub
            ' The dialog's colour at OK is applied to both the button and the viewer; Cancel
            ' changes nothing. The button back colour mirrors the viewer setting.
            If _ColDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            _B_Hcol.BackColor = _ColDlg.Color
            _PB.OzGripHandleColor = _ColDlg.Color
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_Lcol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Lcol.Click
        Try
            If _Inz Then Exit Sub
            If _ColDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            _B_Lcol.BackColor = _ColDlg.Color
            _PB.OzSelectedRectangleColor = _ColDlg.Color
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_CCol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_CCol.Click
        Try
            If _Inz Then Exit Sub
            If _ColDlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            _B_CCol.BackColor = _ColDlg.Color
            _PB.OzCommentColor = _ColDlg.Color
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rectangle takes Integers, and the text box strings are converted implicitly. Empty or
    ''' non-numeric text throws InvalidCastException, which goes to _LogOut. Example: X "10", Y
    ''' "20", W "30", H "40" gives a 30x40 selection at (10,20).
    ''' </summary>
    Private Sub _B_SetRect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_SetRect.Click
        Try
            If _Inz Then Exit Sub
            _PB.OzSelectedRectangle = New Rectangle(_TB_SelX.Text, _TB_SelY.Text, _TB_SelW.Text, _TB_SelH.Text)
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region " _ChkB Checked Changed "

    ''' <summary>
    ''' InFit and OutFit are kept mutually exclusive. Checking InFit while OutFit is checked sets
    ''' OzInnerFit to True, then unchecking OutFit raises _ChkB_OutFit_Changed. That handler sets
    ''' OzOuterFit to False and calls _GetSts, and this handler then calls _GetSts again. Unchecking
    ''' a box leaves the other one alone.
    ''' </summary>
    Private Sub _ChkB_InFit_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_InFit.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzInnerFit = _ChkB_InFit.Checked
            If _ChkB_InFit.Checked Then
                _ChkB_OutFit.Checked = False
            End If
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of _ChkB_InFit_Changed with the two boxes swapped.
    ''' </summary>
    Private Sub _ChkB_OutFit_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_OutFit.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzOuterFit = _ChkB_OutFit.Checked
            If _ChkB_OutFit.Checked Then
                _ChkB_InFit.Checked = False
            End If
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    ''' <summary>
    ''' This handler and the following single-setting checkbox handlers each copy Checked into one
    ''' viewer property and then refresh the status.
    ''' </summary>
    Private Sub _ChkB_Whl_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Whl.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowWheel = _ChkB_Whl.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    Private Sub _ChkB_AlwMov_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_AlwMov.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowKeyMove = _ChkB_AlwMov.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' _ChkB_TT is enabled or disabled even during initialisation, so the dependent box starts in a
    ''' matching state. The viewer property is only set after initialisation, but _GetSts runs in
    ''' both cases.
    ''' </summary>
    Private Sub _ChkB_Comnt_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Comnt.CheckedChanged
        Try
            _ChkB_TT.Enabled = _ChkB_Comnt.Checked
            If Not _Inz Then
                _PB.OzEnableComment = _ChkB_Comnt.Checked
            End If
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    Private Sub _ChkB_TT_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_TT.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzEnableTooltip = _ChkB_TT.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reset, Clear and Paste can only be changed while the menu is allowed. Disabling them keeps
    ''' their Checked values and their viewer settings.
    ''' </summary>
    Private Sub _ChkB_Mnu_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Mnu.CheckedChanged
        Try
            _ChkB_Reset.Enabled = _ChkB_Mnu.Checked
            _ChkB_Clr.Enabled = _ChkB_Mnu.Checked
            _ChkB_Paste.Enabled = _ChkB_Mnu.Checked
            If Not _Inz Then
                _PB.OzAllowMenu = _ChkB_Mnu.Checked
                _GetSts()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    Private Sub _ChkB_Reset_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Reset.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowReset = _ChkB_Reset.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_Clr_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Clr.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowClear = _ChkB_Clr.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    Private Sub _ChkB_Paste_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Paste.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowPaste = _ChkB_Paste.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Clip, Outer and Dot follow the select option in the same way as the menu sub-options.
    ''' </summary>
    Private Sub _ChkB_Sel_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Sel.CheckedChanged
        Try
            _ChkB_Clip.Enabled = _ChkB_Sel.Checked
            _ChkB_Outer.Enabled = _ChkB_Sel.Checked
            _ChkB_Dot.Enabled = _ChkB_Sel.Checked
            If Not _Inz Then
                _PB.OzAllowSelect = _ChkB_Sel.Checked
                _GetSts()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub
    Private Sub _ChkB_Dot_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Dot.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzDotLine = _ChkB_Dot.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_Clip_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Clip.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowCopyClipBoard = _ChkB_Clip.Checked
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_Outer_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Outer.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzAllowOuterDrag = _ChkB_Outer.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _ChkB_OutDrag_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_OutDrag.CheckedChanged
        Try
            If _Inz Then Exit Sub
            _PB.OzDragOuter = _ChkB_OutDrag.Checked
            _GetSts()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region " ComboBox Changed "

    ''' <summary>
    ''' Runs on every text change of the combo box and has no _Inz check, so it also runs during
    ''' initialisation. Index 0 selects DragMode and index 1 selects PointMode. Any other index,
    ''' such as -1 with nothing selected, leaves OzSelectMode unchanged.
    ''' </summary>
    Private Sub _CbBx_SelMode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_SelMode.TextChanged
        Try
            Select Case _CbBx_SelMode.SelectedIndex
                Case 0
                    _PB.OzSelectMode = _EnumSelMode.DragMode
                Case 1
                    _PB.OzSelectMode = _EnumSelMode.PointMode

            End Select
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region " TextBox Changed "


    ''' <summary>
    ''' Tag holds the last value applied to the viewer. Example: with Tag "2" and text "3", Tag
    ''' becomes "3" and OzSelectedRectangleWidth becomes 3, while re-entering "3" sends nothing. Tag
    ''' must be set beforehand: if it is Nothing, Tag.ToString throws and the exception goes to
    ''' _LogOut.
    ''' </summary>
    Private Sub _TB_LinW_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_LinW.TextChanged
        Try
            If _Inz Then Exit Sub

            ' Text that is not numeric part-way through an edit, such as an empty box, is skipped.
            ' It is applied once the text becomes numeric again.
            If IsNumeric(_TB_LinW.Text) AndAlso IsNumeric(_TB_LinW.Tag.ToString) AndAlso _TB_LinW.Tag.ToString <> _TB_LinW.Text Then
                _TB_LinW.Tag = _TB_LinW.Text
                _PB.OzSelectedRectangleWidth = _TB_LinW.Text
            End If

            ' The status refreshes on every text change, whether or not a value was sent.
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Alpha is applied on Leave rather than on each keystroke, and there is no Tag check. The same
    ''' value is sent again every time focus leaves the box. Non-numeric text is ignored, and then
    ''' the status is not refreshed.
    ''' </summary>
    Private Sub _TB_Alpha_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Alpha.Leave
        Try
            If _Inz Then Exit Sub

            If IsNumeric(_TB_Alpha.Text) Then
                _PB.OzAlpha = _TB_Alpha.Text
                _GetSts()
            End If

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same Tag pattern as _TB_LinW_TextChanged, for the maximum height.
    ''' </summary>
    Private Sub _TB_MaxH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_MaxH.TextChanged
        Try
            If _Inz Then Exit Sub
            If IsNumeric(_TB_MaxH.Text) AndAlso IsNumeric(_TB_MaxH.Tag.ToString) AndAlso _TB_MaxH.Tag.ToString <> _TB_MaxH.Text Then
                _TB_MaxH.Tag = _TB_MaxH.Text
                _PB.OzMaximumHeight = _TB_MaxH.Text
            End If
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same Tag pattern, for the maximum width.
    ''' </summary>
    Private Sub _TB_MaxW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_MaxW.TextChanged
        Try
            If _Inz Then Exit Sub
            If IsNumeric(_TB_MaxW.Text) AndAlso IsNumeric(_TB_MaxW.Tag.ToString) AndAlso _TB_MaxW.Tag.ToString <> _TB_MaxW.Text Then
                _TB_MaxW.Tag = _TB_MaxW.Text
                _PB.OzMaximumWidth = _TB_MaxW.Text
            End If
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same Tag pattern, for the minimum height.
    ''' </summary>
    Private Sub _TB_MinH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_MinH.TextChanged
        Try
            If _Inz Then Exit Sub
            If IsNumeric(_TB_MinH.Text) AndAlso IsNumeric(_TB_MinH.Tag.ToString) AndAlso _TB_MinH.Tag.ToString <> _TB_MinH.Text Then
                _TB_MinH.Tag = _TB_MinH.Text
                _PB.OzMinimumHeight = _TB_MinH.Text
            End If
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same Tag pattern, for the minimum width.
    ''' </summary>
    Private Sub _TB_MinW_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _TB_MinW.TextChanged
        Try
            If _Inz Then Exit Sub
            If IsNumeric(_TB_MinW.Text) AndAlso IsNumeric(_TB_MinW.Tag.ToString) AndAlso _TB_MinW.Tag.ToString <> _TB_MinW.Text Then
                _TB_MinW.Tag = _TB_MinW.Text
                _PB.OzMinimumWidth = _TB_MinW.Text
            End If
            _GetSts()

        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

End Class
