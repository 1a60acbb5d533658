Namespace WindowsApplication1
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.lchCaptions = New System.Windows.Forms.ColumnHeader()
        Me.StatusColumn = New System.Windows.Forms.ColumnHeader()
        Me.StartupTypeColumn = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelayedAutoStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.kryptonrichtextbox1 = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.kryptonrichtextbox2 = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonLinkLabel10 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.KryptonLinkLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KryptonLinkLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel13 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Drop.png")
        '
        'ListView1
        '
        Me.ListView1.Activation = System.Windows.Forms.ItemActivation.OneClick
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.SystemColors.Window
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lchCaptions, Me.StatusColumn, Me.StartupTypeColumn, Me.ColumnHeader1})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.FullRowSelect = True
        Me.ListView1.Location = New System.Drawing.Point(191, 60)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(662, 417)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 12
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'lchCaptions
        '
        Me.lchCaptions.Text = "Service"
        Me.lchCaptions.Width = 175
        '
        'StatusColumn
        '
        Me.StatusColumn.Text = "Status"
        Me.StatusColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusColumn.Width = 114
        '
        'StartupTypeColumn
        '
        Me.StartupTypeColumn.Text = "StartUp Type"
        Me.StartupTypeColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.StartupTypeColumn.Width = 135
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Path"
        Me.ColumnHeader1.Width = 210
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripSeparator4, Me.ToolStripMenuItem2, Me.ToolStripSeparator5, Me.ToolStripMenuItem3, Me.DelayedAutoStartToolStripMenuItem, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(186, 148)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Reload
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem1.Text = "Refresh"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(182, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = My.Resources.Resources.Check_Mark
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem2.Text = "Start"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(182, 6)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.Vista_Internet_Security_ON
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem3.Text = "Automatic"
        '
        'DelayedAutoStartToolStripMenuItem
        '
        Me.DelayedAutoStartToolStripMenuItem.Image = My.Resources.Resources.VistaAttention
        Me.DelayedAutoStartToolStripMenuItem.Name = "DelayedAutoStartToolStripMenuItem"
        Me.DelayedAutoStartToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.DelayedAutoStartToolStripMenuItem.Text = "Delayed Auto Start*"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.Vista_Internet_Security
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem4.Text = "Manual"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.Vista_Internet_Security_OFF
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(185, 22)
        Me.ToolStripMenuItem5.Text = "Disable"
        '
        'kryptonrichtextbox1
        '
        Me.kryptonrichtextbox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kryptonrichtextbox1.BackColor = System.Drawing.Color.AliceBlue
        Me.kryptonrichtextbox1.ForeColor = System.Drawing.Color.Navy
        Me.kryptonrichtextbox1.Location = New System.Drawing.Point(96, 493)
        Me.kryptonrichtextbox1.Name = "kryptonrichtextbox1"
        Me.kryptonrichtextbox1.ReadOnly = True
        Me.kryptonrichtextbox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.kryptonrichtextbox1.Size = New System.Drawing.Size(759, 65)
        Me.kryptonrichtextbox1.TabIndex = 13
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.ToolStripStatusLabel4})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 606)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.ManagerRenderMode
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StatusStrip1.Size = New System.Drawing.Size(857, 22)
        Me.StatusStrip1.TabIndex = 14
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(274, 17)
        Me.ToolStripStatusLabel1.Text = "   -Disable services, to increase Windows perrformance-"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(16, 17)
        Me.ToolStripStatusLabel2.Text = "   "
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(219, 17)
        Me.ToolStripStatusLabel3.Text = "-Right click on an item, for quick menu-"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(291, 17)
        Me.ToolStripStatusLabel4.Text = "  *Delayed Auto Start works only for Windows Vista - 7"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(14, 498)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Description:"
        '
        'kryptonrichtextbox2
        '
        Me.kryptonrichtextbox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.kryptonrichtextbox2.BackColor = System.Drawing.Color.AliceBlue
        Me.kryptonrichtextbox2.ForeColor = System.Drawing.Color.Navy
        Me.kryptonrichtextbox2.Location = New System.Drawing.Point(96, 564)
        Me.kryptonrichtextbox2.Name = "kryptonrichtextbox2"
        Me.kryptonrichtextbox2.ReadOnly = True
        Me.kryptonrichtextbox2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Both
        Me.kryptonrichtextbox2.Size = New System.Drawing.Size(759, 36)
        Me.kryptonrichtextbox2.TabIndex = 17
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(10, 575)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 16)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Depends On:"
        '
        'KryptonManager1
        '
        Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(12, 60)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel10)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel7)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel6)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel5)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel4)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel3)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel2)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.KryptonLinkLabel1)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(172, 285)
        Me.KryptonHeaderGroup1.TabIndex = 19
        Me.KryptonHeaderGroup1.Text = " Tasks"
        Me.KryptonHeaderGroup1.ValuesPrimary.Description = ""
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = " Tasks"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = My.Resources.Resources.GoLtrHS
        Me.KryptonHeaderGroup1.ValuesSecondary.Description = ""
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "*Works only with Vista - 7"
        Me.KryptonHeaderGroup1.ValuesSecondary.Image = Nothing
        '
        'KryptonLinkLabel10
        '
        Me.KryptonLinkLabel10.Location = New System.Drawing.Point(8, 119)
        Me.KryptonLinkLabel10.Name = "KryptonLinkLabel10"
        Me.KryptonLinkLabel10.Size = New System.Drawing.Size(139, 20)
        Me.KryptonLinkLabel10.TabIndex = 7
        Me.KryptonLinkLabel10.Text = " Delayed Auto Start*"
        Me.KryptonLinkLabel10.Values.ExtraText = ""
        Me.KryptonLinkLabel10.Values.Image = My.Resources.Resources.VistaAttention
        Me.KryptonLinkLabel10.Values.Text = " Delayed Auto Start*"
        '
        'KryptonLinkLabel7
        '
        Me.KryptonLinkLabel7.Location = New System.Drawing.Point(8, 200)
        Me.KryptonLinkLabel7.Name = "KryptonLinkLabel7"
        Me.KryptonLinkLabel7.Size = New System.Drawing.Size(127, 20)
        Me.KryptonLinkLabel7.TabIndex = 6
        Me.KryptonLinkLabel7.Text = " Optimize Services"
        Me.KryptonLinkLabel7.Values.ExtraText = ""
        Me.KryptonLinkLabel7.Values.Image = My.Resources.Resources.Vista_Disk_Defragmenter
        Me.KryptonLinkLabel7.Values.Text = " Optimize Services"
        '
        'KryptonLinkLabel6
        '
        Me.KryptonLinkLabel6.Location = New System.Drawing.Point(8, 171)
        Me.KryptonLinkLabel6.Name = "KryptonLinkLabel6"
        Me.KryptonLinkLabel6.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLinkLabel6.TabIndex = 5
        Me.KryptonLinkLabel6.Text = " Disable Start"
        Me.KryptonLinkLabel6.Values.ExtraText = ""
        Me.KryptonLinkLabel6.Values.Image = My.Resources.Resources.Vista_Internet_Security_OFF
        Me.KryptonLinkLabel6.Values.Text = " Disable Start"
        '
        'KryptonLinkLabel5
        '
        Me.KryptonLinkLabel5.Location = New System.Drawing.Point(8, 145)
        Me.KryptonLinkLabel5.Name = "KryptonLinkLabel5"
        Me.KryptonLinkLabel5.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLinkLabel5.TabIndex = 4
        Me.KryptonLinkLabel5.Text = " Manual Start"
        Me.KryptonLinkLabel5.Values.ExtraText = ""
        Me.KryptonLinkLabel5.Values.Image = My.Resources.Resources.Vista_Internet_Security
        Me.KryptonLinkLabel5.Values.Text = " Manual Start"
        '
        'KryptonLinkLabel4
        '
        Me.KryptonLinkLabel4.Location = New System.Drawing.Point(8, 95)
        Me.KryptonLinkLabel4.Name = "KryptonLinkLabel4"
        Me.KryptonLinkLabel4.Size = New System.Drawing.Size(116, 20)
        Me.KryptonLinkLabel4.TabIndex = 3
        Me.KryptonLinkLabel4.Text = " Automatic Start"
        Me.KryptonLinkLabel4.Values.ExtraText = ""
        Me.KryptonLinkLabel4.Values.Image = My.Resources.Resources.Vista_Internet_Security_ON
        Me.KryptonLinkLabel4.Values.Text = " Automatic Start"
        '
        'KryptonLinkLabel3
        '
        Me.KryptonLinkLabel3.Location = New System.Drawing.Point(8, 64)
        Me.KryptonLinkLabel3.Name = "KryptonLinkLabel3"
        Me.KryptonLinkLabel3.Size = New System.Drawing.Size(101, 21)
        Me.KryptonLinkLabel3.TabIndex = 2
        Me.KryptonLinkLabel3.Text = " Stop Service"
        Me.KryptonLinkLabel3.Values.ExtraText = ""
        Me.KryptonLinkLabel3.Values.Image = My.Resources.Resources.Cancel1
        Me.KryptonLinkLabel3.Values.Text = " Stop Service"
        '
        'KryptonLinkLabel2
        '
        Me.KryptonLinkLabel2.Location = New System.Drawing.Point(8, 38)
        Me.KryptonLinkLabel2.Name = "KryptonLinkLabel2"
        Me.KryptonLinkLabel2.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLinkLabel2.TabIndex = 1
        Me.KryptonLinkLabel2.Text = " Start Service"
        Me.KryptonLinkLabel2.Values.ExtraText = ""
        Me.KryptonLinkLabel2.Values.Image = My.Resources.Resources.Check_Mark
        Me.KryptonLinkLabel2.Values.Text = " Start Service"
        '
        'KryptonLinkLabel1
        '
        Me.KryptonLinkLabel1.Location = New System.Drawing.Point(8, 9)
        Me.KryptonLinkLabel1.Name = "KryptonLinkLabel1"
        Me.KryptonLinkLabel1.Size = New System.Drawing.Size(140, 20)
        Me.KryptonLinkLabel1.TabIndex = 0
        Me.KryptonLinkLabel1.Text = " Refresh Services List"
        Me.KryptonLinkLabel1.Values.ExtraText = ""
        Me.KryptonLinkLabel1.Values.Image = My.Resources.Resources.Reload
        Me.KryptonLinkLabel1.Values.Text = " Refresh Services List"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonPanel1.Controls.Add(Me.Label3)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLinkLabel8)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ButtonStandalone
        Me.KryptonPanel1.Size = New System.Drawing.Size(857, 54)
        Me.KryptonPanel1.TabIndex = 20
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.OrangeRed
        Me.Label3.Location = New System.Drawing.Point(766, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Version 2.3"
        '
        'KryptonLinkLabel8
        '
        Me.KryptonLinkLabel8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLinkLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalPanel
        Me.KryptonLinkLabel8.Location = New System.Drawing.Point(645, 26)
        Me.KryptonLinkLabel8.Name = "KryptonLinkLabel8"
        Me.KryptonLinkLabel8.Size = New System.Drawing.Size(200, 20)
        Me.KryptonLinkLabel8.TabIndex = 1
        Me.KryptonLinkLabel8.Text = "Website: http://www.servicetools.example"
        Me.KryptonLinkLabel8.Values.ExtraText = ""
        Me.KryptonLinkLabel8.Values.Image = Nothing
        Me.KryptonLinkLabel8.Values.Text = "Website: http://www.servicetools.example"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.BoldPanel
        Me.KryptonLabel1.Location = New System.Drawing.Point(22, 7)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(382, 38)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Text = " Gartalin Services Manager"
        Me.KryptonLabel1.Values.ExtraText = " by Jordan Sample"
        Me.KryptonLabel1.Values.Image = My.Resources.Resources.Counters
        Me.KryptonLabel1.Values.Text = " Gartalin Services Manager"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.KryptonHeaderGroup2)
        Me.KryptonPanel2.Controls.Add(Me.KryptonHeaderGroup1)
        Me.KryptonPanel2.Controls.Add(Me.ListView1)
        Me.KryptonPanel2.Controls.Add(Me.Label2)
        Me.KryptonPanel2.Controls.Add(Me.Label1)
        Me.KryptonPanel2.Controls.Add(Me.kryptonrichtextbox1)
        Me.KryptonPanel2.Controls.Add(Me.kryptonrichtextbox2)
        Me.KryptonPanel2.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.KryptonPanel2.Size = New System.Drawing.Size(857, 628)
        Me.KryptonPanel2.TabIndex = 21
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(12, 356)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLinkLabel9)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLinkLabel13)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.KryptonLinkLabel14)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(172, 121)
        Me.KryptonHeaderGroup2.TabIndex = 20
        Me.KryptonHeaderGroup2.Text = " Profiles"
        Me.KryptonHeaderGroup2.ValuesPrimary.Description = ""
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = " Profiles"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = My.Resources.Resources.GoLtrHS
        Me.KryptonHeaderGroup2.ValuesSecondary.Description = ""
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = "Right click, for quick menu"
        Me.KryptonHeaderGroup2.ValuesSecondary.Image = Nothing
        '
        'KryptonLinkLabel9
        '
        Me.KryptonLinkLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLinkLabel9.Location = New System.Drawing.Point(13, 60)
        Me.KryptonLinkLabel9.Name = "KryptonLinkLabel9"
        Me.KryptonLinkLabel9.Size = New System.Drawing.Size(95, 20)
        Me.KryptonLinkLabel9.TabIndex = 3
        Me.KryptonLinkLabel9.Text = " View Profile"
        Me.KryptonLinkLabel9.Values.ExtraText = ""
        Me.KryptonLinkLabel9.Values.Image = My.Resources.Resources.Index
        Me.KryptonLinkLabel9.Values.Text = " View Profile"
        '
        'KryptonLinkLabel13
        '
        Me.KryptonLinkLabel13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLinkLabel13.Location = New System.Drawing.Point(13, 33)
        Me.KryptonLinkLabel13.Name = "KryptonLinkLabel13"
        Me.KryptonLinkLabel13.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLinkLabel13.TabIndex = 2
        Me.KryptonLinkLabel13.Text = " Save Profile"
        Me.KryptonLinkLabel13.Values.ExtraText = ""
        Me.KryptonLinkLabel13.Values.Image = My.Resources.Resources.Install
        Me.KryptonLinkLabel13.Values.Text = " Save Profile"
        '
        'KryptonLinkLabel14
        '
        Me.KryptonLinkLabel14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonLinkLabel14.Location = New System.Drawing.Point(13, 7)
        Me.KryptonLinkLabel14.Name = "KryptonLinkLabel14"
        Me.KryptonLinkLabel14.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLinkLabel14.TabIndex = 1
        Me.KryptonLinkLabel14.Text = "Load Profile"
        Me.KryptonLinkLabel14.Values.ExtraText = ""
        Me.KryptonLinkLabel14.Values.Image = My.Resources.Resources.Update1
        Me.KryptonLinkLabel14.Values.Text = "Load Profile"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Windows_Theme
        Me.PictureBox1.Location = New System.Drawing.Point(36, 518)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 16
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(857, 628)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gartalin Services Control"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        Me.KryptonPanel2.PerformLayout()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents lchCaptions As System.Windows.Forms.ColumnHeader
    Friend WithEvents StatusColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents StartupTypeColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents kryptonrichtextbox1 As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents kryptonrichtextbox2 As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLinkLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents KryptonLinkLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLinkLabel13 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Private WithEvents KryptonLinkLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel10 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents DelayedAutoStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel

End Class
End Namespace
