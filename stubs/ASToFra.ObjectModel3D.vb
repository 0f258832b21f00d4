' Stand-in for the ASToFra viewer component (served by no registry): a model as the reader
' delivers it, with its name, textures, liveries and per-LOD figures. It holds no geometry.
Namespace ASToFra.ObjectModel3D

    Public Enum UpAxis
        Z_UP
    End Enum

    Public Class StatisticsLOD
        Public Value As Integer
        Public DrawCalls As Integer
        Public Triangles As Integer
        Public Vertices As Integer
    End Class

    Public Class ObjectStatistics
        Public LOD As New List(Of StatisticsLOD)
    End Class

    Public Class ObjectModel
        Public Name As String
        Public TextureList As New List(Of String)
        Public Liveries As New List(Of String)
        Private ReadOnly statistics As New ObjectStatistics
        Private liveryName As String

        Public Sub New(axis As UpAxis)
        End Sub

        Public Function GetStatistics() As ObjectStatistics
            Return statistics
        End Function

        Public Function GetNumberOfLODs() As Integer
            Return statistics.LOD.Count
        End Function

        Public Sub SetLivery(name As String)
            liveryName = name
        End Sub

        Public ReadOnly Property CurrentLivery As String
            Get
                Return liveryName
            End Get
        End Property
    End Class

End Namespace
