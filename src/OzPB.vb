''' <summary>
''' Image viewer: shows an image file, the clipboard's image or a bitmap, fitted, aligned, turned and
''' see-through, with a selection that the mouse draws, moves and resizes.
''' The image is painted in OnPaint, so DrawToBitmap renders it too.
''' </summary>
Public Class OzPB
    Inherits System.Windows.Forms.PictureBox

#Region " Types "

    ''' <summary> How the mouse draws a new selection </summary>
    Public Enum _EnumSelMode
        ''' <summary> press, drag and release </summary>
        DragMode
        ''' <summary> a click for each of two opposite corners </summary>
        PointMode
    End Enum

    Public Class OzImageFileChangedEventArgs
        Inherits EventArgs
        Private _ImageFile As String
        Public Sub New(ByVal _File As String)
            _ImageFile = _File
        End Sub
        Public ReadOnly Property ImageFile() As String
            Get
                Return _ImageFile
            End Get
        End Property
    End Class

    Public Class OzSelectedRectangleChangedEventArgs
        Inherits EventArgs
        Private _SelectedRectangle As Rectangle
        Public Sub New(ByVal _Rect As Rectangle)
            _SelectedRectangle = _Rect
        End Sub
        Public ReadOnly Property SelectedRectangle() As Rectangle
            Get
                Return _SelectedRectangle
            End Get
        End Property
    End Class

    Public Class OzScaleChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class OzDisplayedRectangleChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class OzAlignChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class OzRotationChangedEventArgs
        Inherits EventArgs
    End Class

#End Region

#Region " Events "

    Public Event OzImageFileChanged(ByVal sender As Object, ByVal e As OzImageFileChangedEventArgs)
    Public Event OzScaleChanged(ByVal sender As Object, ByVal e As OzScaleChangedEventArgs)
    Public Event OzDisplayedRectangleChanged(ByVal sender As Object, ByVal e As OzDisplayedRectangleChangedEventArgs)
    Public Event OzSelectedRectangleChanged(ByVal sender As Object, ByVal e As OzSelectedRectangleChangedEventArgs)
    Public Event OzAlignChanged(ByVal sender As Object, ByVal e As OzAlignChangedEventArgs)
    Public Event OzRotationChanged(ByVal sender As Object, ByVal e As OzRotationChangedEventArgs)

#End Region

#Region " Fields "

    ''' <summary> The source as loaded or handed in </summary>
    Private _Src As Bitmap
    ''' <summary> The image: the source turned or flipped </summary>
    Private _Img As Bitmap
    Private _File As String = ""
    ''' <summary> Screen pixels per image pixel </summary>
    Private _Scl As Single = 1
    ''' <summary> Client position of the image's top-left corner </summary>
    Private _Pos As PointF
    Private _InFit As Boolean
    Private _OutFit As Boolean
    ''' <summary> Top, HightCenter, Bottom, Left, WidthCenter, Right </summary>
    Private _Algn(5) As Boolean
    ''' <summary> RotateLeft, RotateRight, FlipHorizontal, FlipVertical, NoRotation </summary>
    Private _Rot(4) As Boolean
    Private _Alpha As Single = 1
    ''' <summary> The values last reported by OzScaleChanged and OzDisplayedRectangleChanged </summary>
    Private _RepScl As Single
    Private _RepDsp As Rectangle

    Private _Sel As Rectangle
    Private _SelColor As Color = Color.Yellow
    Private _SelWidth As Integer = 1
    Private _DotLine As Boolean
    Private _GripColor As Color = Color.Red

    Private _CmntOn As Boolean
    Private _TipOn As Boolean
    Private _CmntText As String = ""
    Private _CmntFont As Font = Control.DefaultFont
    Private _CmntColor As Color = Color.Blue
    Private _TT As ToolTip
    Private _Mnu As ContextMenuStrip

    ''' <summary> Mouse: 0 none, 1 a corner follows the pointer from _Anchor, 2 the selection moves </summary>
    Private _Drag As Integer
    ''' <summary> PointMode: the first corner is fixed and the opposite one follows the pointer </summary>
    Private _Pointing As Boolean
    ''' <summary> The fixed corner, in image coordinates </summary>
    Private _Anchor As Point
    ''' <summary> Where a move started, and the selection then </summary>
    Private _From As Point
    Private _FromSel As Rectangle
    ''' <summary> A left press on the image that a drag carries out </summary>
    Private _OuterDown As Boolean

#End Region

#Region " New "

    Public Sub New()
        ' The viewer takes the focus for the wheel and the arrow keys.
        SetStyle(ControlStyles.Selectable, True)
        _Algn(1) = True
        _Algn(4) = True
    End Sub

#End Region

#Region " Image source "

    ''' <summary>
    ''' A path loads that file, "#" the clipboard's image, "" no image; "*" loads nothing and is what
    ''' the getter returns for an image given through OzSrcBitmap.
    ''' </summary>
    Public Property OzImageFile() As String
        Get
            Return _File
        End Get
        Set(ByVal value As String)
            Select Case value
                Case "*"
                Case ""
                    _SetSrc(Nothing, value)
                Case Else
                    Dim _Bmp As Bitmap
                    Try
                        If value = "#" Then
                            _Bmp = New Bitmap(Clipboard.GetImage)
                        Else
                            ' A copy, so that the file is not kept open.
                            Using _Ld As New Bitmap(value)
                                _Bmp = New Bitmap(_Ld)
                            End Using
                        End If
                    Catch ex As Exception
                        Throw New ApplicationException(If(value = "#", "クリップボードに画像がありません", "画像を読み込めません : " & value), ex)
                    End Try
                    _SetSrc(_Bmp, value)
            End Select
        End Set
    End Property

    ''' <summary> Set: shows a copy of the bitmap (Nothing: no image). Get: the source </summary>
    Public Property OzSrcBitmap() As Bitmap
        Get
            Return _Src
        End Get
        Set(ByVal value As Bitmap)
            If value Is Nothing Then
                _SetSrc(Nothing, "")
            Else
                _SetSrc(New Bitmap(value), "*")
            End If
        End Set
    End Property

    ''' <summary> The image's size after rotation; 0×0 with no image </summary>
    Public ReadOnly Property OzImageSize() As Size
        Get
            If _Img Is Nothing Then Return Size.Empty
            Return _Img.Size
        End Get
    End Property

    ''' <summary> A new source: no selection, limits of the new image, a new layout </summary>
    Private Sub _SetSrc(ByVal _Bmp As Bitmap, ByVal _NewFile As String)
        If _Src IsNot Nothing Then _Src.Dispose()
        _Src = _Bmp
        _File = _NewFile
        _Turn()
        OzMinimumWidth = 0
        OzMinimumHeight = 0
        OzMaximumWidth = OzImageSize.Width
        OzMaximumHeight = OzImageSize.Height
        _Layout()
        RaiseEvent OzImageFileChanged(Me, New OzImageFileChangedEventArgs(_File))
    End Sub

    ''' <summary> Builds the image from the source with the rotation, and clears the selection </summary>
    Private Sub _Turn()
        If _Img IsNot Nothing Then _Img.Dispose()
        _Img = Nothing
        If _Src IsNot Nothing Then
            _Img = CType(_Src.Clone, Bitmap)
            If _Rot(0) Then _Img.RotateFlip(RotateFlipType.Rotate270FlipNone)
            If _Rot(1) Then _Img.RotateFlip(RotateFlipType.Rotate90FlipNone)
            If _Rot(2) Then _Img.RotateFlip(RotateFlipType.RotateNoneFlipX)
            If _Rot(3) Then _Img.RotateFlip(RotateFlipType.RotateNoneFlipY)
        End If
        _Drag = 0
        _Pointing = False
        _SetSel(Rectangle.Empty)
    End Sub

#End Region

#Region " Layout "

    Public Property OzInnerFit() As Boolean
        Get
            Return _InFit
        End Get
        Set(ByVal value As Boolean)
            _InFit = value
            If value Then
                _OutFit = False
                _Layout()
            End If
        End Set
    End Property

    Public Property OzOuterFit() As Boolean
        Get
            Return _OutFit
        End Get
        Set(ByVal value As Boolean)
            _OutFit = value
            If value Then
                _InFit = False
                _Layout()
            End If
        End Set
    End Property

    ''' <summary> Screen pixels per image pixel. Set: no fit, zoomed about the centre of the visible part </summary>
    Public Property OzCurrentScale() As Single
        Get
            Return _Scl
        End Get
        Set(ByVal value As Single)
            Dim _C As Rectangle = _ToClient(OzDisplayRectangle)
            _ZoomAt(value, New PointF(_C.X + _C.Width / 2.0F, _C.Y + _C.Height / 2.0F))
        End Set
    End Property

    ''' <summary>
    ''' The visible part of the image, in image coordinates. Set: no fit, the scale at which the
    ''' rectangle just fits, its top-left at the top-left of what is visible.
    ''' </summary>
    Public Property OzDisplayRectangle() As Rectangle
        Get
            If _Img Is Nothing OrElse _Scl <= 0 Then Return Rectangle.Empty
            Dim _Cs As Size = ClientSize
            Dim _X0 As Integer = CInt(Math.Max(0, -_Pos.X / _Scl))
            Dim _Y0 As Integer = CInt(Math.Max(0, -_Pos.Y / _Scl))
            Dim _X1 As Integer = CInt(Math.Min(_Img.Width, (_Cs.Width - _Pos.X) / _Scl))
            Dim _Y1 As Integer = CInt(Math.Min(_Img.Height, (_Cs.Height - _Pos.Y) / _Scl))
            Return Rectangle.FromLTRB(_X0, _Y0, Math.Max(_X0, _X1), Math.Max(_Y0, _Y1))
        End Get
        Set(ByVal value As Rectangle)
            If value.Width <= 0 OrElse value.Height <= 0 Then
                Throw New ArgumentException("表示範囲の幅と高さは 1 以上です")
            End If
            _InFit = False
            _OutFit = False
            Dim _Cs As Size = ClientSize
            _Scl = Math.Min(_Cs.Width / value.Width, _Cs.Height / value.Height)
            _Pos = New PointF(-value.X * _Scl, -value.Y * _Scl)
            _Place(False)
            _Report()
        End Set
    End Property

    Public ReadOnly Property OzSpaceTop() As Integer
        Get
            If _Img Is Nothing Then Return 0
            Return Math.Max(0, CInt(_Pos.Y))
        End Get
    End Property

    Public ReadOnly Property OzSpaceBottom() As Integer
        Get
            If _Img Is Nothing Then Return 0
            Return Math.Max(0, CInt(ClientSize.Height - _Pos.Y - _Img.Height * _Scl))
        End Get
    End Property

    Public ReadOnly Property OzSpaceLeft() As Integer
        Get
            If _Img Is Nothing Then Return 0
            Return Math.Max(0, CInt(_Pos.X))
        End Get
    End Property

    Public ReadOnly Property OzSpaceRight() As Integer
        Get
            If _Img Is Nothing Then Return 0
            Return Math.Max(0, CInt(ClientSize.Width - _Pos.X - _Img.Width * _Scl))
        End Get
    End Property

    ''' <summary> 1 opaque … 0 transparent </summary>
    Public Property OzAlpha() As Single
        Get
            Return _Alpha
        End Get
        Set(ByVal value As Single)
            _Alpha = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        If _InFit OrElse _OutFit Then
            _Layout()
        Else
            _Place(False)
            _Report()
        End If
        MyBase.OnSizeChanged(e)
    End Sub

    ''' <summary> A new layout: the fit's scale, and the image placed by the alignment </summary>
    Private Sub _Layout()
        Dim _Cs As Size = ClientSize
        If _Img IsNot Nothing AndAlso _Cs.Width > 0 AndAlso _Cs.Height > 0 AndAlso (_InFit OrElse _OutFit) Then
            Dim _Sw As Single = CSng(_Cs.Width / _Img.Width)
            Dim _Sh As Single = CSng(_Cs.Height / _Img.Height)
            _Scl = If(_InFit, Math.Min(_Sw, _Sh), Math.Max(_Sw, _Sh))
        End If
        _Place(True)
        _Report()
    End Sub

    ''' <summary>
    ''' Places the image by the alignment where it is smaller than the control, and in a new layout.
    ''' Otherwise it keeps its place, with no blank beside an image larger than the control.
    ''' </summary>
    Private Sub _Place(ByVal _New As Boolean)
        Dim _Cs As Size = ClientSize
        Dim _S As Size = OzImageSize
        Dim _Dw As Single = _S.Width * _Scl
        Dim _Dh As Single = _S.Height * _Scl
        Dim _X As Single = (_Cs.Width - _Dw) * _Side(_Algn(3), _Algn(5))
        Dim _Y As Single = (_Cs.Height - _Dh) * _Side(_Algn(0), _Algn(2))
        If Not _New AndAlso _Dw > _Cs.Width Then _X = Math.Min(0, Math.Max(_Cs.Width - _Dw, _Pos.X))
        If Not _New AndAlso _Dh > _Cs.Height Then _Y = Math.Min(0, Math.Max(_Cs.Height - _Dh, _Pos.Y))
        _Pos = New PointF(_X, _Y)
    End Sub

    ''' <summary> 0 at the start side, 1 at the end side, 0.5 in the middle </summary>
    Private Function _Side(ByVal _Start As Boolean, ByVal _End As Boolean) As Single
        If _Start Then Return 0
        If _End Then Return 1
        Return 0.5F
    End Function

    ''' <summary> Zooms to a scale keeping the image point under a client point; no fit </summary>
    Private Sub _ZoomAt(ByVal _NewScl As Single, ByVal _P As PointF)
        _InFit = False
        _OutFit = False
        If _Scl > 0 Then
            _Pos = New PointF(_P.X - (_P.X - _Pos.X) * _NewScl / _Scl, _P.Y - (_P.Y - _Pos.Y) * _NewScl / _Scl)
        End If
        _Scl = _NewScl
        _Place(False)
        _Report()
    End Sub

    ''' <summary> Repaints, and raises the scale and display events for what has changed </summary>
    Private Sub _Report()
        Invalidate()
        If _Scl <> _RepScl Then
            _RepScl = _Scl
            RaiseEvent OzScaleChanged(Me, New OzScaleChangedEventArgs)
        End If
        If OzDisplayRectangle <> _RepDsp Then
            _RepDsp = OzDisplayRectangle
            RaiseEvent OzDisplayedRectangleChanged(Me, New OzDisplayedRectangleChangedEventArgs)
        End If
    End Sub

    ''' <summary> Image coordinates to client coordinates </summary>
    Private Function _ToClient(ByVal _R As Rectangle) As Rectangle
        Return Rectangle.Round(New RectangleF(_Pos.X + _R.X * _Scl, _Pos.Y + _R.Y * _Scl, _R.Width * _Scl, _R.Height * _Scl))
    End Function

    ''' <summary> A client point to the image point under it, kept inside the image </summary>
    Private Function _ToImage(ByVal _C As Point) As Point
        Dim _S As Size = OzImageSize
        Return New Point( _
            CInt(Math.Max(0, Math.Min(_S.Width, (_C.X - _Pos.X) / _Scl))), _
            CInt(Math.Max(0, Math.Min(_S.Height, (_C.Y - _Pos.Y) / _Scl))))
    End Function

#End Region

#Region " Alignment "

    Public Property OzAlignTop() As Boolean
        Get
            Return _Algn(0)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(0, value)
        End Set
    End Property

    Public Property OzAlignHightCenter() As Boolean
        Get
            Return _Algn(1)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(1, value)
        End Set
    End Property

    Public Property OzAlignBottom() As Boolean
        Get
            Return _Algn(2)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(2, value)
        End Set
    End Property

    Public Property OzAlignLeft() As Boolean
        Get
            Return _Algn(3)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(3, value)
        End Set
    End Property

    Public Property OzAlignWidthCenter() As Boolean
        Get
            Return _Algn(4)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(4, value)
        End Set
    End Property

    Public Property OzAlignRight() As Boolean
        Get
            Return _Algn(5)
        End Get
        Set(ByVal value As Boolean)
            _SetAlign(5, value)
        End Set
    End Property

    ''' <summary> True clears the other two of the group; False changes nothing else </summary>
    Private Sub _SetAlign(ByVal _I As Integer, ByVal _Value As Boolean)
        Dim _Old() As Boolean = CType(_Algn.Clone, Boolean())
        If _Value Then
            Dim _First As Integer = (_I \ 3) * 3
            For _J As Integer = _First To _First + 2
                _Algn(_J) = False
            Next
        End If
        _Algn(_I) = _Value
        If Not _Old.SequenceEqual(_Algn) Then
            _Layout()
            RaiseEvent OzAlignChanged(Me, New OzAlignChangedEventArgs)
        End If
    End Sub

#End Region

#Region " Rotation "

    ''' <summary> 90° counter-clockwise </summary>
    Public Property OzRotateLeft() As Boolean
        Get
            Return _Rot(0)
        End Get
        Set(ByVal value As Boolean)
            _SetRot(0, value)
        End Set
    End Property

    ''' <summary> 90° clockwise </summary>
    Public Property OzRotateRight() As Boolean
        Get
            Return _Rot(1)
        End Get
        Set(ByVal value As Boolean)
            _SetRot(1, value)
        End Set
    End Property

    Public Property OzFlipHorizontal() As Boolean
        Get
            Return _Rot(2)
        End Get
        Set(ByVal value As Boolean)
            _SetRot(2, value)
        End Set
    End Property

    Public Property OzFlipVertical() As Boolean
        Get
            Return _Rot(3)
        End Get
        Set(ByVal value As Boolean)
            _SetRot(3, value)
        End Set
    End Property

    Public Property OzNoRotation() As Boolean
        Get
            Return _Rot(4)
        End Get
        Set(ByVal value As Boolean)
            _SetRot(4, value)
        End Set
    End Property

    ''' <summary> True clears the other four; a change turns the image and lays it out anew </summary>
    Private Sub _SetRot(ByVal _I As Integer, ByVal _Value As Boolean)
        Dim _Old() As Boolean = CType(_Rot.Clone, Boolean())
        If _Value Then Array.Clear(_Rot, 0, _Rot.Length)
        _Rot(_I) = _Value
        If Not _Old.SequenceEqual(_Rot) Then
            _Turn()
            _Layout()
            RaiseEvent OzRotationChanged(Me, New OzRotationChangedEventArgs)
        End If
    End Sub

#End Region

#Region " Selection "

    Public Property OzAllowSelect As Boolean
    Public Property OzSelectMode As _EnumSelMode
    Public Property OzAllowCopyClipBoard As Boolean
    Public Property OzMinimumWidth As Integer
    Public Property OzMinimumHeight As Integer
    Public Property OzMaximumWidth As Integer
    Public Property OzMaximumHeight As Integer
    ''' <summary> Height ÷ width of a selection; 0 leaves it free </summary>
    Public Property OzAspectRatio As Single

    ''' <summary> The selection in image coordinates; 0×0 is none. Set: kept within the limits and the image </summary>
    Public Property OzSelectedRectangle() As Rectangle
        Get
            Return _Sel
        End Get
        Set(ByVal value As Rectangle)
            Dim _S As Size = OzImageSize
            Dim _Sz As Size = _LimitSize(value.Width, value.Height, _S.Width, _S.Height)
            _SetSel(New Rectangle( _
                Math.Max(0, Math.Min(value.X, _S.Width - _Sz.Width)), _
                Math.Max(0, Math.Min(value.Y, _S.Height - _Sz.Height)), _
                _Sz.Width, _Sz.Height), True)
        End Set
    End Property

    ''' <summary> A new bitmap of the selected part; Nothing with no selection </summary>
    Public ReadOnly Property OzSelectedImage() As Bitmap
        Get
            If _Img Is Nothing OrElse _Sel.IsEmpty Then Return Nothing
            Return _Img.Clone(_Sel, _Img.PixelFormat)
        End Get
    End Property

    Public Property OzSelectedRectangleColor() As Color
        Get
            Return _SelColor
        End Get
        Set(ByVal value As Color)
            _SelColor = value
            Invalidate()
        End Set
    End Property

    Public Property OzSelectedRectangleWidth() As Integer
        Get
            Return _SelWidth
        End Get
        Set(ByVal value As Integer)
            _SelWidth = value
            Invalidate()
        End Set
    End Property

    Public Property OzDotLine() As Boolean
        Get
            Return _DotLine
        End Get
        Set(ByVal value As Boolean)
            _DotLine = value
            Invalidate()
        End Set
    End Property

    Public Property OzGripHandleColor() As Color
        Get
            Return _GripColor
        End Get
        Set(ByVal value As Color)
            _GripColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary> Sets the selection (any side 0: none) and reports a change, or every set when _Always </summary>
    Private Sub _SetSel(ByVal _R As Rectangle, Optional ByVal _Always As Boolean = False)
        If _R.Width <= 0 OrElse _R.Height <= 0 Then _R = Rectangle.Empty
        If _R = _Sel AndAlso Not _Always Then Exit Sub
        _Sel = _R
        Invalidate()
        RaiseEvent OzSelectedRectangleChanged(Me, New OzSelectedRectangleChangedEventArgs(_Sel))
    End Sub

    ''' <summary> A selection's size within the minimums, the maximums, the aspect ratio and the room </summary>
    Private Function _LimitSize(ByVal _W As Integer, ByVal _H As Integer, ByVal _RoomW As Integer, ByVal _RoomH As Integer) As Size
        _W = Math.Min(Math.Max(_W, OzMinimumWidth), Math.Min(OzMaximumWidth, _RoomW))
        If OzAspectRatio > 0 Then _H = CInt(_W * OzAspectRatio)
        Dim _H2 As Integer = Math.Min(Math.Max(_H, OzMinimumHeight), Math.Min(OzMaximumHeight, _RoomH))
        If OzAspectRatio > 0 AndAlso _H2 <> _H Then _W = CInt(_H2 / OzAspectRatio)
        Return New Size(_W, _H2)
    End Function

    ''' <summary> The selection from the fixed corner to an image point </summary>
    Private Sub _Follow(ByVal _P As Point)
        Dim _S As Size = OzImageSize
        Dim _Rgt As Boolean = _P.X >= _Anchor.X
        Dim _Dwn As Boolean = _P.Y >= _Anchor.Y
        Dim _Sz As Size = _LimitSize( _
            Math.Abs(_P.X - _Anchor.X), Math.Abs(_P.Y - _Anchor.Y), _
            If(_Rgt, _S.Width - _Anchor.X, _Anchor.X), If(_Dwn, _S.Height - _Anchor.Y, _Anchor.Y))
        _SetSel(New Rectangle( _
            If(_Rgt, _Anchor.X, _Anchor.X - _Sz.Width), If(_Dwn, _Anchor.Y, _Anchor.Y - _Sz.Height), _
            _Sz.Width, _Sz.Height))
    End Sub

    ''' <summary> The corner handles of a client rectangle: top-left, top-right, bottom-left, bottom-right </summary>
    Private Function _Grips(ByVal _R As Rectangle) As Rectangle()
        Return New Rectangle() { _
            New Rectangle(_R.Left - 4, _R.Top - 4, 8, 8), New Rectangle(_R.Right - 4, _R.Top - 4, 8, 8), _
            New Rectangle(_R.Left - 4, _R.Bottom - 4, 8, 8), New Rectangle(_R.Right - 4, _R.Bottom - 4, 8, 8)}
    End Function

    ''' <summary> A selection finished by the mouse goes to the clipboard when allowed </summary>
    Private Sub _Finish()
        If OzAllowCopyClipBoard AndAlso Not _Sel.IsEmpty Then Clipboard.SetImage(OzSelectedImage)
    End Sub

#End Region

#Region " Mouse "

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Focus()
        If e.Button <> MouseButtons.Left OrElse _Img Is Nothing Then Exit Sub
        If OzAllowOuterDrag AndAlso OzDragOuter Then
            _OuterDown = _ToClient(New Rectangle(Point.Empty, _Img.Size)).Contains(e.Location)
            Exit Sub
        End If
        If Not OzAllowSelect Then Exit Sub
        Dim _P As Point = _ToImage(e.Location)
        If _Pointing Then
            _Pointing = False
            _Follow(_P)
            _Finish()
            Exit Sub
        End If
        If Not _Sel.IsEmpty Then
            Dim _G() As Rectangle = _Grips(_ToClient(_Sel))
            Dim _Corner() As Point = {New Point(_Sel.Left, _Sel.Top), New Point(_Sel.Right, _Sel.Top), _
                                      New Point(_Sel.Left, _Sel.Bottom), New Point(_Sel.Right, _Sel.Bottom)}
            For _I As Integer = 0 To 3
                If _G(_I).Contains(e.Location) Then
                    ' A handle: the opposite corner stays.
                    _Anchor = _Corner(3 - _I)
                    _Drag = 1
                    Exit Sub
                End If
            Next
            If _Sel.Contains(_P) Then
                _From = _P
                _FromSel = _Sel
                _Drag = 2
                Exit Sub
            End If
        End If
        _Anchor = _P
        If OzSelectMode = _EnumSelMode.PointMode Then _Pointing = True Else _Drag = 1
        _Follow(_P)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If _OuterDown AndAlso e.Button = MouseButtons.Left Then
            _OuterDown = False
            DoDragDrop(New DataObject(DataFormats.Bitmap, If(_Sel.IsEmpty, New Bitmap(_Img), OzSelectedImage)), DragDropEffects.Copy)
            Exit Sub
        End If
        Dim _P As Point = _ToImage(e.Location)
        If _Drag = 2 Then
            Dim _S As Size = OzImageSize
            Dim _R As Rectangle = _FromSel
            _R.Offset(_P.X - _From.X, _P.Y - _From.Y)
            _R.X = Math.Max(0, Math.Min(_R.X, _S.Width - _R.Width))
            _R.Y = Math.Max(0, Math.Min(_R.Y, _S.Height - _R.Height))
            _SetSel(_R)
        ElseIf _Drag = 1 OrElse _Pointing Then
            _Follow(_P)
        End If
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        _OuterDown = False
        If e.Button = MouseButtons.Left AndAlso _Drag <> 0 Then
            _Drag = 0
            _Finish()
        ElseIf e.Button = MouseButtons.Right AndAlso OzAllowMenu Then
            _ShowMenu(e.Location)
        End If
    End Sub

#End Region

#Region " Wheel, keys "

    Public Property OzAllowWheel As Boolean
    Public Property OzAllowKeyMove As Boolean

    ''' <summary> A notch zooms by 1.2 about the point under the pointer </summary>
    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        If Not OzAllowWheel OrElse _Img Is Nothing Then Exit Sub
        _ZoomAt(_Scl * CSng(Math.Pow(1.2, e.Delta / 120)), e.Location)
    End Sub

    ''' <summary> The arrow keys reach the viewer rather than moving the focus </summary>
    Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
        If OzAllowKeyMove AndAlso (keyData = Keys.Left OrElse keyData = Keys.Right OrElse keyData = Keys.Up OrElse keyData = Keys.Down) Then Return True
        Return MyBase.IsInputKey(keyData)
    End Function

    ''' <summary> An arrow key moves the visible part a tenth of its size </summary>
    Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
        MyBase.OnKeyDown(e)
        If Not OzAllowKeyMove OrElse _Img Is Nothing Then Exit Sub
        Dim _C As Rectangle = _ToClient(OzDisplayRectangle)
        Select Case e.KeyCode
            Case Keys.Left : _Pos.X += _C.Width / 10.0F
            Case Keys.Right : _Pos.X -= _C.Width / 10.0F
            Case Keys.Up : _Pos.Y += _C.Height / 10.0F
            Case Keys.Down : _Pos.Y -= _C.Height / 10.0F
            Case Else : Exit Sub
        End Select
        _Place(False)
        _Report()
    End Sub

#End Region

#Region " Menu "

    Public Property OzAllowMenu As Boolean
    Public Property OzAllowReset As Boolean
    Public Property OzAllowClear As Boolean
    Public Property OzAllowPaste As Boolean

    Private Sub _ShowMenu(ByVal _At As Point)
        If _Mnu Is Nothing Then
            _Mnu = New ContextMenuStrip
            _Mnu.Items.Add("リセット", Nothing, AddressOf _Mnu_Reset)
            _Mnu.Items.Add("クリア", Nothing, AddressOf _Mnu_Clear)
            _Mnu.Items.Add("貼付け", Nothing, AddressOf _Mnu_Paste)
        End If
        _Mnu.Items(0).Enabled = OzAllowReset
        _Mnu.Items(1).Enabled = OzAllowClear
        _Mnu.Items(2).Enabled = OzAllowPaste
        _Mnu.Show(Me, _At)
    End Sub

    ''' <summary> Unturned, no selection, laid out anew </summary>
    Private Sub _Mnu_Reset(ByVal sender As Object, ByVal e As EventArgs)
        OzNoRotation = True
        _SetSel(Rectangle.Empty)
        _Layout()
    End Sub

    Private Sub _Mnu_Clear(ByVal sender As Object, ByVal e As EventArgs)
        OzImageFile = ""
    End Sub

    Private Sub _Mnu_Paste(ByVal sender As Object, ByVal e As EventArgs)
        Try
            OzImageFile = "#"
        Catch ex As ApplicationException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region " Drag and drop "

    ''' <summary> True leaves drops to the host's own DragDrop handlers </summary>
    Public Property OzNormalDrop As Boolean
    Public Property OzAllowOuterDrag As Boolean
    Public Property OzDragOuter As Boolean

    Protected Overrides Sub OnDragEnter(ByVal drgevent As DragEventArgs)
        If OzNormalDrop Then
            MyBase.OnDragEnter(drgevent)
        ElseIf drgevent.Data.GetDataPresent(DataFormats.FileDrop) OrElse drgevent.Data.GetDataPresent(DataFormats.Bitmap) Then
            drgevent.Effect = DragDropEffects.Copy
        End If
    End Sub

    ''' <summary> The first file of a file drop loads as OzImageFile, a bitmap as OzSrcBitmap </summary>
    Protected Overrides Sub OnDragDrop(ByVal drgevent As DragEventArgs)
        If OzNormalDrop Then
            MyBase.OnDragDrop(drgevent)
            Exit Sub
        End If
        Try
            If drgevent.Data.GetDataPresent(DataFormats.FileDrop) Then
                OzImageFile = CType(drgevent.Data.GetData(DataFormats.FileDrop), String())(0)
            ElseIf drgevent.Data.GetDataPresent(DataFormats.Bitmap) Then
                OzSrcBitmap = CType(drgevent.Data.GetData(DataFormats.Bitmap), Bitmap)
            End If
        Catch ex As ApplicationException
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region " Comment "

    ''' <summary> Stored only </summary>
    Public Property OzAllowZip As Boolean

    Public Property OzEnableComment() As Boolean
        Get
            Return _CmntOn
        End Get
        Set(ByVal value As Boolean)
            _CmntOn = value
            _Comment()
        End Set
    End Property

    ''' <summary> While comments are on, the comment is also the tooltip </summary>
    Public Property OzEnableTooltip() As Boolean
        Get
            Return _TipOn
        End Get
        Set(ByVal value As Boolean)
            _TipOn = value
            _Comment()
        End Set
    End Property

    Public Property OzCommentText() As String
        Get
            Return _CmntText
        End Get
        Set(ByVal value As String)
            _CmntText = value
            _Comment()
        End Set
    End Property

    Public Property OzCommentFont() As Font
        Get
            Return _CmntFont
        End Get
        Set(ByVal value As Font)
            _CmntFont = value
            _Comment()
        End Set
    End Property

    Public Property OzCommentColor() As Color
        Get
            Return _CmntColor
        End Get
        Set(ByVal value As Color)
            _CmntColor = value
            _Comment()
        End Set
    End Property

    ''' <summary> Repaints the comment and sets the tooltip </summary>
    Private Sub _Comment()
        Invalidate()
        If _TT Is Nothing AndAlso Not _TipOn Then Exit Sub
        If _TT Is Nothing Then _TT = New ToolTip
        _TT.SetToolTip(Me, If(_CmntOn AndAlso _TipOn, _CmntText, Nothing))
    End Sub

#End Region

#Region " Paint "

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        MyBase.OnPaint(pe)
        Dim _G As Graphics = pe.Graphics
        If _Img IsNot Nothing Then
            ' Only the visible part is drawn, with the alpha as the colour matrix's Matrix33.
            Dim _D As Rectangle = OzDisplayRectangle
            Using _Attr As New Imaging.ImageAttributes
                _Attr.SetColorMatrix(New Imaging.ColorMatrix With {.Matrix33 = _Alpha})
                _G.DrawImage(_Img, _ToClient(_D), _D.X, _D.Y, _D.Width, _D.Height, GraphicsUnit.Pixel, _Attr)
            End Using
            If Not _Sel.IsEmpty Then
                Dim _R As Rectangle = _ToClient(_Sel)
                Using _Pen As New Pen(_SelColor, _SelWidth)
                    If _DotLine Then _Pen.DashStyle = Drawing2D.DashStyle.Dash
                    _G.DrawRectangle(_Pen, _R)
                End Using
                Using _Br As New SolidBrush(_GripColor)
                    For Each _H As Rectangle In _Grips(_R)
                        _G.FillRectangle(_Br, _H)
                    Next
                End Using
            End If
        End If
        If _CmntOn AndAlso _CmntText <> "" Then
            Using _Br As New SolidBrush(_CmntColor)
                _G.DrawString(_CmntText, _CmntFont, _Br, 0, 0)
            End Using
        End If
    End Sub

#End Region

End Class
