<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnMoveDown = New System.Windows.Forms.Button()
        Me.btnMoveUp = New System.Windows.Forms.Button()
        Me.lstFileList = New System.Windows.Forms.ListView()
        Me.Filename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pbPreview = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.pbSheet = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.chkUpdateAuto = New System.Windows.Forms.CheckBox()
        Me.btnExportSheet = New System.Windows.Forms.Button()
        Me.btnRebuildSheet = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSheetHeight = New System.Windows.Forms.Label()
        Me.lblSheetWidth = New System.Windows.Forms.Label()
        Me.lblSpriteCount = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpOptions = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSpriteHeight = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtSpriteWidth = New System.Windows.Forms.NumericUpDown()
        Me.txtColumnCount = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtYOffset = New System.Windows.Forms.NumericUpDown()
        Me.txtXOffset = New System.Windows.Forms.NumericUpDown()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewSpriteSheetLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenSpriteSheetLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSpriteSheetLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSpriteSheetLayoutAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AddImagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportSpriteSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.tblOpenSpriteSheetLayout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.pbSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.grpOptions.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.txtSpriteHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSpriteWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumnCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtXOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1MinSize = 200
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Size = New System.Drawing.Size(984, 553)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.btnMoveDown)
        Me.GroupBox5.Controls.Add(Me.btnMoveUp)
        Me.GroupBox5.Controls.Add(Me.lstFileList)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 76)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(198, 321)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Individual Sprites"
        '
        'btnMoveDown
        '
        Me.btnMoveDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveDown.Location = New System.Drawing.Point(131, 292)
        Me.btnMoveDown.Name = "btnMoveDown"
        Me.btnMoveDown.Size = New System.Drawing.Size(57, 23)
        Me.btnMoveDown.TabIndex = 3
        Me.btnMoveDown.Text = "Down"
        Me.btnMoveDown.UseVisualStyleBackColor = True
        '
        'btnMoveUp
        '
        Me.btnMoveUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMoveUp.Location = New System.Drawing.Point(71, 292)
        Me.btnMoveUp.Name = "btnMoveUp"
        Me.btnMoveUp.Size = New System.Drawing.Size(54, 23)
        Me.btnMoveUp.TabIndex = 2
        Me.btnMoveUp.Text = "Up"
        Me.btnMoveUp.UseVisualStyleBackColor = True
        '
        'lstFileList
        '
        Me.lstFileList.AllowDrop = True
        Me.lstFileList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFileList.AutoArrange = False
        Me.lstFileList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Filename})
        Me.lstFileList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFileList.FullRowSelect = True
        Me.lstFileList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lstFileList.Location = New System.Drawing.Point(12, 19)
        Me.lstFileList.Name = "lstFileList"
        Me.lstFileList.Size = New System.Drawing.Size(176, 267)
        Me.lstFileList.TabIndex = 1
        Me.lstFileList.UseCompatibleStateImageBehavior = False
        Me.lstFileList.View = System.Windows.Forms.View.Details
        '
        'Filename
        '
        Me.Filename.Text = "Sprite Filename"
        Me.Filename.Width = 170
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbPreview)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(0, 403)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(10)
        Me.GroupBox1.Size = New System.Drawing.Size(200, 150)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Preview"
        '
        'pbPreview
        '
        Me.pbPreview.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbPreview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbPreview.Location = New System.Drawing.Point(10, 23)
        Me.pbPreview.Name = "pbPreview"
        Me.pbPreview.Size = New System.Drawing.Size(180, 117)
        Me.pbPreview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbPreview.TabIndex = 0
        Me.pbPreview.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 70)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Image Management"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.image_delete
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(102, 19)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 40)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Remove Image"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.image_add
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(10, 19)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 40)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Add Images"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.Button1.UseVisualStyleBackColor = True
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox4)
        Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainer2.Panel2.Controls.Add(Me.grpOptions)
        Me.SplitContainer2.Panel2.Padding = New System.Windows.Forms.Padding(5)
        Me.SplitContainer2.Panel2MinSize = 200
        Me.SplitContainer2.Size = New System.Drawing.Size(780, 553)
        Me.SplitContainer2.SplitterDistance = 567
        Me.SplitContainer2.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BackColor = System.Drawing.Color.Gray
        Me.Panel1.Controls.Add(Me.pbSheet)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(567, 553)
        Me.Panel1.TabIndex = 1
        '
        'pbSheet
        '
        Me.pbSheet.BackColor = System.Drawing.Color.Gray
        Me.pbSheet.Location = New System.Drawing.Point(0, 0)
        Me.pbSheet.Name = "pbSheet"
        Me.pbSheet.Size = New System.Drawing.Size(100, 100)
        Me.pbSheet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbSheet.TabIndex = 1
        Me.pbSheet.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkUpdateAuto)
        Me.GroupBox4.Controls.Add(Me.btnExportSheet)
        Me.GroupBox4.Controls.Add(Me.btnRebuildSheet)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox4.Location = New System.Drawing.Point(5, 257)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(199, 94)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Export"
        '
        'chkUpdateAuto
        '
        Me.chkUpdateAuto.AutoSize = True
        Me.chkUpdateAuto.Location = New System.Drawing.Point(10, 21)
        Me.chkUpdateAuto.Name = "chkUpdateAuto"
        Me.chkUpdateAuto.Size = New System.Drawing.Size(157, 17)
        Me.chkUpdateAuto.TabIndex = 8
        Me.chkUpdateAuto.Text = "Update Sheet Automatically"
        Me.chkUpdateAuto.UseVisualStyleBackColor = True
        '
        'btnExportSheet
        '
        Me.btnExportSheet.Image = My.Resources.Resources.film_save
        Me.btnExportSheet.Location = New System.Drawing.Point(105, 49)
        Me.btnExportSheet.Name = "btnExportSheet"
        Me.btnExportSheet.Size = New System.Drawing.Size(88, 39)
        Me.btnExportSheet.TabIndex = 7
        Me.btnExportSheet.Text = "Export Sheet"
        Me.btnExportSheet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnExportSheet.UseVisualStyleBackColor = True
        '
        'btnRebuildSheet
        '
        Me.btnRebuildSheet.Image = My.Resources.Resources.application_view_tile
        Me.btnRebuildSheet.Location = New System.Drawing.Point(6, 49)
        Me.btnRebuildSheet.Name = "btnRebuildSheet"
        Me.btnRebuildSheet.Size = New System.Drawing.Size(88, 39)
        Me.btnRebuildSheet.TabIndex = 6
        Me.btnRebuildSheet.Text = "Rebuild Sheet"
        Me.btnRebuildSheet.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnRebuildSheet.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(5, 157)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(199, 100)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sprite Sheet Details"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.lblSheetHeight, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSheetWidth, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblSpriteCount, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label5, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(193, 81)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'lblSheetHeight
        '
        Me.lblSheetHeight.AutoSize = True
        Me.lblSheetHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSheetHeight.Location = New System.Drawing.Point(99, 59)
        Me.lblSheetHeight.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblSheetHeight.Name = "lblSheetHeight"
        Me.lblSheetHeight.Size = New System.Drawing.Size(91, 22)
        Me.lblSheetHeight.TabIndex = 10
        Me.lblSheetHeight.Text = "-"
        Me.lblSheetHeight.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSheetWidth
        '
        Me.lblSheetWidth.AutoSize = True
        Me.lblSheetWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSheetWidth.Location = New System.Drawing.Point(99, 32)
        Me.lblSheetWidth.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblSheetWidth.Name = "lblSheetWidth"
        Me.lblSheetWidth.Size = New System.Drawing.Size(91, 22)
        Me.lblSheetWidth.TabIndex = 9
        Me.lblSheetWidth.Text = "-"
        Me.lblSheetWidth.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSpriteCount
        '
        Me.lblSpriteCount.AutoSize = True
        Me.lblSpriteCount.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSpriteCount.Location = New System.Drawing.Point(99, 5)
        Me.lblSpriteCount.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.lblSpriteCount.Name = "lblSpriteCount"
        Me.lblSpriteCount.Size = New System.Drawing.Size(91, 22)
        Me.lblSpriteCount.TabIndex = 8
        Me.lblSpriteCount.Text = "-"
        Me.lblSpriteCount.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 5)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Sprite Count:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 32)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Sheet Width:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 59)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(72, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Sheet Height:"
        '
        'grpOptions
        '
        Me.grpOptions.Controls.Add(Me.TableLayoutPanel1)
        Me.grpOptions.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpOptions.Location = New System.Drawing.Point(5, 5)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Size = New System.Drawing.Size(199, 152)
        Me.grpOptions.TabIndex = 3
        Me.grpOptions.TabStop = False
        Me.grpOptions.Text = "Settings"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSpriteHeight, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.txtSpriteWidth, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.txtColumnCount, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtYOffset, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.txtXOffset, 1, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 27.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(193, 133)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 57)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Column Count:"
        '
        'txtSpriteHeight
        '
        Me.txtSpriteHeight.Location = New System.Drawing.Point(113, 29)
        Me.txtSpriteHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSpriteHeight.Name = "txtSpriteHeight"
        Me.txtSpriteHeight.Size = New System.Drawing.Size(77, 20)
        Me.txtSpriteHeight.TabIndex = 3
        Me.txtSpriteHeight.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 5)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Sprite Width:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 31)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Sprite Height:"
        '
        'txtSpriteWidth
        '
        Me.txtSpriteWidth.Location = New System.Drawing.Point(113, 3)
        Me.txtSpriteWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtSpriteWidth.Name = "txtSpriteWidth"
        Me.txtSpriteWidth.Size = New System.Drawing.Size(77, 20)
        Me.txtSpriteWidth.TabIndex = 2
        Me.txtSpriteWidth.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'txtColumnCount
        '
        Me.txtColumnCount.Location = New System.Drawing.Point(113, 55)
        Me.txtColumnCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtColumnCount.Name = "txtColumnCount"
        Me.txtColumnCount.Size = New System.Drawing.Size(77, 20)
        Me.txtColumnCount.TabIndex = 5
        Me.txtColumnCount.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 82)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "X Offset:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 107)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 5, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Y Offset:"
        '
        'txtYOffset
        '
        Me.txtYOffset.Location = New System.Drawing.Point(113, 105)
        Me.txtYOffset.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtYOffset.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txtYOffset.Name = "txtYOffset"
        Me.txtYOffset.Size = New System.Drawing.Size(77, 20)
        Me.txtYOffset.TabIndex = 9
        '
        'txtXOffset
        '
        Me.txtXOffset.Location = New System.Drawing.Point(113, 80)
        Me.txtXOffset.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.txtXOffset.Minimum = New Decimal(New Integer() {9999, 0, 0, -2147483648})
        Me.txtXOffset.Name = "txtXOffset"
        Me.txtXOffset.Size = New System.Drawing.Size(77, 20)
        Me.txtXOffset.TabIndex = 10
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Image Files|*.png;*.jpg;*.gif;*.bmp;"
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.Title = "Import Images"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Title = "Export Sprite Sheet"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(984, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewSpriteSheetLayoutToolStripMenuItem, Me.OpenSpriteSheetLayoutToolStripMenuItem, Me.SaveSpriteSheetLayoutToolStripMenuItem, Me.SaveSpriteSheetLayoutAsToolStripMenuItem, Me.ToolStripMenuItem1, Me.AddImagesToolStripMenuItem, Me.ExportSpriteSheetToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewSpriteSheetLayoutToolStripMenuItem
        '
        Me.NewSpriteSheetLayoutToolStripMenuItem.Name = "NewSpriteSheetLayoutToolStripMenuItem"
        Me.NewSpriteSheetLayoutToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.NewSpriteSheetLayoutToolStripMenuItem.Text = "New Sprite Sheet Layout"
        '
        'OpenSpriteSheetLayoutToolStripMenuItem
        '
        Me.OpenSpriteSheetLayoutToolStripMenuItem.Image = My.Resources.Resources.folder_image
        Me.OpenSpriteSheetLayoutToolStripMenuItem.Name = "OpenSpriteSheetLayoutToolStripMenuItem"
        Me.OpenSpriteSheetLayoutToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.OpenSpriteSheetLayoutToolStripMenuItem.Text = "Open Sprite Sheet Layout"
        '
        'SaveSpriteSheetLayoutToolStripMenuItem
        '
        Me.SaveSpriteSheetLayoutToolStripMenuItem.Image = My.Resources.Resources.application_view_tile
        Me.SaveSpriteSheetLayoutToolStripMenuItem.Name = "SaveSpriteSheetLayoutToolStripMenuItem"
        Me.SaveSpriteSheetLayoutToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.SaveSpriteSheetLayoutToolStripMenuItem.Text = "Save Sprite Sheet Layout"
        '
        'SaveSpriteSheetLayoutAsToolStripMenuItem
        '
        Me.SaveSpriteSheetLayoutAsToolStripMenuItem.Name = "SaveSpriteSheetLayoutAsToolStripMenuItem"
        Me.SaveSpriteSheetLayoutAsToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.SaveSpriteSheetLayoutAsToolStripMenuItem.Text = "Save Sprite Sheet Layout As..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(224, 6)
        '
        'AddImagesToolStripMenuItem
        '
        Me.AddImagesToolStripMenuItem.Image = My.Resources.Resources.image_add
        Me.AddImagesToolStripMenuItem.Name = "AddImagesToolStripMenuItem"
        Me.AddImagesToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.AddImagesToolStripMenuItem.Text = "Add Sprite Images"
        '
        'ExportSpriteSheetToolStripMenuItem
        '
        Me.ExportSpriteSheetToolStripMenuItem.Image = My.Resources.Resources.film_save
        Me.ExportSpriteSheetToolStripMenuItem.Name = "ExportSpriteSheetToolStripMenuItem"
        Me.ExportSpriteSheetToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExportSpriteSheetToolStripMenuItem.Text = "Export Sprite Sheet"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(224, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(227, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HelpToolStripMenuItem1, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(122, 22)
        Me.HelpToolStripMenuItem1.Text = "Contents"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tblOpenSpriteSheetLayout, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(984, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'tblOpenSpriteSheetLayout
        '
        Me.tblOpenSpriteSheetLayout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.tblOpenSpriteSheetLayout.Image = My.Resources.Resources.folder_image
        Me.tblOpenSpriteSheetLayout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tblOpenSpriteSheetLayout.Name = "tblOpenSpriteSheetLayout"
        Me.tblOpenSpriteSheetLayout.Size = New System.Drawing.Size(23, 22)
        Me.tblOpenSpriteSheetLayout.Text = "Open Sprite Sheet Layout"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.image_add
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripButton1.Text = "Add Images"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.application_view_tile
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripButton2.Text = "Save Sheet Layout"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.film_save
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(125, 22)
        Me.ToolStripButton3.Text = "Export Sprite Sheet"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 602)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(1000, 640)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sprite Sheet Producer"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.pbPreview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.pbSheet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.grpOptions.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.txtSpriteHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpriteWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumnCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYOffset, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtXOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents pbPreview As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grpOptions As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSpriteHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtSpriteWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtColumnCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblSheetHeight As System.Windows.Forms.Label
    Friend WithEvents lblSheetWidth As System.Windows.Forms.Label
    Friend WithEvents lblSpriteCount As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pbSheet As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkUpdateAuto As System.Windows.Forms.CheckBox
    Friend WithEvents btnExportSheet As System.Windows.Forms.Button
    Friend WithEvents btnRebuildSheet As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenSpriteSheetLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSpriteSheetLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddImagesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportSpriteSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tblOpenSpriteSheetLayout As System.Windows.Forms.ToolStripButton
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSpriteSheetLayoutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSpriteSheetLayoutAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnMoveDown As System.Windows.Forms.Button
    Friend WithEvents btnMoveUp As System.Windows.Forms.Button
    Friend WithEvents lstFileList As System.Windows.Forms.ListView
    Friend WithEvents Filename As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtYOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtXOffset As System.Windows.Forms.NumericUpDown

End Class
