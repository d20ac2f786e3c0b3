' Replacement for the DividerPanel library, which no registry here serves: a Panel that draws a
' 3D edge on the side named by BorderSide.
Namespace DividerPanel

    Public Class DividerPanel
        Inherits Panel

        Private _borderSide As Border3DSide = Border3DSide.Bottom

        Public Sub New()
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property BorderSide() As Border3DSide
            Get
                Return _borderSide
            End Get
            Set(ByVal Value As Border3DSide)
                _borderSide = Value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ControlPaint.DrawBorder3D(e.Graphics, ClientRectangle, Border3DStyle.Etched, _borderSide)
        End Sub

    End Class

End Namespace
