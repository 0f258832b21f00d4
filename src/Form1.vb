' Hosts a 3D model viewer window that passes models from a file reader to a rendering control and
' mirrors each loaded model's statistics in the status strip. The reader's ObjectChanged event
' feeds both the renderer and this form's OnObjectChanged handler. The form raises its own
' ObjectChanged event only to the renderer, for clears and livery changes. A model path and an
' optional livery can come from the command line; the livery waits in a field until the first
' model arrives. Window placement is restored from user settings on load and saved on closing.
Imports System.Collections.ObjectModel
Imports ASToFra.Interfaces
Imports ASToFra.ObjectModel3D
Imports ASToFra.ObjectReader
Imports ASToFra.ObjectReader.OBJModelReader
Imports ASToFra.ObjectRenderer
Imports ASToFra.FSUtils
Imports ASToFra.LightSource
Imports ASToFra.TextureObject
Imports System.IO

Public Class Form1
    Implements TransmitObjectChanged
    Implements ReceiveObjectChanged

    Private reader As New AllObjectReader

    Private currentObject As ASToFra.ObjectModel3D.ObjectModel

    Public ThisObjectReader_AllObjectReader As New AllObjectReader
    Public ThisObjectRenderer_Renderer3DSettings As New Renderer3DSettings
    Public ThisObjectReader_ObjectReaderSettings As New ObjectReaderSettings
    Public ThisObjectModel3D_ObjectModel As New ASToFra.ObjectModel3D.ObjectModel(ASToFra.ObjectModel3D.UpAxis.Z_UP)
    Public ThisProgress As New MRG.Controls.UI.LoadingCircle
    Public ThisSearch As New FSSetting

    Public CommandLineArgs As ReadOnlyCollection(Of String) = My.Application.CommandLineArgs
    Public Const AppVer As String = "1.0.7"

    Public ThisTexturePath As New TextureSettings

    ''' <summary>
    ''' Livery name taken from the second command-line argument; it is applied once to the first
    ''' non-null model that arrives and then cleared, so later loads keep their own livery.
    ''' </summary>
    Private LoadTexture As String

    Public Event ObjectChanged As ASToFra.Interfaces.ObjectChanged Implements TransmitObjectChanged.ObjectChanged

    Public Sub New()
        InitializeComponent()
        ' Form1_Load has no Handles clause, so it is attached to Load here.
        AddHandler Load, AddressOf Form1_Load
    End Sub

    ''' <summary>
    ''' Joins the reader, the view and this window, then opens the model named on the command line,
    ''' with the livery given after it.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs)
        ' Placement is applied while loading, before the window is first shown, so a Manual start
        ' position still takes effect.
        LoadWindowPosition()
        Renderer3DControl1.Settings = ThisObjectRenderer_Renderer3DSettings
        ' The renderer subscribes before this form, so .NET multicast order lets it receive a new
        ' model before OnObjectChanged counts it and may raise a livery change for it.
        AddHandler ThisObjectReader_AllObjectReader.ObjectChanged, AddressOf Renderer3DControl1.OnObjectChanged
        AddHandler ThisObjectReader_AllObjectReader.ObjectChanged, AddressOf OnObjectChanged
        ' The form's own events go only to the renderer; the form does not receive them, so its
        ' currentObject is left as it is by a Clear it raises.
        AddHandler ObjectChanged, AddressOf Renderer3DControl1.OnObjectChanged

        ' Argument 0 is the model path and argument 1 the livery; with one argument only the model
        ' is read, and with none the window opens empty.
        If CommandLineArgs.Count > 0 Then
            If CommandLineArgs.Count > 1 Then LoadTexture = CommandLineArgs(1)
            ThisObjectReader_AllObjectReader.Read(CommandLineArgs(0))
            loadingCircleToolStripMenuItem1.LoadingCircleControl.Active = True
            loadingCircle.Active = True
            loadingCircle.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the saved location and size only when the saved top-left point lies within a
    ''' connected screen, so a window saved on a detached monitor falls back to the designer's start
    ''' position.
    ''' </summary>
    Private Sub LoadWindowPosition()
        Dim pos As Point = My.Settings.WindowLocation

        ' The point (-1, -1) is treated as no saved position.
        If Not (pos.X = -1 And pos.Y = -1) Then
            Dim onScreen = False

            For Each scr As Screen In Screen.AllScreens
                If scr.Bounds.Contains(pos) Then
                    onScreen = True
                    Exit For
                End If
            Next scr

            If onScreen Then
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = pos
                ' Size is restored only together with an on-screen location, never on its own.
                Me.Size = My.Settings.WindowSize
            End If
        End If


    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.WindowLocation = Location
        My.Settings.WindowSize = Size
    End Sub


    Public Function App_Path() As String 'Quick way to get the app path without typing it in every time!
        Return System.AppDomain.CurrentDomain.BaseDirectory

    End Function

    Private Sub ToolStripStatusLabel1_SetColor_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel1_SetColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            ThisObjectRenderer_Renderer3DSettings.BackgroundColor = ColorDialog1.Color
            ' The spinner takes the view's background colour so it matches the view it overlays.
            loadingCircle.BackColor = ThisObjectRenderer_Renderer3DSettings.BackgroundColor
            Renderer3DControl1.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Lists draw calls, triangles and vertices per LOD from the model statistics; with no model
    ''' loaded nothing is shown, but the dialog is still created and disposed.
    ''' </summary>
    Private Sub ToolStripStatusLabel3_LodInfo_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel3_LodInfo.Click
        Dim LodInfoDialog As New Dialog1 'LOD info
        Dim s As ObjectStatistics
        Dim sl As StatisticsLOD

        If Not (currentObject Is Nothing) Then
            s = currentObject.GetStatistics()
            LodInfoDialog.TextBox1.AppendText("*****************************************************")
            ' ".mdl" is appended to the model name whatever file type was actually read.
            LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "LOD information for model: " & currentObject.Name & ".mdl")
            LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "*****************************************************")

            ' Each LOD adds four value lines and a separator, in the order the statistics list
            ' them.
            For idx = 0 To s.LOD.Count - 1
                sl = s.LOD.Item(idx)
                LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "LOD:         " & sl.Value)
                LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "Drawcalls:   " & sl.DrawCalls)
                LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "Triangles:   " & sl.Triangles)
                LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "Vertices:    " & sl.Vertices)
                LodInfoDialog.TextBox1.AppendText(Environment.NewLine & "------------------")
            Next
            LodInfoDialog.Text = "Model LOD Information"
            LodInfoDialog.ShowDialog()
        End If

        LodInfoDialog.Dispose()
        LodInfoDialog = Nothing
    End Sub

    ''' <summary>
    ''' Lists the model's texture names numbered from one; with no model the dialog is created and
    ''' disposed without being shown.
    ''' </summary>
    Private Sub ToolStripStatusLabel5_TextureInfo_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel5_TextureInfo.Click
        Dim TextureListDialog As New Dialog1 'texture list

        If Not (currentObject Is Nothing) Then
            currentObject.GetStatistics()
            TextureListDialog.TextBox1.AppendText("*****************************************************")
            TextureListDialog.TextBox1.AppendText(Environment.NewLine & "Texture list for model: " & currentObject.Name & ".mdl")
            TextureListDialog.TextBox1.AppendText(Environment.NewLine & "*****************************************************")

            For idx = 0 To currentObject.TextureList.Count - 1
                ' The index is shifted so the first entry reads "1: name".
                TextureListDialog.TextBox1.AppendText(Environment.NewLine & (idx + 1) & ": " & currentObject.TextureList.Item(idx))
            Next

            TextureListDialog.Text = "Model Texture List"
            TextureListDialog.ShowDialog()
        End If

        TextureListDialog.Dispose()
        TextureListDialog = Nothing
    End Sub

    Private Sub ToolStripStatusLabel7_AboutViewer_Click(sender As Object, e As EventArgs) Handles ToolStripStatusLabel7_AboutViewer.Click
        Dim Msg As New StringWriter

        Msg.WriteLine("The viewer component is the work and © of Jan Modelsmith at viewer-tools.example.")
        Msg.WriteLine("I very much appreciate his approval and help to implement it into AIAE.")
        Msg.WriteLine("The circular progress animation is by courtesy and © of Pat Spinner.")


        MessageBox.Show(Msg.ToString, "About Model Viewer Component", MessageBoxButtons.OK)

    End Sub

#Region "Change viewmode"


    ''' <summary>
    ''' Each view handler switches the camera preset, then refreshes the control so the new view is
    ''' drawn at once.
    ''' </summary>
    Private Sub FreeRotateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FreeRotateToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.FreeRotate)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub FrontViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FrontViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Front)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub BackViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BackViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Back)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub TopViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TopViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Top)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub BottomViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BottomViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Bottom)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub LeftViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LeftViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Left)
        Renderer3DControl1.Refresh()
    End Sub

    Private Sub RightViewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RightViewToolStripMenuItem.Click
        Renderer3DControl1.SetViewMode(ViewMode.Right)
        Renderer3DControl1.Refresh()
    End Sub

#End Region

    ''' <summary>
    ''' Resets the counters and tells the renderer to drop the old model before the new file is
    ''' read; currentObject keeps the old model until the reader reports the new one.
    ''' </summary>
    Private Sub LoadMDLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LoadMDLToolStripMenuItem.Click
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ToolStripStatusLabel2_LodCounter.Text = "0 LODs"
            ToolStripStatusLabel4_TextureCounter.Text = "0 Textures"
            ToolStripStatusLabel6_ModelInfo.Text = "no model"
            RaiseEvent ObjectChanged(ObjectChangeLevel.Clear, currentObject, Me, "Clear")

            ThisObjectReader_AllObjectReader.Read(OpenFileDialog1.FileName)

            ' The spinners are switched off again in OnObjectChanged once a non-null model
            ' arrives.
            loadingCircleToolStripMenuItem1.LoadingCircleControl.Active = True
            loadingCircle.Active = True
            loadingCircle.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Applies a randomly chosen livery from the model's list and tells the renderer; it does
    ''' nothing when no model is loaded or the list is empty.
    ''' </summary>
    Private Sub TestTextureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TestTextureToolStripMenuItem.Click
        If Not IsNothing(currentObject) Then
            If currentObject.Liveries.Count > 0 Then
                ' Random.Next excludes its upper bound, so with 3 liveries n is 0, 1 or 2.
                Dim n = New Random().Next(0, currentObject.Liveries.Count)
                currentObject.SetLivery(currentObject.Liveries(n))

                RaiseEvent ObjectChanged(ObjectChangeLevel.Livery, currentObject, Me, "Changed livery")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Receives every model the reader produces, whatever the change level, and keeps it as the
    ''' current model even when it is Nothing; in that case the labels keep their old text but the
    ''' view still refreshes.
    ''' </summary>
    Public Sub OnObjectChanged(level As ObjectChangeLevel, obj As ASToFra.ObjectModel3D.ObjectModel, sender As Object, changeDescription As String) Implements ReceiveObjectChanged.OnObjectChanged
        currentObject = obj

        If Not (currentObject Is Nothing) Then
            currentObject.GetStatistics()
            ToolStripStatusLabel6_ModelInfo.Text = currentObject.Name & ".mdl"
            ToolStripStatusLabel2_LodCounter.Text = currentObject.GetNumberOfLODs() & " LODs"
            ToolStripStatusLabel4_TextureCounter.Text = currentObject.TextureList.Count & " Textures"
            loadingCircleToolStripMenuItem1.LoadingCircleControl.Active = False
            loadingCircle.Active = False
            loadingCircle.Visible = False
            ' VB treats Nothing and an empty string as equal here, so only a non-empty pending
            ' livery is applied.
            If LoadTexture <> Nothing Then
                currentObject.SetLivery(LoadTexture)
                LoadTexture = Nothing
                ' The renderer is told separately because it already handled the model before this
                ' livery was set.
                RaiseEvent ObjectChanged(ObjectChangeLevel.Livery, currentObject, Me, "Changed livery")
            End If
        End If
        Renderer3DControl1.Refresh()

    End Sub

    ''' <summary>
    ''' Re-announces the current model as a livery change so the renderer redraws it with its
    ''' present livery.
    ''' </summary>
    Public Sub RaiseObjectChanged() Implements TransmitObjectChanged.RaiseObjectChanged
        RaiseEvent ObjectChanged(ObjectChangeLevel.Livery, currentObject, Me, "New livery")
    End Sub
End Class
