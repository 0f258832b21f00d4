' Stand-in for the ASToFra viewer component (served by no registry): the change notifications
' that pass a model between the reader, the view and the main window.
Namespace ASToFra.Interfaces

    Public Enum ObjectChangeLevel
        Clear
        Model
        Livery
    End Enum

    Public Delegate Sub ObjectChanged(level As ObjectChangeLevel, obj As ObjectModel3D.ObjectModel, sender As Object, changeDescription As String)

    Public Interface TransmitObjectChanged
        Event ObjectChanged As ObjectChanged
        Sub RaiseObjectChanged()
    End Interface

    Public Interface ReceiveObjectChanged
        Sub OnObjectChanged(level As ObjectChangeLevel, obj As ObjectModel3D.ObjectModel, sender As Object, changeDescription As String)
    End Interface

End Namespace
