' Stand-in for the MRG.Controls.UI circular progress animation (served by no registry): while
' Active, a timer turns a lit spoke round the circle, the spokes behind it fading.
Imports System.Drawing.Drawing2D

Namespace MRG.Controls.UI

    Public Class LoadingCircle
        Inherits Control

        Public Enum StylePresets
            MacOSX
        End Enum

        Private WithEvents turnTimer As New Timer With {.Interval = 100}
        Private litSpoke As Integer

        Public Property Color As Color = Color.DarkGray
        Public Property InnerCircleRadius As Integer = 5
        Public Property OuterCircleRadius As Integer = 11
        Public Property NumberSpoke As Integer = 12
        Public Property SpokeThickness As Integer = 2
        ' The preset is only kept; the figures are set one by one.
        Public Property StylePreset As StylePresets

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        End Sub

        Public Property RotationSpeed As Integer
            Get
                Return turnTimer.Interval
            End Get
            Set(value As Integer)
                turnTimer.Interval = value
            End Set
        End Property

        Public Property Active As Boolean
            Get
                Return turnTimer.Enabled
            End Get
            Set(value As Boolean)
                turnTimer.Enabled = value
                Invalidate()
            End Set
        End Property

        Private Sub turnTimer_Tick(sender As Object, e As EventArgs) Handles turnTimer.Tick
            litSpoke = (litSpoke + 1) Mod NumberSpoke
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            If Not Active Then Return
            Dim centre As New PointF(Width / 2.0F, Height / 2.0F)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For spoke = 0 To NumberSpoke - 1
                Dim angle = 2 * Math.PI * spoke / NumberSpoke
                Dim behind = (litSpoke - spoke + NumberSpoke) Mod NumberSpoke
                Using pen As New Pen(Drawing.Color.FromArgb(255 * (NumberSpoke - behind) \ NumberSpoke, Color), SpokeThickness)
                    pen.StartCap = LineCap.Round
                    pen.EndCap = LineCap.Round
                    e.Graphics.DrawLine(pen,
                        CSng(centre.X + InnerCircleRadius * Math.Cos(angle)), CSng(centre.Y + InnerCircleRadius * Math.Sin(angle)),
                        CSng(centre.X + OuterCircleRadius * Math.Cos(angle)), CSng(centre.Y + OuterCircleRadius * Math.Sin(angle)))
                End Using
            Next
        End Sub
    End Class

    Public Class LoadingCircleToolStripMenuItem
        Inherits ToolStripControlHost

        Public Sub New()
            MyBase.New(New LoadingCircle())
        End Sub

        Public ReadOnly Property LoadingCircleControl As LoadingCircle
            Get
                Return CType(Control, LoadingCircle)
            End Get
        End Property
    End Class

End Namespace
