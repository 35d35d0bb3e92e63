<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxfrmS2SWiz
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim TileItemElement1 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
    Dim TileItemElement2 As DevExpress.XtraEditors.TileItemElement = New DevExpress.XtraEditors.TileItemElement()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxfrmS2SWiz))
    Me.DocumentManager1 = New DevExpress.XtraBars.Docking2010.DocumentManager(Me.components)
    Me.WindowsUIView1 = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.WindowsUIView(Me.components)
    Me.TileContainer1 = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileContainer(Me.components)
    Me.tileUploadWellInfo = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
    Me.pageStartWiz = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page(Me.components)
    Me.docUploadWellInfo = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document(Me.components)
    Me.tileGatherShots = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
    Me.pageGatherShots = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.PageGroup(Me.components)
    Me.docGatherShots = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document(Me.components)
    Me.pageGetAudioFieldNotes = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.PageGroup(Me.components)
    Me.docGetAudioFieldNotes = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document(Me.components)
    Me.tileDownloadFolderSettings = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
    Me.tileVoiceSynthesisSettings = New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile(Me.components)
    CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.WindowsUIView1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TileContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tileUploadWellInfo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageStartWiz, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.docUploadWellInfo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tileGatherShots, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageGatherShots, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.docGatherShots, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.pageGetAudioFieldNotes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.docGetAudioFieldNotes, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tileDownloadFolderSettings, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.tileVoiceSynthesisSettings, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DocumentManager1
    '
    Me.DocumentManager1.ContainerControl = Me
    Me.DocumentManager1.View = Me.WindowsUIView1
    Me.DocumentManager1.ViewCollection.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseView() {Me.WindowsUIView1})
    '
    'WindowsUIView1
    '
    Me.WindowsUIView1.ContentContainers.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.IContentContainer() {Me.TileContainer1, Me.pageStartWiz, Me.pageGatherShots, Me.pageGetAudioFieldNotes})
    Me.WindowsUIView1.Documents.AddRange(New DevExpress.XtraBars.Docking2010.Views.BaseDocument() {Me.docUploadWellInfo, Me.docGatherShots, Me.docGetAudioFieldNotes})
    Me.WindowsUIView1.Tiles.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.BaseTile() {Me.tileUploadWellInfo, Me.tileGatherShots, Me.tileDownloadFolderSettings, Me.tileVoiceSynthesisSettings})
    '
    'TileContainer1
    '
    Me.TileContainer1.Items.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.BaseTile() {Me.tileUploadWellInfo, Me.tileGatherShots})
    Me.TileContainer1.Name = "TileContainer1"
    '
    'tileUploadWellInfo
    '
    Me.tileUploadWellInfo.ActivationTarget = Me.pageStartWiz
    Me.tileUploadWellInfo.Appearances.Normal.BackColor = System.Drawing.Color.Thistle
    Me.tileUploadWellInfo.Appearances.Normal.BackColor2 = System.Drawing.Color.Plum
    Me.tileUploadWellInfo.Appearances.Normal.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tileUploadWellInfo.Appearances.Normal.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
    Me.tileUploadWellInfo.Appearances.Normal.Options.UseBackColor = True
    Me.tileUploadWellInfo.Appearances.Normal.Options.UseFont = True
    Me.tileUploadWellInfo.Document = Me.docUploadWellInfo
    TileItemElement1.Text = "Upload Well Information"
    Me.tileUploadWellInfo.Elements.Add(TileItemElement1)
    Me.tileUploadWellInfo.Name = "tileUploadWellInfo"
    '
    'pageStartWiz
    '
    Me.pageStartWiz.Document = Me.docUploadWellInfo
    Me.pageStartWiz.Name = "pageStartWiz"
    Me.pageStartWiz.Parent = Me.TileContainer1
    '
    'docUploadWellInfo
    '
    Me.docUploadWellInfo.Caption = "Upload Well Information"
    Me.docUploadWellInfo.ControlName = "docUploadWellInfo"
    '
    'tileGatherShots
    '
    Me.tileGatherShots.ActivationTarget = Me.pageGatherShots
    Me.tileGatherShots.Appearances.Normal.BackColor = System.Drawing.Color.RoyalBlue
    Me.tileGatherShots.Appearances.Normal.BackColor2 = System.Drawing.Color.LightSkyBlue
    Me.tileGatherShots.Appearances.Normal.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.tileGatherShots.Appearances.Normal.GradientMode = System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal
    Me.tileGatherShots.Appearances.Normal.Options.UseBackColor = True
    Me.tileGatherShots.Appearances.Normal.Options.UseFont = True
    Me.tileGatherShots.Document = Me.docGatherShots
    TileItemElement2.Image = CType(resources.GetObject("TileItemElement2.Image"), System.Drawing.Image)
    TileItemElement2.ImageAlignment = DevExpress.XtraEditors.TileItemContentAlignment.BottomRight
    TileItemElement2.ImageScaleMode = DevExpress.XtraEditors.TileItemImageScaleMode.NoScale
    TileItemElement2.Text = "Gather Acoustic Shots"
    Me.tileGatherShots.Elements.Add(TileItemElement2)
    Me.TileContainer1.SetID(Me.tileGatherShots, 1)
    Me.tileGatherShots.Name = "tileGatherShots"
    '
    'pageGatherShots
    '
    Me.pageGatherShots.Items.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document() {Me.docGatherShots})
    Me.pageGatherShots.Name = "pageGatherShots"
    Me.pageGatherShots.Parent = Me.TileContainer1
    '
    'docGatherShots
    '
    Me.docGatherShots.Caption = "Gather Acoustic Shot Readings"
    Me.docGatherShots.ControlName = "docGatherShots"
    '
    'pageGetAudioFieldNotes
    '
    Me.pageGetAudioFieldNotes.Items.AddRange(New DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document() {Me.docGetAudioFieldNotes})
    Me.pageGetAudioFieldNotes.Name = "pageGetAudioFieldNotes"
    Me.pageGetAudioFieldNotes.Parent = Me.pageGatherShots
    '
    'docGetAudioFieldNotes
    '
    Me.docGetAudioFieldNotes.Caption = "Get Audio Field Notes"
    Me.docGetAudioFieldNotes.ControlName = "docGetAudioFieldNotes"
    '
    'tileDownloadFolderSettings
    '
    Me.tileDownloadFolderSettings.Name = "tileDownloadFolderSettings"
    '
    'tileVoiceSynthesisSettings
    '
    Me.tileVoiceSynthesisSettings.Name = "tileVoiceSynthesisSettings"
    '
    'dxfrmS2SWiz
    '
    Me.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Appearance.Options.UseFont = True
    Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(497, 483)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.LookAndFeel.SkinName = "Metropolis"
    Me.LookAndFeel.UseDefaultLookAndFeel = False
    Me.Name = "dxfrmS2SWiz"
    Me.Text = "dxfrmS2SWiz"
    Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
    CType(Me.DocumentManager1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.WindowsUIView1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TileContainer1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tileUploadWellInfo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageStartWiz, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.docUploadWellInfo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tileGatherShots, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageGatherShots, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.docGatherShots, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.pageGetAudioFieldNotes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.docGetAudioFieldNotes, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tileDownloadFolderSettings, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.tileVoiceSynthesisSettings, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents DocumentManager1 As DevExpress.XtraBars.Docking2010.DocumentManager
  Friend WithEvents WindowsUIView1 As DevExpress.XtraBars.Docking2010.Views.WindowsUI.WindowsUIView
  Friend WithEvents TileContainer1 As DevExpress.XtraBars.Docking2010.Views.WindowsUI.TileContainer
  Friend WithEvents tileUploadWellInfo As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
  Friend WithEvents docUploadWellInfo As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document
  Friend WithEvents tileGatherShots As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
  Friend WithEvents docGatherShots As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document
  Friend WithEvents pageStartWiz As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Page
  Friend WithEvents pageGatherShots As DevExpress.XtraBars.Docking2010.Views.WindowsUI.PageGroup
  Friend WithEvents tileDownloadFolderSettings As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
  Friend WithEvents tileVoiceSynthesisSettings As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Tile
  Friend WithEvents docGetAudioFieldNotes As DevExpress.XtraBars.Docking2010.Views.WindowsUI.Document
  Friend WithEvents pageGetAudioFieldNotes As DevExpress.XtraBars.Docking2010.Views.WindowsUI.PageGroup
End Class
