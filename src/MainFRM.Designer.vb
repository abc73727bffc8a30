<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFRM
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFRM))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.MainRibbon = New System.Windows.Forms.Ribbon()
        Me.RibbonTab1 = New System.Windows.Forms.RibbonTab()
        Me.RibbonPanel1 = New System.Windows.Forms.RibbonPanel()
        Me.BtnAddFiles = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel4 = New System.Windows.Forms.RibbonPanel()
        Me.BtnClear = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel5 = New System.Windows.Forms.RibbonPanel()
        Me.BtnOptions = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel6 = New System.Windows.Forms.RibbonPanel()
        Me.BtnStart = New System.Windows.Forms.RibbonButton()
        Me.RibbonPanel2 = New System.Windows.Forms.RibbonPanel()
        Me.btnAddFolders = New System.Windows.Forms.RibbonButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel_Main = New System.Windows.Forms.Panel()
        Me.BackgroundWorker_PDF = New System.ComponentModel.BackgroundWorker()
        Me.lblProcessed = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblFilesCount = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.OpenSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenTargetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveFromListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ColumnHeader8 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader7 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.ListView_Pdf = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader9 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Img_AddFolder = New System.Windows.Forms.RibbonButton()
        Me.MainLoading = New System.Windows.Forms.Label()
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainRibbon
        '
        Me.MainRibbon.BackColor = System.Drawing.Color.White
        Me.MainRibbon.BorderMode = System.Windows.Forms.RibbonWindowMode.InsideWindow
        Me.MainRibbon.CaptionBarVisible = False
        Me.MainRibbon.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MainRibbon.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.Margin = New System.Windows.Forms.Padding(4)
        Me.MainRibbon.Minimized = False
        Me.MainRibbon.Name = "MainRibbon"
        '
        '
        '
        Me.MainRibbon.OrbDropDown.BorderRoundness = 8
        Me.MainRibbon.OrbDropDown.Location = New System.Drawing.Point(0, 0)
        Me.MainRibbon.OrbDropDown.Name = ""
        Me.MainRibbon.OrbDropDown.Size = New System.Drawing.Size(527, 72)
        Me.MainRibbon.OrbDropDown.TabIndex = 0
        Me.MainRibbon.OrbImage = Nothing
        Me.MainRibbon.OrbStyle = System.Windows.Forms.RibbonOrbStyle.Office_2013
        Me.MainRibbon.OrbText = ""
        Me.MainRibbon.OrbVisible = False
        Me.MainRibbon.QuickAcessToolbar.Visible = False
        Me.MainRibbon.RibbonTabFont = New System.Drawing.Font("Trebuchet MS", 9.0!)
        Me.MainRibbon.Size = New System.Drawing.Size(1315, 154)
        Me.MainRibbon.TabIndex = 11
        Me.MainRibbon.Tabs.Add(Me.RibbonTab1)
        Me.MainRibbon.TabsMargin = New System.Windows.Forms.Padding(12, 2, 20, 0)
        Me.MainRibbon.ThemeColor = System.Windows.Forms.RibbonTheme.Blue
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel1)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel4)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel5)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel6)
        Me.RibbonTab1.Panels.Add(Me.RibbonPanel2)
        Me.RibbonTab1.Tag = "0"
        Me.RibbonTab1.Text = "Menu"
        '
        'RibbonPanel1
        '
        Me.RibbonPanel1.ButtonMoreEnabled = False
        Me.RibbonPanel1.ButtonMoreVisible = False
        Me.RibbonPanel1.Items.Add(Me.BtnAddFiles)
        Me.RibbonPanel1.Text = "Add Files"
        '
        'BtnAddFiles
        '
        Me.BtnAddFiles.Image = My.Resources.Resources.AddFile_32x32
        Me.BtnAddFiles.MaxSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.BtnAddFiles.MinSizeMode = System.Windows.Forms.RibbonElementSizeMode.Large
        Me.BtnAddFiles.SmallImage = CType(resources.GetObject("BtnAddFiles.SmallImage"), System.Drawing.Image)
        Me.BtnAddFiles.Text = ""
        Me.BtnAddFiles.TextAlignment = System.Windows.Forms.RibbonItem.RibbonItemTextAlignment.Far
        '
        'RibbonPanel4
        '
        Me.RibbonPanel4.ButtonMoreVisible = False
        Me.RibbonPanel4.Items.Add(Me.BtnClear)
        Me.RibbonPanel4.Text = "Clear"
        '
        'BtnClear
        '
        Me.BtnClear.Image = My.Resources.Resources.Clear_32x32
        Me.BtnClear.SmallImage = CType(resources.GetObject("BtnClear.SmallImage"), System.Drawing.Image)
        Me.BtnClear.Text = ""
        '
        'RibbonPanel5
        '
        Me.RibbonPanel5.ButtonMoreEnabled = False
        Me.RibbonPanel5.ButtonMoreVisible = False
        Me.RibbonPanel5.Items.Add(Me.BtnOptions)
        Me.RibbonPanel5.Text = "Options"
        '
        'BtnOptions
        '
        Me.BtnOptions.Image = My.Resources.Resources.Action_Customization_32x32
        Me.BtnOptions.SmallImage = CType(resources.GetObject("BtnOptions.SmallImage"), System.Drawing.Image)
        '
        'RibbonPanel6
        '
        Me.RibbonPanel6.ButtonMoreEnabled = False
        Me.RibbonPanel6.ButtonMoreVisible = False
        Me.RibbonPanel6.Items.Add(Me.BtnStart)
        Me.RibbonPanel6.Text = "Compress"
        '
        'BtnStart
        '
        Me.BtnStart.Image = My.Resources.Resources.Forward_32x32
        Me.BtnStart.SmallImage = CType(resources.GetObject("BtnStart.SmallImage"), System.Drawing.Image)
        Me.BtnStart.Text = ""
        '
        'RibbonPanel2
        '
        Me.RibbonPanel2.ButtonMoreEnabled = False
        Me.RibbonPanel2.ButtonMoreVisible = False
        Me.RibbonPanel2.Items.Add(Me.btnAddFolders)
        Me.RibbonPanel2.Text = "Add Files in Folders"
        '
        'btnAddFolders
        '
        Me.btnAddFolders.Image = My.Resources.Resources.OpenDoc_32x32
        Me.btnAddFolders.SmallImage = CType(resources.GetObject("btnAddFolders.SmallImage"), System.Drawing.Image)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'Panel_Main
        '
        Me.Panel_Main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Main.Location = New System.Drawing.Point(0, 154)
        Me.Panel_Main.Margin = New System.Windows.Forms.Padding(4)
        Me.Panel_Main.Name = "Panel_Main"
        Me.Panel_Main.Size = New System.Drawing.Size(1315, 562)
        Me.Panel_Main.TabIndex = 12
        '
        'lblProcessed
        '
        Me.lblProcessed.Name = "lblProcessed"
        Me.lblProcessed.Size = New System.Drawing.Size(15, 20)
        Me.lblProcessed.Text = "-"
        '
        'lblFilesCount
        '
        Me.lblFilesCount.Name = "lblFilesCount"
        Me.lblFilesCount.Size = New System.Drawing.Size(15, 20)
        Me.lblFilesCount.Text = "-"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(86, 20)
        Me.ToolStripStatusLabel1.Text = "Files count :"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.White
        Me.StatusStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblFilesCount, Me.ToolStripStatusLabel2, Me.lblProcessed})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 537)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Padding = New System.Windows.Forms.Padding(1, 0, 19, 0)
        Me.StatusStrip1.Size = New System.Drawing.Size(1315, 25)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(82, 20)
        Me.ToolStripStatusLabel2.Text = "Processed :"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSourceToolStripMenuItem, Me.OpenTargetToolStripMenuItem, Me.RemoveFromListToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(201, 82)
        '
        'OpenSourceToolStripMenuItem
        '
        Me.OpenSourceToolStripMenuItem.Image = My.Resources.Resources.Open_32x32
        Me.OpenSourceToolStripMenuItem.Name = "OpenSourceToolStripMenuItem"
        Me.OpenSourceToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.OpenSourceToolStripMenuItem.Text = "Open Source"
        '
        'OpenTargetToolStripMenuItem
        '
        Me.OpenTargetToolStripMenuItem.Image = My.Resources.Resources.OpenDoc_32x32
        Me.OpenTargetToolStripMenuItem.Name = "OpenTargetToolStripMenuItem"
        Me.OpenTargetToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.OpenTargetToolStripMenuItem.Text = "Open target"
        '
        'RemoveFromListToolStripMenuItem
        '
        Me.RemoveFromListToolStripMenuItem.Image = My.Resources.Resources.DeleteList_32x32
        Me.RemoveFromListToolStripMenuItem.Name = "RemoveFromListToolStripMenuItem"
        Me.RemoveFromListToolStripMenuItem.Size = New System.Drawing.Size(200, 26)
        Me.RemoveFromListToolStripMenuItem.Text = "Remove From List"
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Output Path"
        Me.ColumnHeader8.Width = 237
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Status"
        Me.ColumnHeader7.Width = 164
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Compression %"
        Me.ColumnHeader6.Width = 123
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "New Size"
        Me.ColumnHeader5.Width = 109
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Size"
        Me.ColumnHeader4.Width = 92
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Pages"
        Me.ColumnHeader3.Width = 84
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File"
        Me.ColumnHeader1.Width = 168
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 154)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView_Pdf)
        Me.SplitContainer1.Panel1.Controls.Add(Me.StatusStrip1)
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(1315, 562)
        Me.SplitContainer1.SplitterDistance = 432
        Me.SplitContainer1.SplitterWidth = 5
        Me.SplitContainer1.TabIndex = 14
        '
        'ListView_Pdf
        '
        Me.ListView_Pdf.AllowDrop = True
        Me.ListView_Pdf.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader2, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.ListView_Pdf.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView_Pdf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Pdf.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Pdf.FullRowSelect = True
        Me.ListView_Pdf.LargeImageList = Me.ImageList2
        Me.ListView_Pdf.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Pdf.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView_Pdf.Name = "ListView_Pdf"
        Me.ListView_Pdf.Size = New System.Drawing.Size(1315, 537)
        Me.ListView_Pdf.SmallImageList = Me.ImageList2
        Me.ListView_Pdf.TabIndex = 2
        Me.ListView_Pdf.UseCompatibleStateImageBehavior = False
        Me.ListView_Pdf.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Source path"
        Me.ColumnHeader2.Width = 208
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Created Time"
        Me.ColumnHeader9.Width = 243
        '
        'ImageList2
        '
        Me.ImageList2.ImageStream = CType(resources.GetObject("ImageList2.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList2.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList2.Images.SetKeyName(0, "pdf.png")
        Me.ImageList2.Images.SetKeyName(1, "Action_Navigation_History_Forward_32x32.png")
        Me.ImageList2.Images.SetKeyName(2, "CheckBox_32x32.png")
        Me.ImageList2.Images.SetKeyName(3, "Warning_32x32.png")
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = My.Resources.Resources.logo_3
        Me.PictureBox1.Location = New System.Drawing.Point(1031, 54)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(210, 70)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 15
        Me.PictureBox1.TabStop = False
        '
        'Img_AddFolder
        '
        Me.Img_AddFolder.Image = CType(resources.GetObject("Img_AddFolder.Image"), System.Drawing.Image)
        Me.Img_AddFolder.SmallImage = CType(resources.GetObject("Img_AddFolder.SmallImage"), System.Drawing.Image)
        Me.Img_AddFolder.Text = ""
        '
        'MainLoading
        '
        Me.MainLoading.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MainLoading.AutoSize = True
        Me.MainLoading.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MainLoading.ForeColor = System.Drawing.SystemColors.AppWorkspace
        Me.MainLoading.Location = New System.Drawing.Point(590, 335)
        Me.MainLoading.Name = "MainLoading"
        Me.MainLoading.Size = New System.Drawing.Size(195, 46)
        Me.MainLoading.TabIndex = 4
        Me.MainLoading.Text = "Loading..."
        Me.MainLoading.Visible = False
        '
        'MainFRM
        '
        Me.AccessibleRole = System.Windows.Forms.AccessibleRole.MenuBar
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1315, 716)
        Me.Controls.Add(Me.MainLoading)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Panel_Main)
        Me.Controls.Add(Me.MainRibbon)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "MainFRM"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Prinerel PDF Compress"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents MainRibbon As System.Windows.Forms.Ribbon
    Friend WithEvents RibbonTab1 As System.Windows.Forms.RibbonTab
    Friend WithEvents RibbonPanel1 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnAddFiles As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel4 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnClear As System.Windows.Forms.RibbonButton
    Friend WithEvents RibbonPanel5 As System.Windows.Forms.RibbonPanel
    Friend WithEvents RibbonPanel6 As System.Windows.Forms.RibbonPanel
    Friend WithEvents BtnOptions As System.Windows.Forms.RibbonButton
    Friend WithEvents BtnStart As System.Windows.Forms.RibbonButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel_Main As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker_PDF As System.ComponentModel.BackgroundWorker
    Friend WithEvents Img_AddFolder As System.Windows.Forms.RibbonButton
    Friend WithEvents lblProcessed As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblFilesCount As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpenTargetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ListView_Pdf As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RemoveFromListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MainLoading As System.Windows.Forms.Label
    Friend WithEvents RibbonPanel2 As System.Windows.Forms.RibbonPanel
    Friend WithEvents btnAddFolders As System.Windows.Forms.RibbonButton

End Class
