' Stand-in for the ASToFra viewer component (served by no registry). Renderer3DControl is a plain
' stand-in for the 3D view, not a renderer: it fills itself with the background colour and writes
' the model's name, the view mode and the current livery as text.
Imports ASToFra.Interfaces
Imports ASToFra.ObjectModel3D

Namespace ASToFra.ObjectRenderer

    Public Enum ViewMode
        FreeRotate
        Front
        Back
        Top
        Bottom
        Left
        Right
    End Enum

    Public Class Renderer3DSettings
        Public Property BackgroundColor As Color = SystemColors.Control
    End Class

    Public Class Renderer3DControl
        Inherits UserControl
        Implements ReceiveObjectChanged

        Private model As ObjectModel
        Private mode As ViewMode = ViewMode.FreeRotate

        Public Property ShowToolbar As Boolean
        Public Property Settings As New Renderer3DSettings

        Public Sub SetViewMode(viewMode As ViewMode)
            mode = viewMode
            Describe()
        End Sub

        Public Sub OnObjectChanged(level As ObjectChangeLevel, obj As ObjectModel, sender As Object, changeDescription As String) Implements ReceiveObjectChanged.OnObjectChanged
            model = If(level = ObjectChangeLevel.Clear, Nothing, obj)
            Describe()
        End Sub

        Private Sub Describe()
            Text = If(model Is Nothing, "", model.Name & vbCrLf & "Livery: " & model.CurrentLivery & vbCrLf) & "View: " & mode.ToString()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            e.Graphics.Clear(Settings.BackgroundColor)
            TextRenderer.DrawText(e.Graphics, Text, Font, New Point(8, 8), If(Settings.BackgroundColor.GetBrightness() > 0.5, Color.Black, Color.White))
        End Sub
    End Class

End Namespace
