Imports System.Collections.ObjectModel
Imports System.Text
Imports System.Threading
Imports ASToFra.Interfaces
Imports ASToFra.ObjectModel3D
Imports AIAEModelViewer.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each feature of the viewer, driven through Form1 as the program wires it up, on small .mdl
''' files that the tests write.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder under the temp path for each test. WriteFile puts models in its model
    ''' subfolder, so the reader's aircraft folder (two levels above the file) is this one. Any
    ''' texture.&lt;livery&gt; folder a test creates here therefore becomes a livery. Dispose
    ''' deletes the folder.
    ''' </summary>
    Private ReadOnly aircraft As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private form As Form1

    Public Sub New()
        ' Read captures the current context and posts ObjectChanged to it. A
        ' WindowsFormsSynchronizationContext makes that post land on this thread's message queue,
        ' where Pump's DoEvents delivers it to the form.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' MySettings.Default is shared by every test and written back when a window closes. It is
        ' set here before each test so that one test's saved position does not carry into the
        ' next; the assembly attribute keeps tests from running in parallel.
        MySettings.Default.WindowLocation = New Point(-1, -1)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' form stays Nothing in a test that never opened a window.
        form?.Dispose()
        If Directory.Exists(aircraft) Then Directory.Delete(aircraft, True)
    End Sub

#Region "Writing models"

    ''' <summary>
    ''' Builds a 4-character ID, the body length as an Int32, then the concatenated bodies, so
    ''' chunks nest by passing chunks as bodies. For example, Chunk("JUNK", {1, 2, 3}) is 11 bytes
    ''' with length 3.
    ''' </summary>
    Private Shared Function Chunk(id As String, ParamArray bodies As Byte()()) As Byte()
        Dim body = bodies.SelectMany(Function(b) b).ToArray()
        Return Encoding.ASCII.GetBytes(id).Concat(BitConverter.GetBytes(body.Length)).Concat(body).ToArray()
    End Function

    ''' <summary>
    ''' Eight Int32 fields make a 32-byte body. fields(5) sits at byte 20 and fields(7) at byte 28,
    ''' the offsets ReadChunks adds to Vertices and Triangles for each PART.
    ''' </summary>
    Private Shared Function Part(vertices As Integer, indices As Integer) As Byte()
        Dim fields(7) As Integer
        fields(5) = vertices
        fields(7) = indices
        Return Chunk("PART", fields.SelectMany(Function(f) BitConverter.GetBytes(f)).ToArray())
    End Function

    ''' <summary>
    ''' The LODE body starts with the LOD value as an Int32; ReadChunks reads it at body and walks
    ''' the parts from body + 4.
    ''' </summary>
    Private Shared Function Lod(value As Integer, ParamArray parts As Byte()()) As Byte()
        Return Chunk("LODE", BitConverter.GetBytes(value), parts.SelectMany(Function(p) p).ToArray())
    End Function

    ''' <summary>
    ''' Writes aircraft\model\name as RIFF, MDLX and an MDLD of the chunks given; the default is
    ''' three textures, a chunk to skip, and a LODT of two LODs.
    ''' </summary>
    Private Function WriteModel(name As String, ParamArray chunks As Byte()()) As String
        ' The reader trims the zero padding from each 64-byte name and skips JUNK because no Case
        ' matches it. LOD 100 gives 2 draw calls, 30 + 10 = 40 vertices and (4 + 5) \ 3 = 3
        ' triangles. LOD 50 gives 1 draw call, 8 vertices and 6 \ 3 = 2 triangles.
        If chunks.Length = 0 Then
            chunks = {Chunk("TEXT", {"a.dds", "b.dds", "c.dds"}.SelectMany(Function(t) Encoding.ASCII.GetBytes(t.PadRight(64, ChrW(0)))).ToArray()),
                      Chunk("JUNK", {1, 2, 3}),
                      Chunk("LODT", Lod(100, Part(30, 4), Part(10, 5)), Lod(50, Part(8, 6)))}
        End If
        ' The RIFF length covers "MDLX" plus the MDLD chunk, so ReadModel's finish of 8 + length
        ' is exactly the file length.
        Return WriteFile(name, Chunk("RIFF", Encoding.ASCII.GetBytes("MDLX"), Chunk("MDLD", chunks)))
    End Function

    Private Function WriteFile(name As String, data As Byte()) As String
        Dim file = Path.Combine(aircraft, "model", name)
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        IO.File.WriteAllBytes(file, data)
        Return file
    End Function

#End Region

#Region "Driving the window"

    ''' <summary>
    ''' DoEvents dispatches posted messages, including the reader's delivery. The 10-second deadline
    ''' makes a result that never comes end the wait, so the following asserts fail instead of the
    ''' test hanging.
    ''' </summary>
    Private Shared Sub Pump(done As Func(Of Boolean))
        Dim deadline = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Shows Form1 with these command-line arguments and pumps messages until the reader has
    ''' delivered, when a model is named.
    ''' </summary>
    Private Sub Open(ParamArray args As String())
        form = New Form1 With {.CommandLineArgs = New ReadOnlyCollection(Of String)(args)}
        Dim delivered = False
        ' Subscribed before Show, so no delivery raised from Show onward is missed.
        AddHandler form.ThisObjectReader_AllObjectReader.ObjectChanged, Sub(level, obj, sender, description) delivered = True
        form.Show()
        ' With no arguments no model is read, so the wait ends at once.
        Pump(Function() delivered OrElse args.Length = 0)
    End Sub

    ''' <summary>
    ''' Runs click while a timer waits for the modal window it opens, hands that window to read,
    ''' then presses its accept (or OK) button.
    ''' </summary>
    Private Shared Sub WithDialog(click As Action, Optional read As Action(Of Form) = Nothing)
        ' The timer runs on this thread. click() blocks in the modal window's own message loop,
        ' and that loop is what fires Tick.
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   ' LastOrDefault takes the most recently opened modal form.
                                   ' Until one is open, each tick returns and waits for the next.
                                   Dim dialog = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dialog Is Nothing Then Return
                                   ' Stopped before read and the click, so a later tick cannot
                                   ' press a button a second time.
                                   timer.Stop()
                                   read?.Invoke(dialog)
                                   ' Pressing the button closes the modal window, which lets
                                   ' click() return. If the window has neither an AcceptButton nor
                                   ' an "OK" button, First throws.
                                   CType(If(dialog.AcceptButton, dialog.Controls.OfType(Of Button).First(Function(b) b.Text = "OK")), Button).PerformClick()
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
    End Sub

    Private Function Find(Of T As Control)(name As String) As T
        ' Controls(name) looks only at the form's direct children.
        Return CType(form.Controls(name), T)
    End Function

    Private Function ViewText() As String
        Return Find(Of Control)("Renderer3DControl1").Text
    End Function

    Private Function DialogText(label As ToolStripItem) As String
        Dim text As String = Nothing
        ' The dialog title and TextBox1's content are joined with vbLf, which is where the vbLf
        ' after the title in the LOD info expectation comes from.
        WithDialog(AddressOf label.PerformClick, Sub(dialog) text = dialog.Text & vbLf & CType(dialog, Dialog1).TextBox1.Text)
        Return text
    End Function

#End Region

    ''' <summary>
    ''' Derives from MyApplication to reach the protected OnCreateMainForm. This yields the form the
    ''' application's startup would create without running the application.
    ''' </summary>
    Private Class Start
        Inherits MyApplication

        Public Function CreateMainForm() As Form
            OnCreateMainForm()
            Return MainForm
        End Function
    End Class

    <Fact>
    Public Sub StartOpensTheMainWindow()
        form = CType(New Start().CreateMainForm(), Form1)
        form.Show()

        Assert.Equal("AI-Aircraft Editor Model Viewer", form.Text)
        Assert.NotNull(form.Icon)
        Dim items = form.StatusStrip1.Items.Cast(Of ToolStripItem).Where(Function(i) i.Visible)
        ' Only visible items are listed; with no model the counters read 0 and the model label
        ' reads "no model".
        Assert.Equal({"Set Color", "0 LODs", "Show LOD Info", "0 Textures", "Show Texture Info", "Set View Mode", "no model", "About"}, items.Select(Function(i) i.Text))
        Assert.NotNull(form.ToolStripStatusLabel7_AboutViewer.Image)
        Assert.Equal("", ViewText())
    End Sub

    <Fact>
    Public Sub ModelNamedOnTheCommandLineIsShown()
        Open(WriteModel("x.mdl"))

        Assert.Equal("2 LODs", form.ToolStripStatusLabel2_LodCounter.Text)
        Assert.Equal("3 Textures", form.ToolStripStatusLabel4_TextureCounter.Text)
        Assert.Equal("x.mdl", form.ToolStripStatusLabel6_ModelInfo.Text)
        Assert.StartsWith("x" & vbCrLf, ViewText())
    End Sub

    <Fact>
    Public Sub SpinnersRunWhileTheModelLoads()
        Dim file = WriteModel("x.mdl")
        form = New Form1 With {.CommandLineArgs = New ReadOnlyCollection(Of String)({file})}
        form.Show()
        Dim spinner = Find(Of MRG.Controls.UI.LoadingCircle)("loadingCircle")
        ' Checked straight after Show, before any pumping lets the posted result arrive.
        Assert.True(spinner.Active AndAlso spinner.Visible)

        Pump(Function() Not spinner.Active)
        Assert.False(spinner.Visible)
    End Sub

    <Theory>
    <InlineData("blue", "Livery: blue")>
    <InlineData("", "Livery: " & vbCrLf)>
    Public Sub LiveryNamedOnTheCommandLineIsApplied(livery As String, shown As String)
        ' texture.blue sits beside the model folder, so the model has the livery blue. With an
        ' empty argument the view shows an empty livery name before the line break.
        Directory.CreateDirectory(Path.Combine(aircraft, "texture.blue"))
        Open(WriteModel("x.mdl"), livery)

        Assert.Contains(shown, ViewText())
    End Sub

    <Fact>
    Public Sub LodInfoListsEachLodAsTheFileGivesIt()
        Open(WriteModel("x.mdl"))

        ' The figures are the default model's, traced in WriteModel: 2 and 1 draw calls, 3 and 2
        ' triangles, 40 and 8 vertices.
        Assert.Equal(String.Join(Environment.NewLine, "Model LOD Information" & vbLf & "*****************************************************",
                                 "LOD information for model: x.mdl", "*****************************************************",
                                 "LOD:         100", "Drawcalls:   2", "Triangles:   3", "Vertices:    40", "------------------",
                                 "LOD:         50", "Drawcalls:   1", "Triangles:   2", "Vertices:    8", "------------------"),
                     DialogText(form.ToolStripStatusLabel3_LodInfo))
    End Sub

    <Fact>
    Public Sub TextureInfoNumbersEachTexture()
        Open(WriteModel("x.mdl"))

        ' The header's last character is "*", so EndsWith also checks that numbering starts right
        ' after it.
        Assert.EndsWith(String.Join(Environment.NewLine, "*", "1: a.dds", "2: b.dds", "3: c.dds"), DialogText(form.ToolStripStatusLabel5_TextureInfo))
    End Sub

    <Fact>
    Public Sub SetColorFillsTheViewAndTheSpinnersBack()
        Open(WriteModel("x.mdl"))
        ' Preset before the click; pressing OK makes the colour dialog return this colour.
        form.ColorDialog1.Color = Color.Navy

        WithDialog(AddressOf form.ToolStripStatusLabel1_SetColor.PerformClick)

        Dim view = Find(Of Control)("Renderer3DControl1")
        Using picture As New Bitmap(view.Width, view.Height)
            view.DrawToBitmap(picture, New Rectangle(Point.Empty, view.Size))
            ' A corner pixel is checked because the text is drawn from (8, 8) in the top-left
            ' corner.
            Assert.Equal(Color.Navy.ToArgb(), picture.GetPixel(view.Width - 2, view.Height - 2).ToArgb())
        End Using
        Assert.Equal(Color.Navy, Find(Of Control)("loadingCircle").BackColor)
    End Sub

    <Fact>
    Public Sub EachViewModeItemPutsItsModeInTheView()
        Open(WriteModel("x.mdl"))

        For Each item As ToolStripItem In form.ToolStripSplitButton1_SetViewMode.DropDownItems
            item.PerformClick()
            ' An item reading "Free Rotate View" would be expected to show "View: FreeRotate",
            ' matching the ViewMode name.
            Assert.EndsWith("View: " & item.Text.Replace(" View", "").Replace(" ", ""), ViewText())
        Next
    End Sub

    <Fact>
    Public Sub LoadMdlClearsThenOpensTheChosenFile()
        Open(WriteModel("x.mdl"))
        ' y.mdl has no TEXT chunk and a LODT of one LOD, so it is expected to show 1 LOD and 0
        ' textures.
        form.OpenFileDialog1.FileName = WriteModel("y.mdl", Chunk("LODT", Lod(1, Part(3, 3))))

        WithDialog(AddressOf form.LoadMDLToolStripMenuItem.PerformClick)
        ' Checked before any pumping: the window is already cleared, while the new model arrives
        ' only once messages are pumped.
        Assert.Equal("0 LODs", form.ToolStripStatusLabel2_LodCounter.Text)
        Assert.Equal("no model", form.ToolStripStatusLabel6_ModelInfo.Text)
        Assert.Equal("View: FreeRotate", ViewText())

        Pump(Function() form.ToolStripStatusLabel6_ModelInfo.Text = "y.mdl")
        Assert.Equal("1 LODs", form.ToolStripStatusLabel2_LodCounter.Text)
        Assert.Equal("0 Textures", form.ToolStripStatusLabel4_TextureCounter.Text)
    End Sub

    <Fact>
    Public Sub TestTextureAppliesTheLiveryOnlyWhereThereAreLiveries()
        Open(WriteModel("x.mdl"))
        Dim raised As New List(Of ObjectChangeLevel)
        AddHandler form.ObjectChanged, Sub(level, obj, sender, description) raised.Add(level)

        form.TestTextureToolStripMenuItem.PerformClick()
        ' No texture folder exists yet, so the model has no liveries and nothing is raised.
        Assert.Empty(raised)

        Directory.CreateDirectory(Path.Combine(aircraft, "texture.HIGH_VIZ_XM650"))
        ' Liveries are found only when the model is read, so after the folder is made the window
        ' is reopened to read the model again.
        form.Dispose()
        Open(WriteModel("x.mdl"))
        AddHandler form.ObjectChanged, Sub(level, obj, sender, description) raised.Add(level)
        form.TestTextureToolStripMenuItem.PerformClick()
        Assert.Equal(ObjectChangeLevel.Livery, Assert.Single(raised))
        Assert.Contains("Livery: HIGH_VIZ_XM650", ViewText())
    End Sub

    <Fact>
    Public Sub RaiseObjectChangedReannouncesTheCurrentModel()
        Open(WriteModel("x.mdl"))
        Dim announced As ObjectModel = Nothing
        AddHandler form.ObjectChanged, Sub(level, obj, sender, description) If level = ObjectChangeLevel.Livery Then announced = obj

        form.RaiseObjectChanged()

        Assert.Equal("x", announced.Name)
    End Sub

    <Theory>
    <InlineData("text")>
    <InlineData("wave")>
    <InlineData("overrun")>
    <InlineData("missing")>
    Public Sub UnreadableFileDeliversNoModel(kind As String)
        ' Built directly rather than by WriteFile, so in the missing case no file exists.
        ' File.ReadAllBytes then throws, and Read delivers Nothing.
        Dim file = Path.Combine(aircraft, "model", "x.mdl")
        Select Case kind
            Case "text" : WriteFile("x.mdl", Encoding.ASCII.GetBytes("not a model at all"))
            Case "wave" : WriteFile("x.mdl", Chunk("RIFF", Encoding.ASCII.GetBytes("WAVE")))
            ' Lod(1, Part(3, 3)) is 52 bytes; keeping 20 leaves a LODE header declaring 44 bytes
            ' with only 12 behind it. That runs past the LODT's end, so ReadChunks returns False.
            Case "overrun" : WriteModel("x.mdl", Chunk("LODT", Lod(1, Part(3, 3)).Take(20).ToArray()))
            Case "missing" : Directory.CreateDirectory(aircraft)
        End Select

        Open(file)

        Assert.Equal("0 LODs", form.ToolStripStatusLabel2_LodCounter.Text)
        Assert.Equal("no model", form.ToolStripStatusLabel6_ModelInfo.Text)
    End Sub

    <Fact>
    Public Sub AboutShowsTheCredits()
        Open()
        Dim title As String = Nothing

        WithDialog(AddressOf form.ToolStripStatusLabel7_AboutViewer.PerformClick, Sub(dialog) title = dialog.Text)

        Assert.Equal("About Model Viewer Component", title)
    End Sub

    <Fact>
    Public Sub WindowOpensWhereItWasClosedUnlessThatIsOffScreen()
        MySettings.Default.WindowLocation = New Point(50, 60)
        MySettings.Default.WindowSize = New Size(500, 400)
        Open()
        Assert.Equal(New Rectangle(50, 60, 500, 400), form.Bounds)

        form.Location = New Point(70, 80)
        form.Close()
        ' Closing the window writes its location into the shared settings that the next Open
        ' reads.
        Assert.Equal(New Point(70, 80), MySettings.Default.WindowLocation)

        ' A location far off every screen, which the reopened window is expected not to use.
        MySettings.Default.WindowLocation = New Point(-5000, -5000)
        Open()
        Assert.NotEqual(FormStartPosition.Manual, form.StartPosition)
        Assert.NotEqual(New Point(-5000, -5000), form.Location)
    End Sub

End Class
