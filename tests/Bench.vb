Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Form1 as the program starts it, and the viewer's own mouse, key and drop handling, reached as
''' the window system reaches it.
''' </summary>
Friend Module Bench

    ''' <summary> A new Form1, shown, in the folder that holds test1.jpg … test3.jpg </summary>
    Friend Function _Start() As Form1
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim _F As New Form1
        _F.Show()
        _Pump()
        Return _F
    End Function

    ''' <summary> Lets the form paint and raise its queued events </summary>
    Friend Sub _Pump(Optional ByVal _Ms As Integer = 50)
        Dim _End As Date = Date.Now.AddMilliseconds(_Ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < _End
    End Sub

    ''' <summary> Calls a control's protected On… method, as its window message would </summary>
    Friend Sub _Raise(ByVal _C As Control, ByVal _Name As String, ByVal _E As EventArgs)
        GetType(Control).GetMethod(_Name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(_C, New Object() {_E})
    End Sub

    Friend Sub _Mouse(ByVal _C As Control, ByVal _Name As String, ByVal _X As Integer, ByVal _Y As Integer, Optional ByVal _B As MouseButtons = MouseButtons.Left, Optional ByVal _Delta As Integer = 0)
        _Raise(_C, _Name, New MouseEventArgs(_B, 1, _X, _Y, _Delta))
    End Sub

    ''' <summary> A left drag from one client point to another </summary>
    Friend Sub _Drag(ByVal _C As Control, ByVal _X0 As Integer, ByVal _Y0 As Integer, ByVal _X1 As Integer, ByVal _Y1 As Integer)
        _Mouse(_C, "OnMouseDown", _X0, _Y0)
        _Mouse(_C, "OnMouseMove", _X1, _Y1)
        _Mouse(_C, "OnMouseUp", _X1, _Y1)
    End Sub

    ''' <summary> The control as it paints itself </summary>
    Friend Function _Shot(ByVal _C As Control) As Bitmap
        Dim _Bmp As New Bitmap(_C.Width, _C.Height)
        _C.DrawToBitmap(_Bmp, New Rectangle(Point.Empty, _C.Size))
        Return _Bmp
    End Function

    ''' <summary> What Form1's _LogOut writes while the action runs </summary>
    Friend Function _Log(ByVal _Action As Action) As String
        Dim _W As New IO.StringWriter
        Dim _L As New TextWriterTraceListener(_W)
        Trace.Listeners.Add(_L)
        Try
            _Action()
        Finally
            Trace.Listeners.Remove(_L)
        End Try
        _L.Flush()
        Return _W.ToString
    End Function

End Module
