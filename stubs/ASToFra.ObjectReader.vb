' Stand-in for the ASToFra viewer component (served by no registry): reads an FSX-style .mdl
' (a RIFF file of 4-character chunks) for its name, textures, liveries and LOD figures. No
' geometry is read.
Imports System.Text
Imports System.Threading
Imports System.Threading.Tasks
Imports ASToFra.Interfaces
Imports ASToFra.ObjectModel3D

Namespace ASToFra.ObjectReader

    Public Class ObjectReaderSettings
    End Class

    Public Class AllObjectReader

        Public Event ObjectChanged As ObjectChanged

        ''' <summary>
        ''' Reads on a worker thread and raises ObjectChanged on the context that was current at
        ''' the call, with Nothing as the model when the file is missing or unreadable.
        ''' </summary>
        Public Sub Read(fileName As String)
            Dim context = If(SynchronizationContext.Current, New SynchronizationContext)
            Task.Run(Sub()
                         Dim model As ObjectModel = Nothing
                         Try
                             model = ReadModel(fileName)
                         Catch ex As Exception
                             ' A file that can't be read delivers Nothing, as a missing one does.
                         End Try
                         context.Post(Sub(state) RaiseEvent ObjectChanged(ObjectChangeLevel.Model, model, Me, "Read " & fileName), Nothing)
                     End Sub)
        End Sub

        Private Shared Function ReadModel(fileName As String) As ObjectModel
            Dim data = File.ReadAllBytes(fileName)
            If data.Length < 12 OrElse Encoding.ASCII.GetString(data, 0, 4) <> "RIFF" OrElse Encoding.ASCII.GetString(data, 8, 4) <> "MDLX" Then Return Nothing

            Dim model As New ObjectModel(UpAxis.Z_UP) With {.Name = Path.GetFileNameWithoutExtension(fileName)}
            Dim finish = 8 + BitConverter.ToInt32(data, 4)
            If finish > data.Length OrElse Not ReadChunks(data, 12, finish, model, Nothing) Then Return Nothing

            ' An aircraft folder holds model\x.mdl beside its texture.<livery> folders.
            Dim aircraftFolder = Path.GetDirectoryName(Path.GetDirectoryName(Path.GetFullPath(fileName)))
            If aircraftFolder IsNot Nothing Then
                For Each folder In Directory.GetDirectories(aircraftFolder, "texture.*")
                    model.Liveries.Add(Path.GetFileName(folder).Substring("texture.".Length))
                Next
                model.Liveries.Sort()
            End If
            Return model
        End Function

        ''' <summary>
        ''' Walks the chunks between start and finish; False when one runs past finish.
        ''' </summary>
        Private Shared Function ReadChunks(data As Byte(), start As Integer, finish As Integer, model As ObjectModel, lod As StatisticsLOD) As Boolean
            Dim pos = start
            Do While pos + 8 <= finish
                Dim body = pos + 8
                Dim length = BitConverter.ToInt32(data, pos + 4)
                If length < 0 OrElse body + length > finish Then Return False

                Select Case Encoding.ASCII.GetString(data, pos, 4)
                    Case "MDLD", "LODT"
                        If Not ReadChunks(data, body, body + length, model, lod) Then Return False
                    Case "TEXT"
                        For p = body To body + length - 64 Step 64
                            model.TextureList.Add(Encoding.ASCII.GetString(data, p, 64).TrimEnd(ChrW(0)))
                        Next
                    Case "LODE"
                        Dim newLod As New StatisticsLOD With {.Value = BitConverter.ToInt32(data, body)}
                        If Not ReadChunks(data, body + 4, body + length, model, newLod) Then Return False
                        ' Triangles held the index count until here.
                        newLod.Triangles \= 3
                        model.GetStatistics().LOD.Add(newLod)
                    Case "PART"
                        lod.DrawCalls += 1
                        lod.Vertices += BitConverter.ToInt32(data, body + 20)
                        lod.Triangles += BitConverter.ToInt32(data, body + 28)
                End Select
                pos = body + length
            Loop
            Return True
        End Function

    End Class

End Namespace
