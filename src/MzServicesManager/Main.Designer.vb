Namespace MzServicesManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RefreshListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.StartServiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StopServiceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomaticStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DelayedAutoStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableStartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonLinkLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonLinkLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonBorderEdge1 = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.KryptonButton1 = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ThemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2010SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.Office2007BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007BlackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Office2007SilverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SparkleOrangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SparklePurpleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SparkleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.Office2003ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProfessionalSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KryptonManager1 = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.KryptonLinkLabel14 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel15 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonLinkLabel16 = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.KryptonPanel2 = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonRichTextBox1 = New ComponentFactory.Krypton.Toolkit.KryptonRichTextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonPanel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip2
        Me.ListView1.FullRowSelect = True
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(259, 65)
        Me.ListView1.Margin = New System.Windows.Forms.Padding(4)
        Me.ListView1.MultiSelect = False
        Me.ListView1.Name = "ListView1"
        Me.ListView1.ShowGroups = False
        Me.ListView1.Size = New System.Drawing.Size(566, 399)
        Me.ListView1.SmallImageList = Me.ImageList1
        Me.ListView1.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Service Name"
        Me.ColumnHeader1.Width = 149
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Status"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 96
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "StartUp Type"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 126
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Path"
        Me.ColumnHeader4.Width = 239
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshListToolStripMenuItem, Me.ToolStripSeparator3, Me.StartServiceToolStripMenuItem, Me.StopServiceToolStripMenuItem, Me.ToolStripSeparator4, Me.AutomaticStartToolStripMenuItem, Me.DelayedAutoStartToolStripMenuItem, Me.ManualStartToolStripMenuItem, Me.DisableStartToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(173, 170)
        '
        'RefreshListToolStripMenuItem
        '
        Me.RefreshListToolStripMenuItem.Image = My.Resources.Resources.Go
        Me.RefreshListToolStripMenuItem.Name = "RefreshListToolStripMenuItem"
        Me.RefreshListToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.RefreshListToolStripMenuItem.Text = "Refresh List"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(169, 6)
        '
        'StartServiceToolStripMenuItem
        '
        Me.StartServiceToolStripMenuItem.Image = My.Resources.Resources.Application_Skin
        Me.StartServiceToolStripMenuItem.Name = "StartServiceToolStripMenuItem"
        Me.StartServiceToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.StartServiceToolStripMenuItem.Text = "Start Service"
        '
        'StopServiceToolStripMenuItem
        '
        Me.StopServiceToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.StopServiceToolStripMenuItem.Name = "StopServiceToolStripMenuItem"
        Me.StopServiceToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.StopServiceToolStripMenuItem.Text = "Stop Service"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(169, 6)
        '
        'AutomaticStartToolStripMenuItem
        '
        Me.AutomaticStartToolStripMenuItem.Image = My.Resources.Resources.Vista_Internet_Security_ON
        Me.AutomaticStartToolStripMenuItem.Name = "AutomaticStartToolStripMenuItem"
        Me.AutomaticStartToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.AutomaticStartToolStripMenuItem.Text = "Automatic Start"
        '
        'DelayedAutoStartToolStripMenuItem
        '
        Me.DelayedAutoStartToolStripMenuItem.Image = My.Resources.Resources.Vista_Internet_Security_Attention
        Me.DelayedAutoStartToolStripMenuItem.Name = "DelayedAutoStartToolStripMenuItem"
        Me.DelayedAutoStartToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DelayedAutoStartToolStripMenuItem.Text = "Delayed Auto Start"
        '
        'ManualStartToolStripMenuItem
        '
        Me.ManualStartToolStripMenuItem.Image = My.Resources.Resources.Vista_Internet_Security
        Me.ManualStartToolStripMenuItem.Name = "ManualStartToolStripMenuItem"
        Me.ManualStartToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.ManualStartToolStripMenuItem.Text = "Manual Start"
        '
        'DisableStartToolStripMenuItem
        '
        Me.DisableStartToolStripMenuItem.Image = My.Resources.Resources.Vista_Internet_Security_OFF
        Me.DisableStartToolStripMenuItem.Name = "DisableStartToolStripMenuItem"
        Me.DisableStartToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.DisableStartToolStripMenuItem.Text = "Disable Start"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Protect.png")
        Me.ImageList1.Images.SetKeyName(1, "Protect Off.png")
        '
        'KryptonHeaderGroup1
        '
        Me.KryptonHeaderGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(8, 63)
        Me.KryptonHeaderGroup1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.TableLayoutPanel1)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(243, 361)
        Me.KryptonHeaderGroup1.TabIndex = 1
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Tasks"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = My.Resources.Resources.Apply_Theme
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "*Only for Windows Vista & 7"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.KryptonLinkLabel8, 0, 7)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 9)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 13.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(217, 291)
        Me.TableLayoutPanel1.TabIndex = 8
        '
        'KryptonLinkLabel1
        '
        Me.KryptonLinkLabel1.Location = New System.Drawing.Point(4, 4)
        Me.KryptonLinkLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel1.Name = "KryptonLinkLabel1"
        Me.KryptonLinkLabel1.Size = New System.Drawing.Size(92, 20)
        Me.KryptonLinkLabel1.TabIndex = 1
        Me.KryptonLinkLabel1.Values.Image = My.Resources.Resources.Go
        Me.KryptonLinkLabel1.Values.Text = "Refresh List"
        '
        'KryptonLinkLabel2
        '
        Me.KryptonLinkLabel2.Location = New System.Drawing.Point(4, 41)
        Me.KryptonLinkLabel2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel2.Name = "KryptonLinkLabel2"
        Me.KryptonLinkLabel2.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLinkLabel2.TabIndex = 0
        Me.KryptonLinkLabel2.Values.Image = My.Resources.Resources.Application_Skin
        Me.KryptonLinkLabel2.Values.Text = "Start Service"
        '
        'KryptonLinkLabel6
        '
        Me.KryptonLinkLabel6.Location = New System.Drawing.Point(4, 182)
        Me.KryptonLinkLabel6.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel6.Name = "KryptonLinkLabel6"
        Me.KryptonLinkLabel6.Size = New System.Drawing.Size(99, 20)
        Me.KryptonLinkLabel6.TabIndex = 5
        Me.KryptonLinkLabel6.Values.Image = My.Resources.Resources.Vista_Internet_Security
        Me.KryptonLinkLabel6.Values.Text = "Manual Start"
        '
        'KryptonLinkLabel3
        '
        Me.KryptonLinkLabel3.Location = New System.Drawing.Point(4, 75)
        Me.KryptonLinkLabel3.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel3.Name = "KryptonLinkLabel3"
        Me.KryptonLinkLabel3.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLinkLabel3.TabIndex = 2
        Me.KryptonLinkLabel3.Values.Image = My.Resources.Resources.Cancel
        Me.KryptonLinkLabel3.Values.Text = "Stop Service"
        '
        'KryptonLinkLabel5
        '
        Me.KryptonLinkLabel5.Location = New System.Drawing.Point(4, 148)
        Me.KryptonLinkLabel5.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel5.Name = "KryptonLinkLabel5"
        Me.KryptonLinkLabel5.Size = New System.Drawing.Size(137, 20)
        Me.KryptonLinkLabel5.TabIndex = 4
        Me.KryptonLinkLabel5.Values.Image = My.Resources.Resources.Vista_Internet_Security_Attention
        Me.KryptonLinkLabel5.Values.Text = "Delayed Auto Start*"
        '
        'KryptonLinkLabel4
        '
        Me.KryptonLinkLabel4.Location = New System.Drawing.Point(4, 114)
        Me.KryptonLinkLabel4.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel4.Name = "KryptonLinkLabel4"
        Me.KryptonLinkLabel4.Size = New System.Drawing.Size(115, 20)
        Me.KryptonLinkLabel4.TabIndex = 3
        Me.KryptonLinkLabel4.Values.Image = My.Resources.Resources.Vista_Internet_Security_ON
        Me.KryptonLinkLabel4.Values.Text = "Automatic Start"
        '
        'KryptonLinkLabel7
        '
        Me.KryptonLinkLabel7.Location = New System.Drawing.Point(4, 216)
        Me.KryptonLinkLabel7.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel7.Name = "KryptonLinkLabel7"
        Me.KryptonLinkLabel7.Size = New System.Drawing.Size(98, 20)
        Me.KryptonLinkLabel7.TabIndex = 6
        Me.KryptonLinkLabel7.Values.Image = My.Resources.Resources.Vista_Internet_Security_OFF
        Me.KryptonLinkLabel7.Values.Text = "Disable Start"
        '
        'KryptonLinkLabel8
        '
        Me.KryptonLinkLabel8.Location = New System.Drawing.Point(4, 255)
        Me.KryptonLinkLabel8.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel8.Name = "KryptonLinkLabel8"
        Me.KryptonLinkLabel8.Size = New System.Drawing.Size(126, 20)
        Me.KryptonLinkLabel8.TabIndex = 7
        Me.KryptonLinkLabel8.Values.Image = My.Resources.Resources.Vista_Disk_Defragmenter
        Me.KryptonLinkLabel8.Values.Text = "Optimize Services"
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.Controls.Add(Me.KryptonLinkLabel9)
        Me.KryptonPanel1.Controls.Add(Me.KryptonBorderEdge1)
        Me.KryptonPanel1.Controls.Add(Me.KryptonLabel1)
        Me.KryptonPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.KryptonPanel1.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.PanelBackStyle = CType(7, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel1.Size = New System.Drawing.Size(835, 60)
        Me.KryptonPanel1.TabIndex = 2
        '
        'KryptonLinkLabel9
        '
        Me.KryptonLinkLabel9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonLinkLabel9.LabelStyle = CType(2, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLinkLabel9.Location = New System.Drawing.Point(725, 14)
        Me.KryptonLinkLabel9.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel9.Name = "KryptonLinkLabel9"
        Me.KryptonLinkLabel9.Size = New System.Drawing.Size(77, 34)
        Me.KryptonLinkLabel9.TabIndex = 1
        Me.KryptonLinkLabel9.Values.Image = My.Resources.Resources.Technical_Support
        Me.KryptonLinkLabel9.Values.Text = "About"
        '
        'KryptonBorderEdge1
        '
        Me.KryptonBorderEdge1.AutoSize = False
        Me.KryptonBorderEdge1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.KryptonBorderEdge1.Location = New System.Drawing.Point(0, 59)
        Me.KryptonBorderEdge1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonBorderEdge1.Name = "KryptonBorderEdge1"
        Me.KryptonBorderEdge1.Size = New System.Drawing.Size(835, 1)
        Me.KryptonBorderEdge1.Text = "KryptonBorderEdge1"
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = CType(3, ComponentFactory.Krypton.Toolkit.LabelStyle)
        Me.KryptonLabel1.Location = New System.Drawing.Point(26, 10)
        Me.KryptonLabel1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(360, 42)
        Me.KryptonLabel1.TabIndex = 0
        Me.KryptonLabel1.Values.ExtraText = "Gartalin Ultimate Tools"
        Me.KryptonLabel1.Values.Image = My.Resources.Resources.Counters
        Me.KryptonLabel1.Values.Text = "Gartalin Services Manager"
        '
        'KryptonButton1
        '
        Me.KryptonButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonButton1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.KryptonButton1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.KryptonButton1.Location = New System.Drawing.Point(47, 563)
        Me.KryptonButton1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonButton1.Name = "KryptonButton1"
        Me.KryptonButton1.Size = New System.Drawing.Size(159, 32)
        Me.KryptonButton1.TabIndex = 3
        Me.KryptonButton1.Values.Image = My.Resources.Resources.Control_Panel_2
        Me.KryptonButton1.Values.Text = "Options"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LanguageToolStripMenuItem, Me.ThemeToolStripMenuItem, Me.ToolStripSeparator5, Me.CheckForUpdatesToolStripMenuItem, Me.AboutToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(171, 142)
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.Image = My.Resources.Resources.Update
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'ThemeToolStripMenuItem
        '
        Me.ThemeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Office2010BlueToolStripMenuItem, Me.Office2010BlackToolStripMenuItem, Me.Office2010SilverToolStripMenuItem, Me.ToolStripSeparator9, Me.Office2007BlueToolStripMenuItem, Me.Office2007BlackToolStripMenuItem, Me.Office2007SilverToolStripMenuItem, Me.ToolStripSeparator7, Me.SparkleOrangeToolStripMenuItem, Me.SparklePurpleToolStripMenuItem, Me.SparkleToolStripMenuItem, Me.ToolStripSeparator8, Me.Office2003ToolStripMenuItem, Me.ProfessionalSystemToolStripMenuItem})
        Me.ThemeToolStripMenuItem.Image = My.Resources.Resources.Window_Style
        Me.ThemeToolStripMenuItem.Name = "ThemeToolStripMenuItem"
        Me.ThemeToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ThemeToolStripMenuItem.Text = "Theme"
        '
        'Office2010BlueToolStripMenuItem
        '
        Me.Office2010BlueToolStripMenuItem.Name = "Office2010BlueToolStripMenuItem"
        Me.Office2010BlueToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2010BlueToolStripMenuItem.Text = "Office 2010 - Blue"
        '
        'Office2010BlackToolStripMenuItem
        '
        Me.Office2010BlackToolStripMenuItem.Name = "Office2010BlackToolStripMenuItem"
        Me.Office2010BlackToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2010BlackToolStripMenuItem.Text = "Office 2010 - Black"
        '
        'Office2010SilverToolStripMenuItem
        '
        Me.Office2010SilverToolStripMenuItem.Name = "Office2010SilverToolStripMenuItem"
        Me.Office2010SilverToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2010SilverToolStripMenuItem.Text = "Office 2010 - Silver"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(205, 6)
        '
        'Office2007BlueToolStripMenuItem
        '
        Me.Office2007BlueToolStripMenuItem.Name = "Office2007BlueToolStripMenuItem"
        Me.Office2007BlueToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2007BlueToolStripMenuItem.Text = "Office 2007 - Blue"
        '
        'Office2007BlackToolStripMenuItem
        '
        Me.Office2007BlackToolStripMenuItem.Name = "Office2007BlackToolStripMenuItem"
        Me.Office2007BlackToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2007BlackToolStripMenuItem.Text = "Office 2007 - Black"
        '
        'Office2007SilverToolStripMenuItem
        '
        Me.Office2007SilverToolStripMenuItem.Name = "Office2007SilverToolStripMenuItem"
        Me.Office2007SilverToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2007SilverToolStripMenuItem.Text = "Office 2007 - Silver"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(205, 6)
        '
        'SparkleOrangeToolStripMenuItem
        '
        Me.SparkleOrangeToolStripMenuItem.Name = "SparkleOrangeToolStripMenuItem"
        Me.SparkleOrangeToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SparkleOrangeToolStripMenuItem.Text = "Sparkle - Orange"
        '
        'SparklePurpleToolStripMenuItem
        '
        Me.SparklePurpleToolStripMenuItem.Name = "SparklePurpleToolStripMenuItem"
        Me.SparklePurpleToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SparklePurpleToolStripMenuItem.Text = "Sparkle - Purple"
        '
        'SparkleToolStripMenuItem
        '
        Me.SparkleToolStripMenuItem.Name = "SparkleToolStripMenuItem"
        Me.SparkleToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.SparkleToolStripMenuItem.Text = "Sparkle - Blue"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(205, 6)
        '
        'Office2003ToolStripMenuItem
        '
        Me.Office2003ToolStripMenuItem.Name = "Office2003ToolStripMenuItem"
        Me.Office2003ToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.Office2003ToolStripMenuItem.Text = "Professional - Office 2003"
        '
        'ProfessionalSystemToolStripMenuItem
        '
        Me.ProfessionalSystemToolStripMenuItem.Name = "ProfessionalSystemToolStripMenuItem"
        Me.ProfessionalSystemToolStripMenuItem.Size = New System.Drawing.Size(208, 22)
        Me.ProfessionalSystemToolStripMenuItem.Text = "Professional - System"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(167, 6)
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Image = My.Resources.Resources.Update1
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for updates"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.Technical_Support
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = My.Resources.Resources.Cancel
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'KryptonHeaderGroup2
        '
        Me.KryptonHeaderGroup2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.KryptonHeaderGroup2.HeaderStylePrimary = CType(2, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(9, 429)
        Me.KryptonHeaderGroup2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.TableLayoutPanel2)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(242, 128)
        Me.KryptonHeaderGroup2.TabIndex = 6
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Profiles"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = My.Resources.Resources.Report
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.KryptonLinkLabel14, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.KryptonLinkLabel15, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.KryptonLinkLabel16, 0, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(20, 3)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(211, 99)
        Me.TableLayoutPanel2.TabIndex = 8
        '
        'KryptonLinkLabel14
        '
        Me.KryptonLinkLabel14.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.KryptonLinkLabel14.Location = New System.Drawing.Point(4, 71)
        Me.KryptonLinkLabel14.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel14.Name = "KryptonLinkLabel14"
        Me.KryptonLinkLabel14.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLinkLabel14.TabIndex = 2
        Me.KryptonLinkLabel14.Values.Image = My.Resources.Resources.Index
        Me.KryptonLinkLabel14.Values.Text = "View Profile"
        '
        'KryptonLinkLabel15
        '
        Me.KryptonLinkLabel15.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.KryptonLinkLabel15.Location = New System.Drawing.Point(4, 6)
        Me.KryptonLinkLabel15.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel15.Name = "KryptonLinkLabel15"
        Me.KryptonLinkLabel15.Size = New System.Drawing.Size(94, 20)
        Me.KryptonLinkLabel15.TabIndex = 1
        Me.KryptonLinkLabel15.Values.Image = My.Resources.Resources.Update
        Me.KryptonLinkLabel15.Values.Text = "Load Profile"
        '
        'KryptonLinkLabel16
        '
        Me.KryptonLinkLabel16.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.KryptonLinkLabel16.Location = New System.Drawing.Point(4, 38)
        Me.KryptonLinkLabel16.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonLinkLabel16.Name = "KryptonLinkLabel16"
        Me.KryptonLinkLabel16.Size = New System.Drawing.Size(93, 20)
        Me.KryptonLinkLabel16.TabIndex = 0
        Me.KryptonLinkLabel16.Values.Image = My.Resources.Resources.Install
        Me.KryptonLinkLabel16.Values.Text = "Save Profile"
        '
        'KryptonPanel2
        '
        Me.KryptonPanel2.Controls.Add(Me.ListView1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonRichTextBox1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonHeaderGroup1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonHeaderGroup2)
        Me.KryptonPanel2.Controls.Add(Me.KryptonPanel1)
        Me.KryptonPanel2.Controls.Add(Me.PictureBox1)
        Me.KryptonPanel2.Controls.Add(Me.KryptonButton1)
        Me.KryptonPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel2.Location = New System.Drawing.Point(0, 0)
        Me.KryptonPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonPanel2.Name = "KryptonPanel2"
        Me.KryptonPanel2.PanelBackStyle = CType(35, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.KryptonPanel2.Size = New System.Drawing.Size(835, 602)
        Me.KryptonPanel2.TabIndex = 7
        '
        'KryptonRichTextBox1
        '
        Me.KryptonRichTextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KryptonRichTextBox1.Location = New System.Drawing.Point(323, 479)
        Me.KryptonRichTextBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.KryptonRichTextBox1.Name = "KryptonRichTextBox1"
        Me.KryptonRichTextBox1.ReadOnly = True
        Me.KryptonRichTextBox1.Size = New System.Drawing.Size(503, 102)
        Me.KryptonRichTextBox1.TabIndex = 7
        Me.KryptonRichTextBox1.Text = "Service description:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Search_1
        Me.PictureBox1.Location = New System.Drawing.Point(267, 483)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(43, 39)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SaveFileDialog1
        '
        '
        'Main
        '
        Me.AcceptButton = Me.KryptonButton1
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.KryptonButton1
        Me.ClientSize = New System.Drawing.Size(835, 602)
        Me.Controls.Add(Me.KryptonPanel2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximumSize = New System.Drawing.Size(851, 640)
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gartalin Services Manager"
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel1.ResumeLayout(False)
        Me.KryptonPanel1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup2.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.KryptonPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonButton1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLinkLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents KryptonLinkLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KryptonLinkLabel14 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel15 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents KryptonLinkLabel16 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents KryptonManager1 As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents KryptonLinkLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents KryptonPanel2 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents RefreshListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StartServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StopServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AutomaticStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DelayedAutoStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisableStartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents KryptonRichTextBox1 As ComponentFactory.Krypton.Toolkit.KryptonRichTextBox
    Private WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ThemeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CheckForUpdatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents KryptonBorderEdge1 As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents Office2010BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2010SilverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Office2007BlueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007BlackToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Office2007SilverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SparkleOrangeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparklePurpleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SparkleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Office2003ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfessionalSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
