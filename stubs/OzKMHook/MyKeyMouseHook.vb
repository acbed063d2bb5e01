' Stand-in for the maker's OzKMHook library, a global Windows keyboard/mouse hook that can't be
' had here. It hooks nothing: it reads the pointer's screen position on a timer and raises
' MouseMove when the pointer has moved.

Namespace OzKMHook

#Region " MyHookEventArgs "

    ''' <summary> The pointer's position in screen coordinates </summary>
    Public Class MyHookEventArgs
        Inherits EventArgs

        Private _Point As Point

        Public Sub New(ByVal _Pt As Point)
            _Point = _Pt
        End Sub

        Public ReadOnly Property Point() As Point
            Get
                Return _Point
            End Get
        End Property

    End Class

#End Region

#Region " MyKeyMouseHook "

    ''' <summary> Watches the pointer and raises MouseMove while MoveEvent is True </summary>
    Public Class MyKeyMouseHook

        Public Event MouseMove(ByVal sender As Object, ByVal e As MyHookEventArgs)

        ''' <summary> MouseDown check (kept only) </summary>
        Public Property CheckMouse As Boolean

        ''' <summary> MouseMove rises the event </summary>
        Public Property MoveEvent As Boolean

        Private WithEvents _Tmr As New Timer With {.Interval = 50, .Enabled = True}

        Private _Last As Point = Control.MousePosition

        Private Sub _Tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _Tmr.Tick
            Dim _Pt As Point = Control.MousePosition
            If _Pt = _Last Then Exit Sub
            _Last = _Pt
            If MoveEvent Then RaiseEvent MouseMove(Me, New MyHookEventArgs(_Pt))
        End Sub

    End Class

#End Region

End Namespace
