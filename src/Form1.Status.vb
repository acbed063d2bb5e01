' A settings panel for the OzPB control `_PB`: edits in text boxes and radio buttons are written
' into `_PB` properties, and `_GetSts` then reads every property back into the controls and status
' labels. `_Inz` is set while `_GetSts` writes to the controls, so the change handlers those
' writes fire return without touching `_PB`. Each numeric text box keeps its last applied value in
' `Tag`, and handlers act only when `Text` differs from it. `_SetVal` and `_SetImg` fill the
' selection fields and the selection preview, and `_Test`/`_Test2` run a loop that cross-fades two
' rendered images into `_PB`.
Imports System.Drawing.Imaging

Partial Public Class Form1
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Created by `_Test` and passed, with `_TestPB2`, into every `_Test2` call as a source that is
  ''' never shown on screen.
  ''' </summary>
  Private _TestPB1 As OzPB

  Private _TestPB2 As OzPB

  Friend WithEvents _B_CCol As System.Windows.Forms.Button
  Friend WithEvents _B_Hcol As System.Windows.Forms.Button
  Friend WithEvents _B_Lcol As System.Windows.Forms.Button
  Friend WithEvents _ChkB_AlwMov As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Clip As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Clr As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Comnt As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Dot As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_InFit As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Mnu As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Outer As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_OutFit As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Paste As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Reset As System.Windows.Forms.CheckBox
  Friend WithEvents _ChkB_Sel As System.Windows.Forms.CheckBox

  ''' <summary>
  ''' One handler for the four display-rectangle boxes, so an edit in any box rebuilds the whole
  ''' rectangle from all four; for texts 10, 20, 300, 200 `_PB` gets `Rectangle(10, 20, 300, 200)`.
  ''' </summary>
  Private Sub _TB_Dsp_TextChanged( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _TB_DspX.TextChanged _
            , _TB_DspY.TextChanged _
            , _TB_DspH.TextChanged _
            , _TB_DspW.TextChanged
    Try
      ' A non-numeric `Tag` is replaced by 0, so the comparison below is made against "0".
      If Not IsNumeric(_TB_DspX.Tag.ToString) Then _TB_DspX.Tag = 0
      If Not IsNumeric(_TB_DspY.Tag.ToString) Then _TB_DspY.Tag = 0
      If Not IsNumeric(_TB_DspW.Tag.ToString) Then _TB_DspW.Tag = 0
      If Not IsNumeric(_TB_DspH.Tag.ToString) Then _TB_DspH.Tag = 0
      ' Returns during a refresh or when no box differs from its last applied value.
      If _Inz _
      OrElse (_TB_DspH.Text = _TB_DspH.Tag.ToString AndAlso _
              _TB_DspW.Text = _TB_DspW.Tag.ToString AndAlso _
              _TB_DspX.Text = _TB_DspX.Tag.ToString AndAlso _
              _TB_DspY.Text = _TB_DspY.Tag.ToString) _
      Then
        Return
      End If
      ' The tags are stored before applying, so a TextChanged that repeats the same four texts
      ' returns early at the guard.
      _TB_DspW.Tag = _TB_DspW.Text
      _TB_DspH.Tag = _TB_DspH.Text
      _TB_DspX.Tag = _TB_DspX.Text
      _TB_DspY.Tag = _TB_DspY.Text
      _PB.OzDisplayRectangle = New Rectangle( _
            CInt(_TB_DspX.Text) _
          , CInt(_TB_DspY.Text) _
          , CInt(_TB_DspW.Text) _
          , CInt(_TB_DspH.Text) _
      )
      ' Refreshes the panel from what `_PB` reports after the assignment.
      _GetSts()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' The comment is pushed only when the box loses focus, not on each keystroke.
  ''' </summary>
  Private Sub _TB_Cmnt_Leave( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _TB_Cmnt.Leave
    Try
      If _Inz Then Return
      _PB.OzCommentText = _TB_Cmnt.Text
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  Private Sub _TB_Asp_TextChanged( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _TB_Asp.TextChanged
    Try
      ' A text that `CSng` cannot convert throws; the error is logged and `_PB` keeps its previous
      ' ratio.
      If _Inz OrElse _TB_Asp.Text = _TB_Asp.Tag.ToString Then Return
      _TB_Asp.Tag = _TB_Asp.Text
      _PB.OzAspectRatio = CSng(_TB_Asp.Text)
      _GetSts()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  Private Sub _TB_File_Leave( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _TB_File.Leave
    Try
      If _Inz Then Return
      ' An empty path or one equal to the last loaded path does not reload the image, but
      ' `_PrvFile` is updated either way.
      If _TB_File.Text <> "" AndAlso _
         _TB_File.Text <> _PrvFile _
      Then
        _PB.OzImageFile = _TB_File.Text
      End If
      _PrvFile = _TB_File.Text
      _GetSts()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Shared by the six alignment buttons; the call for a button being unchecked returns at the
  ''' guard, so only the newly checked button sets its property.
  ''' </summary>
  Private Sub _RB_Align_Changed( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _RB_T.CheckedChanged _
            , _RB_CH.CheckedChanged _
            , _RB_B.CheckedChanged _
            , _RB_L.CheckedChanged _
            , _RB_CW.CheckedChanged _
            , _RB_R.CheckedChanged
    Try
      Dim RB As RadioButton = CType(sender, RadioButton)
      If _Inz OrElse Not RB.Checked Then Return
      ' Dispatch is by control name, so renaming a button means its case here no longer matches
      ' and it stops having any effect.
      Select Case RB.Name
        Case "_RB_T" : _PB.OzAlignTop = RB.Checked
        Case "_RB_CH" : _PB.OzAlignHightCenter = RB.Checked
        Case "_RB_B" : _PB.OzAlignBottom = RB.Checked
        Case "_RB_L" : _PB.OzAlignLeft = RB.Checked
        Case "_RB_CW" : _PB.OzAlignWidthCenter = RB.Checked
        Case "_RB_R" : _PB.OzAlignRight = RB.Checked
      End Select
      _GetSts()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Rotation buttons follow the same rule as alignment: only a checked button writes its property
  ''' to `_PB`.
  ''' </summary>
  Private Sub _RB_Rot_Changed( _
        ByVal sender As Object _
      , ByVal e As System.EventArgs _
    ) Handles _RB_RotL.CheckedChanged _
            , _RB_RotR.CheckedChanged _
            , _RB_RotH.CheckedChanged _
            , _RB_RotV.CheckedChanged _
            , _RB_RotNon.CheckedChanged
    Try
      Dim RB As RadioButton = CType(sender, RadioButton)
      If _Inz OrElse Not RB.Checked Then Return
      Debug.WriteLine(RB.Name & RB.Checked.ToString)
      Select Case RB.Name
        Case "_RB_RotL" : _PB.OzRotateLeft = RB.Checked
        Case "_RB_RotR" : _PB.OzRotateRight = RB.Checked
        Case "_RB_RotH" : _PB.OzFlipHorizontal = RB.Checked
        Case "_RB_RotV" : _PB.OzFlipVertical = RB.Checked
        Case "_RB_RotNon" : _PB.OzNoRotation = RB.Checked
      End Select
      _GetSts()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Shows the hooked mouse point as given and as converted by `PointToClient` into `_PB` client
  ''' coordinates.
  ''' </summary>
  Private Sub _KMH_MouseMove( _
        ByVal sender As Object _
      , ByVal e As OzKMHook.MyHookEventArgs _
    ) Handles _KMH.MouseMove
    Try
      ' The hook can fire while the form's controls are not set, so every control used is checked
      ' first.
      If Not Me Is Nothing _
      AndAlso Not _PB Is Nothing _
      AndAlso Not _StsMsg1 Is Nothing _
      AndAlso Not _StsMsg2 Is Nothing _
      Then
        _StsMsg1.Text = e.Point.ToString
        _StsMsg2.Text = _PB.PointToClient(e.Point).ToString
      End If
    Catch ex As ObjectDisposedException
      _LogOut(ex)
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Copies every `_PB` setting into the panel with `_Inz` raised, so each control write that fires
  ''' a change handler returns early instead of writing back into `_PB`.
  ''' </summary>
  Private Sub _GetSts()
    Try
      _Inz = True
      _B_CCol.BackColor = _PB.OzCommentColor
      _B_Hcol.BackColor = _PB.OzGripHandleColor
      _B_Lcol.BackColor = _PB.OzSelectedRectangleColor
      _ChkB_InFit.Checked = _PB.OzInnerFit
      _ChkB_OutFit.Checked = _PB.OzOuterFit
      _ChkB_Whl.Checked = _PB.OzAllowWheel
      _ChkB_AlwMov.Checked = _PB.OzAllowKeyMove
      _ChkB_Zip.Checked = _PB.OzAllowZip
      _ChkB_Comnt.Checked = _PB.OzEnableComment
      _ChkB_TT.Checked = _PB.OzEnableTooltip
      _ChkB_Sel.Checked = _PB.OzAllowSelect
      _ChkB_Clip.Checked = _PB.OzAllowCopyClipBoard
      _ChkB_Outer.Checked = _PB.OzAllowOuterDrag
      _ChkB_Dot.Checked = _PB.OzDotLine
      _ChkB_Mnu.Checked = _PB.OzAllowMenu
      _ChkB_Paste.Checked = _PB.OzAllowPaste
      _ChkB_Reset.Checked = _PB.OzAllowReset
      _ChkB_Clr.Checked = _PB.OzAllowClear
      _RB_B.Checked = _PB.OzAlignBottom
      _RB_T.Checked = _PB.OzAlignTop
      _RB_R.Checked = _PB.OzAlignRight
      _RB_L.Checked = _PB.OzAlignLeft
      _RB_CH.Checked = _PB.OzAlignHightCenter
      _RB_CW.Checked = _PB.OzAlignWidthCenter
      _RB_RotL.Checked = _PB.OzRotateLeft
      _RB_RotR.Checked = _PB.OzRotateRight
      _RB_RotH.Checked = _PB.OzFlipHorizontal
      _RB_RotV.Checked = _PB.OzFlipVertical
      _RB_RotNon.Checked = _PB.OzNoRotation

      ' Tags are assigned before texts, so when a text write fires TextChanged its `Text` already
      ' equals `Tag` and nothing is reapplied.
      _TB_Alpha.Tag = _PB.OzAlpha.ToString
      _TB_DspX.Tag = _PB.OzDisplayRectangle.X.ToString
      _TB_DspY.Tag = _PB.OzDisplayRectangle.Y.ToString
      _TB_DspW.Tag = _PB.OzDisplayRectangle.Width.ToString
      _TB_DspH.Tag = _PB.OzDisplayRectangle.Height.ToString
      _TB_MinW.Tag = _PB.OzMinimumWidth.ToString
      _TB_MinH.Tag = _PB.OzMinimumHeight.ToString
      _TB_MaxW.Tag = _PB.OzMaximumWidth.ToString
      _TB_MaxH.Tag = _PB.OzMaximumHeight.ToString
      _TB_LinW.Tag = _PB.OzSelectedRectangleWidth.ToString
      _TB_Cmnt.Tag = _PB.OzCommentText
      _TB_Asp.Tag = _PB.OzAspectRatio.ToString
      ' The file path is tracked through `_PrvFile` rather than `Tag`, so the next Leave does not
      ' reload the same file.
      _TB_File.Text = _PB.OzImageFile
      _PrvFile = _TB_File.Text
      _TB_Alpha.Text = _PB.OzAlpha.ToString
      _TB_DspX.Text = _PB.OzDisplayRectangle.X.ToString
      _TB_DspY.Text = _PB.OzDisplayRectangle.Y.ToString
      _TB_DspW.Text = _PB.OzDisplayRectangle.Width.ToString
      _TB_DspH.Text = _PB.OzDisplayRectangle.Height.ToString
      _TB_MinW.Text = _PB.OzMinimumWidth.ToString
      _TB_MinH.Text = _PB.OzMinimumHeight.ToString
      _TB_MaxW.Text = _PB.OzMaximumWidth.ToString
      _TB_MaxH.Text = _PB.OzMaximumHeight.ToString
      _TB_LinW.Text = _PB.OzSelectedRectangleWidth.ToString
      _TB_Cmnt.Text = _PB.OzCommentText
      _TB_Asp.Text = _PB.OzAspectRatio.ToString
      Dim Scl As Single = _PB.OzCurrentScale
      _L_Scl.Text = Scl.ToString
      Dim SelRect As Rectangle = _PB.OzSelectedRectangle
      ' Height divided by width; for a 300×150 selection the label reads "0.50". A zero width
      ' leaves the label blank instead of showing an infinite or undefined ratio.
      If SelRect.Width = 0 _
      Then
        _L_Asp.Text = ""
      Else
        _L_Asp.Text = ( _
          CSng(SelRect.Height / SelRect.Width) _
        ).ToString("0.00")
      End If
      _L_SelRect.Text = _
        " 選択枠       " & _
        SelRect.X.ToString & " , " & _
        SelRect.Y.ToString & " , " & _
        SelRect.Width.ToString & " , " & _
        SelRect.Height.ToString
      ' The selection scaled by the current scale and rounded by `CInt`; X=101 at scale 0.5 gives
      ' 50.5, which rounds to 50.
      _L_SelRectDsp.Text = _
        " 選択枠(表示) " & _
        CInt(SelRect.X * Scl).ToString & " , " & _
        CInt(SelRect.Y * Scl).ToString & " , " & _
        CInt(SelRect.Width * Scl).ToString & " , " & _
        CInt(SelRect.Height * Scl).ToString
      Dim DispRect As Rectangle = _PB.OzDisplayRectangle
      ' The display rectangle size unscaled, followed by the same size multiplied by the scale for
      ' `_PB`.
      _L_SelSize.Text = _
        " 表示ｽﾙ " & _
        DispRect.Width.ToString & "×" & _
        DispRect.Height.ToString
      _L_PBDsp.Text = _
        " PB " & _
        CInt(DispRect.Width * Scl).ToString & "×" & _
        CInt(DispRect.Height * Scl).ToString
      Dim ImgSz As Size = _PB.OzImageSize
      _L_ImgSiz.Text = _
        " 原寸 " & _
        ImgSz.Width.ToString & "×" & _
        ImgSz.Height.ToString
      Dim PBSz As Size = _PB.Size
      _L_PB.Text = _
        PBSz.Width.ToString & "×" & _
        PBSz.Height.ToString
      _L_Spc_T.Text = _PB.OzSpaceTop.ToString
      _L_Spc_B.Text = _PB.OzSpaceBottom.ToString
      _L_Spc_L.Text = _PB.OzSpaceLeft.ToString
      _L_Spc_R.Text = _PB.OzSpaceRight.ToString

      _Inz = False
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  Private Delegate Sub _Dlg()

  ''' <summary>
  ''' Has the same signature as `_SetVal`, taking a target number and a value.
  ''' </summary>
  Private Delegate Sub _DlgSet(ByVal _Tgt As Integer, ByVal _Value As Integer)

  ''' <summary>
  ''' `_Tgt` 1 to 4 picks the X, Y, width or height box; any other number changes nothing.
  ''' </summary>
  Private Sub _SetVal(ByVal _Tgt As Integer, ByVal _Val As Integer)
    Try
      Select Case _Tgt
        Case 1 : _TB_SelX.Text = _Val.ToString
        Case 2 : _TB_SelY.Text = _Val.ToString
        Case 3 : _TB_SelW.Text = _Val.ToString
        Case 4 : _TB_SelH.Text = _Val.ToString
      End Select
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  Private Delegate Sub _DlgImg(ByVal _Img As Bitmap)

  ''' <summary>
  ''' Hands the bitmap to the preview control and invalidates it so it repaints with the new image.
  ''' </summary>
  Private Sub _SetImg(ByVal _Img As Bitmap)
    Try
      _PB_Sel.OzSrcBitmap = _Img
      _PB_Sel.Invalidate()
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Set to True before each `_Test2` call and cleared only by its outermost catch; `_Test` stops
  ''' looping when it is False.
  ''' </summary>
  Private _NoErr As Boolean

  ''' <summary>
  ''' Raised by `_GetSts` while it writes to the controls; every handler returns early while it is
  ''' set.
  ''' </summary>
  Private _Inz As Boolean

  ''' <summary>
  ''' The last path either loaded from or shown in the file box; compared on Leave to skip
  ''' reloading.
  ''' </summary>
  Private _PrvFile As String

  ''' <summary>
  ''' Loads a fixed image, shows the form, then runs `_Test2` for i from 0 to 10000, that is 10001
  ''' rounds, unless a round fails.
  ''' </summary>
  Private Sub _Test()
    Try
      _PB.OzInnerFit = True
      _PB.OzImageFile = "test3.jpg"
      Show()
      _TestPB1 = New OzPB : _TestPB2 = New OzPB
      Dim I As Integer = 0
      Do
        _NoErr = True
        _Test2(I, _TestPB1, _TestPB2)
        If Not _NoErr Then Exit Do
        I += 1
      Loop While I <= 10000
    Catch ex As Exception
      _LogOut(ex)
    End Try
  End Sub

  ''' <summary>
  ''' Renders the two test controls into 800×600 bitmaps, then draws ten frames that fade the first
  ''' image out and the second in. The parameters hide the fields of the same name.
  ''' </summary>
  Public Sub _Test2( _
        ByVal i As Integer _
      , ByVal _TestPB1 As OzPB _
      , ByVal _TestPB2 As OzPB _
    )
    Try
      Dim Src, Dst As Single
      Dim Mtx As New ColorMatrix
      Using Bmp1 As New Bitmap(800, 600)
      Using Bmp2 As New Bitmap(800, 600)
      Using attr As New ImageAttributes
        Try

          _TestPB1.Size = New Size(800, 600)
          _TestPB2.Size = New Size(800, 600)
          _TestPB1.OzInnerFit = True
          _TestPB2.OzInnerFit = True

          ' Even rounds put test1 first and odd rounds swap the files, so the fade direction
          ' alternates each round.
          If i Mod 2 = 0 Then
            _TestPB1.OzImageFile = "test1.jpg"
            _TestPB2.OzImageFile = "test2.jpg"
          Else
            _TestPB1.OzImageFile = "test2.jpg"
            _TestPB2.OzImageFile = "test1.jpg"
          End If
          Try
            _TestPB1.DrawToBitmap(Bmp1, New Rectangle(0, 0, 800, 600))
          Catch ex As Exception
            _LogOut(ex)
          End Try
          Try
            _TestPB2.DrawToBitmap(Bmp2, New Rectangle(0, 0, 800, 600))
          Catch ex As Exception
            _LogOut(ex)
          End Try

        Catch ex As Exception
          _LogOut(ex)
        End Try

        ' For frame k the first image's alpha is (9-k)×0.1 and the second's is (k+1)×0.1: k=0
        ' gives 0.9 and 0.1, k=9 gives 0 and 1.0.
        For k As Integer = 0 To 9
          Using Bmp As New Bitmap(800, 600)
          Using G As Graphics = Graphics.FromImage(Bmp), Fnt As New Font("MS GOTHIC", 20, FontStyle.Bold)
            Try
              Src = CSng((9 - k) * 0.1)
              Dst = CSng((k + 1) * 0.1)
              ' Only `Matrix33` changes between draws; it scales the alpha channel, while the
              ' other diagonal entries of 1 keep the colours as they are.
              Mtx.Matrix00 = 1 : Mtx.Matrix11 = 1 : Mtx.Matrix22 = 1 : Mtx.Matrix33 = Src : Mtx.Matrix44 = 1
              attr.SetColorMatrix(Mtx)
              G.DrawImage( _
                Bmp1, New Rectangle(0, 0, 800, 600), 0, 0, 800, 600, GraphicsUnit.Pixel, attr)
              Mtx.Matrix00 = 1 : Mtx.Matrix11 = 1 : Mtx.Matrix22 = 1 : Mtx.Matrix33 = Dst : Mtx.Matrix44 = 1
              ' The same `ImageAttributes` is reset with the new matrix before the second draw, so
              ' each image gets its own alpha.
              attr.SetColorMatrix(Mtx)
              G.DrawImage( _
                Bmp2, New Rectangle(0, 0, 800, 600), 0, 0, 800, 600, GraphicsUnit.Pixel, attr)
              ' Stamps the round and frame numbers in the top-left corner so the progress can be
              ' seen.
              G.DrawString(i.ToString & " " & k.ToString, Fnt, Brushes.Red, 20, 20)
              _PB.OzSrcBitmap = Bmp
              _PB.Invalidate()
              ' Lets `_PB` paint this frame before the bitmap is disposed and the next frame
              ' begins.
              Application.DoEvents()
            Catch ex As Exception
              _LogOut(ex)
            Finally
              Bmp.Dispose()
            End Try
          End Using
          End Using
        Next
      End Using
      End Using
      End Using
    Catch ex As Exception
      _LogOut(ex)
      _NoErr = False
    End Try
  End Sub

  ''' <summary>
  ''' Every error caught in this form ends here and is written only to the debug output.
  ''' </summary>
  Public Sub _LogOut(ByVal _OutEx As Exception)
    Debug.WriteLine("by test " & _OutEx.ToString)
  End Sub

End Class
