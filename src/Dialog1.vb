''' <summary>
''' Text dialog that Form1 fills with a model's LOD or texture list; its OK button closes it.
''' </summary>
Public Class Dialog1

End Class
