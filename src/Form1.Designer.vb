<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Renderer3DControl1 = New ASToFra.ObjectRenderer.Renderer3DControl()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1_SetColor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2_LodCounter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3_LodInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4_TextureCounter = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5_TextureInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton1_SetViewMode = New System.Windows.Forms.ToolStripSplitButton()
        Me.FreeRotateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrontViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TopViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BottomViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeftViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RightViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripStatusLabel6_ModelInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7_AboutViewer = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripSplitButton2_Debug = New System.Windows.Forms.ToolStripSplitButton()
        Me.TestTextureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadMDLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.loadingCircleToolStripMenuItem1 = New MRG.Controls.UI.LoadingCircleToolStripMenuItem()
        Me.OpenMDLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.loadingCircle = New MRG.Controls.UI.LoadingCircle()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Renderer3DControl1
        '
        Me.Renderer3DControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Renderer3DControl1.Location = New System.Drawing.Point(0, 0)
        Me.Renderer3DControl1.Name = "Renderer3DControl1"
        Me.Renderer3DControl1.ShowToolbar = True
        Me.Renderer3DControl1.Size = New System.Drawing.Size(846, 529)
        Me.Renderer3DControl1.TabIndex = 0
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1_SetColor, Me.ToolStripStatusLabel2_LodCounter, Me.ToolStripStatusLabel3_LodInfo, Me.ToolStripStatusLabel4_TextureCounter, Me.ToolStripStatusLabel5_TextureInfo, Me.ToolStripSplitButton1_SetViewMode, Me.ToolStripStatusLabel6_ModelInfo, Me.ToolStripStatusLabel7_AboutViewer, Me.ToolStripSplitButton2_Debug})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 504)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.ShowItemToolTips = True
        Me.StatusStrip1.Size = New System.Drawing.Size(846, 25)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1_SetColor
        '
        Me.ToolStripStatusLabel1_SetColor.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1_SetColor.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.ToolStripStatusLabel1_SetColor.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_colorpicker
        Me.ToolStripStatusLabel1_SetColor.Name = "ToolStripStatusLabel1_SetColor"
        Me.ToolStripStatusLabel1_SetColor.Size = New System.Drawing.Size(75, 20)
        Me.ToolStripStatusLabel1_SetColor.Text = "Set Color"
        Me.ToolStripStatusLabel1_SetColor.ToolTipText = "Set the background color of the viewing area"
        '
        'ToolStripStatusLabel2_LodCounter
        '
        Me.ToolStripStatusLabel2_LodCounter.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2_LodCounter.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel2_LodCounter.Name = "ToolStripStatusLabel2_LodCounter"
        Me.ToolStripStatusLabel2_LodCounter.Size = New System.Drawing.Size(48, 20)
        Me.ToolStripStatusLabel2_LodCounter.Text = "0 LODs"
        Me.ToolStripStatusLabel2_LodCounter.ToolTipText = "Total of LODs in this model"
        '
        'ToolStripStatusLabel3_LodInfo
        '
        Me.ToolStripStatusLabel3_LodInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3_LodInfo.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.ToolStripStatusLabel3_LodInfo.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_lodtxt
        Me.ToolStripStatusLabel3_LodInfo.Name = "ToolStripStatusLabel3_LodInfo"
        Me.ToolStripStatusLabel3_LodInfo.Size = New System.Drawing.Size(106, 20)
        Me.ToolStripStatusLabel3_LodInfo.Text = "Show LOD Info"
        Me.ToolStripStatusLabel3_LodInfo.ToolTipText = "Show details for all LODs in model"
        '
        'ToolStripStatusLabel4_TextureCounter
        '
        Me.ToolStripStatusLabel4_TextureCounter.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel4_TextureCounter.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel4_TextureCounter.Name = "ToolStripStatusLabel4_TextureCounter"
        Me.ToolStripStatusLabel4_TextureCounter.Size = New System.Drawing.Size(64, 20)
        Me.ToolStripStatusLabel4_TextureCounter.Text = "0 Textures"
        Me.ToolStripStatusLabel4_TextureCounter.ToolTipText = "Total of textures used by this model"
        '
        'ToolStripStatusLabel5_TextureInfo
        '
        Me.ToolStripStatusLabel5_TextureInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel5_TextureInfo.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.ToolStripStatusLabel5_TextureInfo.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_texture2
        Me.ToolStripStatusLabel5_TextureInfo.Name = "ToolStripStatusLabel5_TextureInfo"
        Me.ToolStripStatusLabel5_TextureInfo.Size = New System.Drawing.Size(122, 20)
        Me.ToolStripStatusLabel5_TextureInfo.Text = "Show Texture Info"
        Me.ToolStripStatusLabel5_TextureInfo.ToolTipText = "Show all textures used by this model"
        '
        'ToolStripSplitButton1_SetViewMode
        '
        Me.ToolStripSplitButton1_SetViewMode.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreeRotateToolStripMenuItem, Me.FrontViewToolStripMenuItem, Me.BackViewToolStripMenuItem, Me.TopViewToolStripMenuItem, Me.BottomViewToolStripMenuItem, Me.LeftViewToolStripMenuItem, Me.RightViewToolStripMenuItem})
        Me.ToolStripSplitButton1_SetViewMode.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_view
        Me.ToolStripSplitButton1_SetViewMode.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolStripSplitButton1_SetViewMode.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1_SetViewMode.Name = "ToolStripSplitButton1_SetViewMode"
        Me.ToolStripSplitButton1_SetViewMode.Size = New System.Drawing.Size(117, 23)
        Me.ToolStripSplitButton1_SetViewMode.Text = "Set View Mode"
        Me.ToolStripSplitButton1_SetViewMode.ToolTipText = "Set the view direction on the model"
        '
        'FreeRotateToolStripMenuItem
        '
        Me.FreeRotateToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_freerotate
        Me.FreeRotateToolStripMenuItem.Name = "FreeRotateToolStripMenuItem"
        Me.FreeRotateToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.FreeRotateToolStripMenuItem.Text = "Free Rotate"
        Me.FreeRotateToolStripMenuItem.ToolTipText = "Freely rotate the model"
        '
        'FrontViewToolStripMenuItem
        '
        Me.FrontViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_front
        Me.FrontViewToolStripMenuItem.Name = "FrontViewToolStripMenuItem"
        Me.FrontViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.FrontViewToolStripMenuItem.Text = "Front View"
        Me.FrontViewToolStripMenuItem.ToolTipText = "View from front"
        '
        'BackViewToolStripMenuItem
        '
        Me.BackViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_back
        Me.BackViewToolStripMenuItem.Name = "BackViewToolStripMenuItem"
        Me.BackViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.BackViewToolStripMenuItem.Text = "Back View"
        Me.BackViewToolStripMenuItem.ToolTipText = "View from back"
        '
        'TopViewToolStripMenuItem
        '
        Me.TopViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_top
        Me.TopViewToolStripMenuItem.Name = "TopViewToolStripMenuItem"
        Me.TopViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.TopViewToolStripMenuItem.Text = "Top View"
        Me.TopViewToolStripMenuItem.ToolTipText = "View from top"
        '
        'BottomViewToolStripMenuItem
        '
        Me.BottomViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_bottom
        Me.BottomViewToolStripMenuItem.Name = "BottomViewToolStripMenuItem"
        Me.BottomViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.BottomViewToolStripMenuItem.Text = "Bottom View"
        Me.BottomViewToolStripMenuItem.ToolTipText = "View from bottom"
        '
        'LeftViewToolStripMenuItem
        '
        Me.LeftViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_left
        Me.LeftViewToolStripMenuItem.Name = "LeftViewToolStripMenuItem"
        Me.LeftViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LeftViewToolStripMenuItem.Text = "Left View"
        Me.LeftViewToolStripMenuItem.ToolTipText = "View from left"
        '
        'RightViewToolStripMenuItem
        '
        Me.RightViewToolStripMenuItem.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_right
        Me.RightViewToolStripMenuItem.Name = "RightViewToolStripMenuItem"
        Me.RightViewToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.RightViewToolStripMenuItem.Text = "Right View"
        Me.RightViewToolStripMenuItem.ToolTipText = "View from right"
        '
        'ToolStripStatusLabel6_ModelInfo
        '
        Me.ToolStripStatusLabel6_ModelInfo.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel6_ModelInfo.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.ToolStripStatusLabel6_ModelInfo.Name = "ToolStripStatusLabel6_ModelInfo"
        Me.ToolStripStatusLabel6_ModelInfo.Size = New System.Drawing.Size(163, 20)
        Me.ToolStripStatusLabel6_ModelInfo.Spring = True
        Me.ToolStripStatusLabel6_ModelInfo.Text = "no model"
        Me.ToolStripStatusLabel6_ModelInfo.ToolTipText = "Currently loaded model name"
        '
        'ToolStripStatusLabel7_AboutViewer
        '
        Me.ToolStripStatusLabel7_AboutViewer.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel7_AboutViewer.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.ToolStripStatusLabel7_AboutViewer.Image = Global.AIAEModelViewer.My.Resources.Resources.btn_ico_about
        Me.ToolStripStatusLabel7_AboutViewer.Name = "ToolStripStatusLabel7_AboutViewer"
        Me.ToolStripStatusLabel7_AboutViewer.Size = New System.Drawing.Size(60, 20)
        Me.ToolStripStatusLabel7_AboutViewer.Text = "About"
        Me.ToolStripStatusLabel7_AboutViewer.ToolTipText = "About the model viewer"
        '
        'ToolStripSplitButton2_Debug
        '
        Me.ToolStripSplitButton2_Debug.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton2_Debug.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TestTextureToolStripMenuItem, Me.LoadMDLToolStripMenuItem})
        Me.ToolStripSplitButton2_Debug.Image = CType(resources.GetObject("ToolStripSplitButton2_Debug.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2_Debug.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2_Debug.Name = "ToolStripSplitButton2_Debug"
        Me.ToolStripSplitButton2_Debug.Size = New System.Drawing.Size(45, 23)
        Me.ToolStripSplitButton2_Debug.Text = "Test"
        Me.ToolStripSplitButton2_Debug.Visible = False
        '
        'TestTextureToolStripMenuItem
        '
        Me.TestTextureToolStripMenuItem.Name = "TestTextureToolStripMenuItem"
        Me.TestTextureToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.TestTextureToolStripMenuItem.Text = "Test Texture"
        '
        'LoadMDLToolStripMenuItem
        '
        Me.LoadMDLToolStripMenuItem.Name = "LoadMDLToolStripMenuItem"
        Me.LoadMDLToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LoadMDLToolStripMenuItem.Text = "Load MDL"
        '
        'loadingCircleToolStripMenuItem1
        '
        Me.loadingCircleToolStripMenuItem1.BackColor = System.Drawing.Color.Transparent
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.AccessibleName = "loadingCircleToolStripMenuItem1"
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Active = False
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.BackColor = System.Drawing.Color.Transparent
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Color = System.Drawing.Color.DarkGray
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.InnerCircleRadius = 5
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Location = New System.Drawing.Point(0, 0)
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Name = "loadingCircleToolStripMenuItem1"
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.NumberSpoke = 12
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.OuterCircleRadius = 11
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.RotationSpeed = 100
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Size = New System.Drawing.Size(26, 23)
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.SpokeThickness = 2
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.StylePreset = MRG.Controls.UI.LoadingCircle.StylePresets.MacOSX
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.TabIndex = 1
        Me.loadingCircleToolStripMenuItem1.LoadingCircleControl.Visible = False
        Me.loadingCircleToolStripMenuItem1.Name = "loadingCircleToolStripMenuItem1"
        Me.loadingCircleToolStripMenuItem1.Size = New System.Drawing.Size(26, 23)
        Me.loadingCircleToolStripMenuItem1.ToolTipText = "Loader Progress Animation"
        Me.loadingCircleToolStripMenuItem1.Visible = False
        '
        'OpenMDLToolStripMenuItem
        '
        Me.OpenMDLToolStripMenuItem.Name = "OpenMDLToolStripMenuItem"
        Me.OpenMDLToolStripMenuItem.Size = New System.Drawing.Size(131, 22)
        Me.OpenMDLToolStripMenuItem.Text = "Open MDL"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'loadingCircle
        '
        Me.loadingCircle.Active = False
        Me.loadingCircle.BackColor = System.Drawing.Color.Transparent
        Me.loadingCircle.Color = System.Drawing.Color.DarkGray
        Me.loadingCircle.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.loadingCircle.InnerCircleRadius = 5
        Me.loadingCircle.Location = New System.Drawing.Point(683, 75)
        Me.loadingCircle.Name = "loadingCircle"
        Me.loadingCircle.NumberSpoke = 12
        Me.loadingCircle.OuterCircleRadius = 11
        Me.loadingCircle.RotationSpeed = 80
        Me.loadingCircle.Size = New System.Drawing.Size(151, 135)
        Me.loadingCircle.SpokeThickness = 2
        Me.loadingCircle.StylePreset = MRG.Controls.UI.LoadingCircle.StylePresets.MacOSX
        Me.loadingCircle.TabIndex = 15
        Me.loadingCircle.Text = "loadingCircle"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(846, 529)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.loadingCircle)
        Me.Controls.Add(Me.Renderer3DControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "AI-Aircraft Editor Model Viewer"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ColorDialog1 As ColorDialog
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Private WithEvents loadingCircleToolStripMenuItem1 As MRG.Controls.UI.LoadingCircleToolStripMenuItem
    Private WithEvents loadingCircle As MRG.Controls.UI.LoadingCircle
    Private WithEvents Renderer3DControl1 As ASToFra.ObjectRenderer.Renderer3DControl
    Friend WithEvents OpenMDLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel1_SetColor As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2_LodCounter As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3_LodInfo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4_TextureCounter As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5_TextureInfo As ToolStripStatusLabel
    Friend WithEvents ToolStripSplitButton1_SetViewMode As ToolStripSplitButton
    Friend WithEvents ToolStripStatusLabel6_ModelInfo As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7_AboutViewer As ToolStripStatusLabel
    Friend WithEvents ToolStripSplitButton2_Debug As ToolStripSplitButton
    Friend WithEvents BackViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FrontViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RightViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LeftViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BottomViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TopViewToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FreeRotateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TestTextureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LoadMDLToolStripMenuItem As ToolStripMenuItem
End Class
