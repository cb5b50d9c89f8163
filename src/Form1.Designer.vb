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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.minnow = New System.Windows.Forms.Button
        Me.closeall = New System.Windows.Forms.Button
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.traymenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ObnovitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UkončitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.kontrol = New System.Windows.Forms.Timer(Me.components)
        Me.controler = New System.Windows.Forms.Timer(Me.components)
        Me.updater = New System.Windows.Forms.Timer(Me.components)
        Me.updater_downloader = New System.Windows.Forms.Timer(Me.components)
        Me.instantupdate = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.minimal = New System.Windows.Forms.PictureBox
        Me.about_label = New System.Windows.Forms.Label
        Me.reportbug_label = New System.Windows.Forms.Label
        Me.opt_panel = New System.Windows.Forms.Panel
        Me.tip_3 = New System.Windows.Forms.Label
        Me.tip_2 = New System.Windows.Forms.Label
        Me.tip_1 = New System.Windows.Forms.Label
        Me.tip_label = New System.Windows.Forms.Label
        Me.reg_status = New System.Windows.Forms.Label
        Me.set_panel = New System.Windows.Forms.Panel
        Me.lng_select = New System.Windows.Forms.ComboBox
        Me.lng_label = New System.Windows.Forms.Label
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.killaero = New System.Windows.Forms.CheckBox
        Me.checkupdate = New System.Windows.Forms.CheckBox
        Me.minimizeonstart = New System.Windows.Forms.CheckBox
        Me.set_pan_label = New System.Windows.Forms.Label
        Me.ovr_status = New System.Windows.Forms.Label
        Me.d3dovr_label = New System.Windows.Forms.Label
        Me.reg_label = New System.Windows.Forms.Label
        Me.status_label = New System.Windows.Forms.Label
        Me.opt_pan_label = New System.Windows.Forms.Label
        Me.dupdt_pict = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.opt_label = New System.Windows.Forms.Label
        Me.set_label = New System.Windows.Forms.Label
        Me.more_label = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.more_pcit = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.weblick_label = New System.Windows.Forms.Label
        Me.opt_clicker = New System.Windows.Forms.PictureBox
        Me.set_clicker = New System.Windows.Forms.PictureBox
        Me.more_panel = New System.Windows.Forms.Panel
        Me.gotoweb_button = New System.Windows.Forms.Button
        Me.dx_updater = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.more_pan_label = New System.Windows.Forms.Label
        Me.more_clicker = New System.Windows.Forms.PictureBox
        Me.logo = New System.Windows.Forms.PictureBox
        Me.traymenu.SuspendLayout()
        CType(Me.minimal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.opt_panel.SuspendLayout()
        Me.set_panel.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dupdt_pict, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.more_pcit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.opt_clicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.set_clicker, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.more_panel.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.more_clicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'minnow
        '
        Me.minnow.Location = New System.Drawing.Point(514, 359)
        Me.minnow.Name = "minnow"
        Me.minnow.Size = New System.Drawing.Size(99, 22)
        Me.minnow.TabIndex = 0
        Me.minnow.Text = "Minimalizovat"
        Me.minnow.UseVisualStyleBackColor = True
        '
        'closeall
        '
        Me.closeall.Location = New System.Drawing.Point(425, 359)
        Me.closeall.Name = "closeall"
        Me.closeall.Size = New System.Drawing.Size(82, 22)
        Me.closeall.TabIndex = 1
        Me.closeall.Text = "Ukončit"
        Me.closeall.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.traymenu
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "D3Dbooster 4"
        '
        'traymenu
        '
        Me.traymenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ObnovitToolStripMenuItem, Me.UkončitToolStripMenuItem})
        Me.traymenu.Name = "traymenu"
        Me.traymenu.Size = New System.Drawing.Size(118, 48)
        '
        'ObnovitToolStripMenuItem
        '
        Me.ObnovitToolStripMenuItem.Name = "ObnovitToolStripMenuItem"
        Me.ObnovitToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ObnovitToolStripMenuItem.Text = "Obnovit"
        '
        'UkončitToolStripMenuItem
        '
        Me.UkončitToolStripMenuItem.Name = "UkončitToolStripMenuItem"
        Me.UkončitToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.UkončitToolStripMenuItem.Text = "Ukončit"
        '
        'kontrol
        '
        Me.kontrol.Interval = 1500
        '
        'controler
        '
        Me.controler.Interval = 1000
        '
        'updater
        '
        Me.updater.Interval = 2000
        '
        'updater_downloader
        '
        Me.updater_downloader.Interval = 300000
        '
        'instantupdate
        '
        Me.instantupdate.Location = New System.Drawing.Point(248, 359)
        Me.instantupdate.Name = "instantupdate"
        Me.instantupdate.Size = New System.Drawing.Size(159, 22)
        Me.instantupdate.TabIndex = 19
        Me.instantupdate.Text = "Aktualizovat na verzi  X.X.X.X"
        Me.instantupdate.UseVisualStyleBackColor = True
        Me.instantupdate.Visible = False
        '
        'minimal
        '
        Me.minimal.BackColor = System.Drawing.Color.Transparent
        Me.minimal.BackgroundImage = My.Resources.Resources.min_in
        Me.minimal.Location = New System.Drawing.Point(580, 0)
        Me.minimal.Name = "minimal"
        Me.minimal.Size = New System.Drawing.Size(42, 17)
        Me.minimal.TabIndex = 20
        Me.minimal.TabStop = False
        '
        'about_label
        '
        Me.about_label.AutoSize = True
        Me.about_label.BackColor = System.Drawing.Color.Transparent
        Me.about_label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.about_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.about_label.ForeColor = System.Drawing.Color.DimGray
        Me.about_label.Location = New System.Drawing.Point(389, 34)
        Me.about_label.Name = "about_label"
        Me.about_label.Size = New System.Drawing.Size(62, 13)
        Me.about_label.TabIndex = 21
        Me.about_label.Text = "O programu"
        '
        'reportbug_label
        '
        Me.reportbug_label.AutoSize = True
        Me.reportbug_label.BackColor = System.Drawing.Color.Transparent
        Me.reportbug_label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.reportbug_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.reportbug_label.ForeColor = System.Drawing.Color.DimGray
        Me.reportbug_label.Location = New System.Drawing.Point(468, 34)
        Me.reportbug_label.Name = "reportbug_label"
        Me.reportbug_label.Size = New System.Drawing.Size(77, 13)
        Me.reportbug_label.TabIndex = 22
        Me.reportbug_label.Text = "Nahlásit chybu"
        '
        'opt_panel
        '
        Me.opt_panel.BackColor = System.Drawing.Color.White
        Me.opt_panel.Controls.Add(Me.tip_3)
        Me.opt_panel.Controls.Add(Me.tip_2)
        Me.opt_panel.Controls.Add(Me.tip_1)
        Me.opt_panel.Controls.Add(Me.tip_label)
        Me.opt_panel.Controls.Add(Me.reg_status)
        Me.opt_panel.Controls.Add(Me.ovr_status)
        Me.opt_panel.Controls.Add(Me.d3dovr_label)
        Me.opt_panel.Controls.Add(Me.reg_label)
        Me.opt_panel.Controls.Add(Me.status_label)
        Me.opt_panel.Controls.Add(Me.opt_pan_label)
        Me.opt_panel.Controls.Add(Me.dupdt_pict)
        Me.opt_panel.Controls.Add(Me.PictureBox1)
        Me.opt_panel.Location = New System.Drawing.Point(202, 66)
        Me.opt_panel.Name = "opt_panel"
        Me.opt_panel.Size = New System.Drawing.Size(405, 287)
        Me.opt_panel.TabIndex = 23
        '
        'tip_3
        '
        Me.tip_3.AutoSize = True
        Me.tip_3.BackColor = System.Drawing.Color.Transparent
        Me.tip_3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tip_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tip_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tip_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tip_3.Location = New System.Drawing.Point(151, 216)
        Me.tip_3.Name = "tip_3"
        Me.tip_3.Size = New System.Drawing.Size(95, 16)
        Me.tip_3.TabIndex = 33
        Me.tip_3.Text = "aktualizovat."
        '
        'tip_2
        '
        Me.tip_2.AutoSize = True
        Me.tip_2.BackColor = System.Drawing.Color.Transparent
        Me.tip_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tip_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tip_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tip_2.Location = New System.Drawing.Point(24, 216)
        Me.tip_2.Name = "tip_2"
        Me.tip_2.Size = New System.Drawing.Size(129, 16)
        Me.tip_2.TabIndex = 32
        Me.tip_2.Text = "je doporučeno jej"
        '
        'tip_1
        '
        Me.tip_1.AutoSize = True
        Me.tip_1.BackColor = System.Drawing.Color.Transparent
        Me.tip_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tip_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tip_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tip_1.Location = New System.Drawing.Point(24, 196)
        Me.tip_1.Name = "tip_1"
        Me.tip_1.Size = New System.Drawing.Size(234, 16)
        Me.tip_1.TabIndex = 31
        Me.tip_1.Text = "Pro vyšší výkon rozhraní DirectX "
        '
        'tip_label
        '
        Me.tip_label.AutoSize = True
        Me.tip_label.BackColor = System.Drawing.Color.Transparent
        Me.tip_label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tip_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.tip_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tip_label.Location = New System.Drawing.Point(1, 169)
        Me.tip_label.Name = "tip_label"
        Me.tip_label.Size = New System.Drawing.Size(38, 20)
        Me.tip_label.TabIndex = 30
        Me.tip_label.Text = "Tip:"
        '
        'reg_status
        '
        Me.reg_status.AutoSize = True
        Me.reg_status.BackColor = System.Drawing.Color.Transparent
        Me.reg_status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.reg_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.reg_status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.reg_status.Location = New System.Drawing.Point(133, 87)
        Me.reg_status.Name = "reg_status"
        Me.reg_status.Size = New System.Drawing.Size(34, 16)
        Me.reg_status.TabIndex = 29
        Me.reg_status.Text = "N/A"
        '
        'set_panel
        '
        Me.set_panel.BackColor = System.Drawing.Color.White
        Me.set_panel.Controls.Add(Me.lng_select)
        Me.set_panel.Controls.Add(Me.lng_label)
        Me.set_panel.Controls.Add(Me.PictureBox6)
        Me.set_panel.Controls.Add(Me.killaero)
        Me.set_panel.Controls.Add(Me.checkupdate)
        Me.set_panel.Controls.Add(Me.minimizeonstart)
        Me.set_panel.Controls.Add(Me.set_pan_label)
        Me.set_panel.Location = New System.Drawing.Point(202, 66)
        Me.set_panel.Name = "set_panel"
        Me.set_panel.Size = New System.Drawing.Size(405, 287)
        Me.set_panel.TabIndex = 32
        Me.set_panel.Visible = False
        '
        'lng_select
        '
        Me.lng_select.FormattingEnabled = True
        Me.lng_select.Items.AddRange(New Object() {"Čeština", "English"})
        Me.lng_select.Location = New System.Drawing.Point(121, 161)
        Me.lng_select.Name = "lng_select"
        Me.lng_select.Size = New System.Drawing.Size(92, 21)
        Me.lng_select.TabIndex = 30
        '
        'lng_label
        '
        Me.lng_label.AutoSize = True
        Me.lng_label.Location = New System.Drawing.Point(24, 164)
        Me.lng_label.Name = "lng_label"
        Me.lng_label.Size = New System.Drawing.Size(90, 13)
        Me.lng_label.TabIndex = 29
        Me.lng_label.Text = "Jazyk/Language:"
        '
        'PictureBox6
        '
        Me.PictureBox6.BackgroundImage = My.Resources.Resources.config_big
        Me.PictureBox6.Location = New System.Drawing.Point(285, 167)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(120, 120)
        Me.PictureBox6.TabIndex = 28
        Me.PictureBox6.TabStop = False
        '
        'killaero
        '
        Me.killaero.AutoSize = True
        Me.killaero.BackColor = System.Drawing.Color.Transparent
        Me.killaero.ForeColor = System.Drawing.Color.Black
        Me.killaero.Location = New System.Drawing.Point(25, 59)
        Me.killaero.Name = "killaero"
        Me.killaero.Size = New System.Drawing.Size(323, 17)
        Me.killaero.TabIndex = 25
        Me.killaero.Text = "Zvýšit výkon systému vypnutím prostředí Aero (experimentální)"
        Me.killaero.UseVisualStyleBackColor = False
        '
        'checkupdate
        '
        Me.checkupdate.AutoSize = True
        Me.checkupdate.BackColor = System.Drawing.Color.Transparent
        Me.checkupdate.ForeColor = System.Drawing.Color.Black
        Me.checkupdate.Location = New System.Drawing.Point(25, 95)
        Me.checkupdate.Name = "checkupdate"
        Me.checkupdate.Size = New System.Drawing.Size(203, 17)
        Me.checkupdate.TabIndex = 26
        Me.checkupdate.Text = "Kontrolovat aktualizace (doporučeno)"
        Me.checkupdate.UseVisualStyleBackColor = False
        '
        'minimizeonstart
        '
        Me.minimizeonstart.AutoSize = True
        Me.minimizeonstart.BackColor = System.Drawing.Color.Transparent
        Me.minimizeonstart.ForeColor = System.Drawing.Color.Black
        Me.minimizeonstart.Location = New System.Drawing.Point(25, 130)
        Me.minimizeonstart.Name = "minimizeonstart"
        Me.minimizeonstart.Size = New System.Drawing.Size(148, 17)
        Me.minimizeonstart.TabIndex = 27
        Me.minimizeonstart.Text = "Minimalizovat při spuštění"
        Me.minimizeonstart.UseVisualStyleBackColor = False
        '
        'set_pan_label
        '
        Me.set_pan_label.AutoSize = True
        Me.set_pan_label.BackColor = System.Drawing.Color.Transparent
        Me.set_pan_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.set_pan_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.set_pan_label.Location = New System.Drawing.Point(3, 13)
        Me.set_pan_label.Name = "set_pan_label"
        Me.set_pan_label.Size = New System.Drawing.Size(101, 24)
        Me.set_pan_label.TabIndex = 24
        Me.set_pan_label.Text = "Nastavení"
        '
        'ovr_status
        '
        Me.ovr_status.AutoSize = True
        Me.ovr_status.BackColor = System.Drawing.Color.Transparent
        Me.ovr_status.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ovr_status.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ovr_status.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.ovr_status.Location = New System.Drawing.Point(133, 112)
        Me.ovr_status.Name = "ovr_status"
        Me.ovr_status.Size = New System.Drawing.Size(34, 16)
        Me.ovr_status.TabIndex = 28
        Me.ovr_status.Text = "N/A"
        '
        'd3dovr_label
        '
        Me.d3dovr_label.AutoSize = True
        Me.d3dovr_label.BackColor = System.Drawing.Color.Transparent
        Me.d3dovr_label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.d3dovr_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.d3dovr_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.d3dovr_label.Location = New System.Drawing.Point(22, 112)
        Me.d3dovr_label.Name = "d3dovr_label"
        Me.d3dovr_label.Size = New System.Drawing.Size(105, 16)
        Me.d3dovr_label.TabIndex = 27
        Me.d3dovr_label.Text = "D3Doverrider:"
        '
        'reg_label
        '
        Me.reg_label.AutoSize = True
        Me.reg_label.BackColor = System.Drawing.Color.Transparent
        Me.reg_label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.reg_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.reg_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.reg_label.Location = New System.Drawing.Point(22, 87)
        Me.reg_label.Name = "reg_label"
        Me.reg_label.Size = New System.Drawing.Size(62, 16)
        Me.reg_label.TabIndex = 26
        Me.reg_label.Text = "Registr:"
        '
        'status_label
        '
        Me.status_label.AutoSize = True
        Me.status_label.BackColor = System.Drawing.Color.Transparent
        Me.status_label.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.status_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.status_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.status_label.Location = New System.Drawing.Point(3, 56)
        Me.status_label.Name = "status_label"
        Me.status_label.Size = New System.Drawing.Size(50, 20)
        Me.status_label.TabIndex = 24
        Me.status_label.Text = "Stav:"
        '
        'opt_pan_label
        '
        Me.opt_pan_label.AutoSize = True
        Me.opt_pan_label.BackColor = System.Drawing.Color.Transparent
        Me.opt_pan_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.opt_pan_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.opt_pan_label.Location = New System.Drawing.Point(3, 13)
        Me.opt_pan_label.Name = "opt_pan_label"
        Me.opt_pan_label.Size = New System.Drawing.Size(287, 24)
        Me.opt_pan_label.TabIndex = 23
        Me.opt_pan_label.Text = "Optimalizace rozhraní DirectX"
        '
        'dupdt_pict
        '
        Me.dupdt_pict.BackColor = System.Drawing.Color.Transparent
        Me.dupdt_pict.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dupdt_pict.Location = New System.Drawing.Point(410, 174)
        Me.dupdt_pict.Name = "dupdt_pict"
        Me.dupdt_pict.Size = New System.Drawing.Size(80, 78)
        Me.dupdt_pict.TabIndex = 22
        Me.dupdt_pict.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.optiddmize_icon
        Me.PictureBox1.Location = New System.Drawing.Point(259, 132)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 155)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
        '
        'opt_label
        '
        Me.opt_label.AutoSize = True
        Me.opt_label.BackColor = System.Drawing.Color.Transparent
        Me.opt_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.opt_label.Location = New System.Drawing.Point(73, 114)
        Me.opt_label.Name = "opt_label"
        Me.opt_label.Size = New System.Drawing.Size(90, 16)
        Me.opt_label.TabIndex = 24
        Me.opt_label.Text = "Optimalizae"
        '
        'set_label
        '
        Me.set_label.AutoSize = True
        Me.set_label.BackColor = System.Drawing.Color.Transparent
        Me.set_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.set_label.Location = New System.Drawing.Point(73, 175)
        Me.set_label.Name = "set_label"
        Me.set_label.Size = New System.Drawing.Size(69, 16)
        Me.set_label.TabIndex = 25
        Me.set_label.Text = "Nastavení"
        '
        'more_label
        '
        Me.more_label.AutoSize = True
        Me.more_label.BackColor = System.Drawing.Color.Transparent
        Me.more_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.more_label.Location = New System.Drawing.Point(74, 242)
        Me.more_label.Name = "more_label"
        Me.more_label.Size = New System.Drawing.Size(35, 16)
        Me.more_label.TabIndex = 26
        Me.more_label.Text = "Více"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.optimize_icon2
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Location = New System.Drawing.Point(38, 168)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox2.TabIndex = 27
        Me.PictureBox2.TabStop = False
        '
        'more_pcit
        '
        Me.more_pcit.BackColor = System.Drawing.Color.Transparent
        Me.more_pcit.BackgroundImage = My.Resources.Resources.mpr
        Me.more_pcit.Location = New System.Drawing.Point(38, 236)
        Me.more_pcit.Name = "more_pcit"
        Me.more_pcit.Size = New System.Drawing.Size(30, 30)
        Me.more_pcit.TabIndex = 28
        Me.more_pcit.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.opt
        Me.PictureBox5.Location = New System.Drawing.Point(38, 108)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(30, 30)
        Me.PictureBox5.TabIndex = 29
        Me.PictureBox5.TabStop = False
        '
        'weblick_label
        '
        Me.weblick_label.AutoSize = True
        Me.weblick_label.BackColor = System.Drawing.Color.Transparent
        Me.weblick_label.Cursor = System.Windows.Forms.Cursors.Hand
        Me.weblick_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.weblick_label.ForeColor = System.Drawing.Color.DimGray
        Me.weblick_label.Location = New System.Drawing.Point(560, 34)
        Me.weblick_label.Name = "weblick_label"
        Me.weblick_label.Size = New System.Drawing.Size(53, 13)
        Me.weblick_label.TabIndex = 30
        Me.weblick_label.Text = "selrevan.cz"
        '
        'opt_clicker
        '
        Me.opt_clicker.BackColor = System.Drawing.Color.Transparent
        Me.opt_clicker.Location = New System.Drawing.Point(33, 103)
        Me.opt_clicker.Name = "opt_clicker"
        Me.opt_clicker.Size = New System.Drawing.Size(142, 39)
        Me.opt_clicker.TabIndex = 33
        Me.opt_clicker.TabStop = False
        '
        'set_clicker
        '
        Me.set_clicker.BackColor = System.Drawing.Color.Transparent
        Me.set_clicker.Location = New System.Drawing.Point(33, 165)
        Me.set_clicker.Name = "set_clicker"
        Me.set_clicker.Size = New System.Drawing.Size(142, 39)
        Me.set_clicker.TabIndex = 34
        Me.set_clicker.TabStop = False
        '
        'more_panel
        '
        Me.more_panel.BackColor = System.Drawing.Color.White
        Me.more_panel.Controls.Add(Me.gotoweb_button)
        Me.more_panel.Controls.Add(Me.dx_updater)
        Me.more_panel.Controls.Add(Me.PictureBox3)
        Me.more_panel.Controls.Add(Me.more_pan_label)
        Me.more_panel.Location = New System.Drawing.Point(202, 66)
        Me.more_panel.Name = "more_panel"
        Me.more_panel.Size = New System.Drawing.Size(405, 287)
        Me.more_panel.TabIndex = 35
        Me.more_panel.Visible = False
        '
        'gotoweb_button
        '
        Me.gotoweb_button.Location = New System.Drawing.Point(21, 94)
        Me.gotoweb_button.Name = "gotoweb_button"
        Me.gotoweb_button.Size = New System.Drawing.Size(197, 24)
        Me.gotoweb_button.TabIndex = 27
        Me.gotoweb_button.Text = "Přejít na webové stránky programu"
        Me.gotoweb_button.UseVisualStyleBackColor = True
        '
        'dx_updater
        '
        Me.dx_updater.Location = New System.Drawing.Point(21, 56)
        Me.dx_updater.Name = "dx_updater"
        Me.dx_updater.Size = New System.Drawing.Size(197, 24)
        Me.dx_updater.TabIndex = 26
        Me.dx_updater.Text = "Provést aktualizaci DirectX rozhraní"
        Me.dx_updater.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.Add_icon_big
        Me.PictureBox3.Location = New System.Drawing.Point(282, 165)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(120, 122)
        Me.PictureBox3.TabIndex = 25
        Me.PictureBox3.TabStop = False
        '
        'more_pan_label
        '
        Me.more_pan_label.AutoSize = True
        Me.more_pan_label.BackColor = System.Drawing.Color.Transparent
        Me.more_pan_label.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.more_pan_label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.more_pan_label.Location = New System.Drawing.Point(3, 13)
        Me.more_pan_label.Name = "more_pan_label"
        Me.more_pan_label.Size = New System.Drawing.Size(52, 24)
        Me.more_pan_label.TabIndex = 24
        Me.more_pan_label.Text = "Více"
        '
        'more_clicker
        '
        Me.more_clicker.BackColor = System.Drawing.Color.Transparent
        Me.more_clicker.Location = New System.Drawing.Point(33, 231)
        Me.more_clicker.Name = "more_clicker"
        Me.more_clicker.Size = New System.Drawing.Size(142, 39)
        Me.more_clicker.TabIndex = 34
        Me.more_clicker.TabStop = False
        '
        'logo
        '
        Me.logo.BackColor = System.Drawing.Color.Transparent
        Me.logo.BackgroundImage = My.Resources.Resources.logo_act
        Me.logo.Location = New System.Drawing.Point(6, 4)
        Me.logo.Name = "logo"
        Me.logo.Size = New System.Drawing.Size(240, 62)
        Me.logo.TabIndex = 36
        Me.logo.TabStop = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(629, 393)
        Me.Controls.Add(Me.weblick_label)
        Me.Controls.Add(Me.opt_panel)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.logo)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.more_pcit)
        Me.Controls.Add(Me.set_panel)
        Me.Controls.Add(Me.opt_label)
        Me.Controls.Add(Me.set_label)
        Me.Controls.Add(Me.more_label)
        Me.Controls.Add(Me.about_label)
        Me.Controls.Add(Me.reportbug_label)
        Me.Controls.Add(Me.minnow)
        Me.Controls.Add(Me.instantupdate)
        Me.Controls.Add(Me.closeall)
        Me.Controls.Add(Me.opt_clicker)
        Me.Controls.Add(Me.set_clicker)
        Me.Controls.Add(Me.more_clicker)
        Me.Controls.Add(Me.minimal)
        Me.Controls.Add(Me.more_panel)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.Opacity = 0.99
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "D3Dbooster 5.1"
        Me.traymenu.ResumeLayout(False)
        CType(Me.minimal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.opt_panel.ResumeLayout(False)
        Me.opt_panel.PerformLayout()
        Me.set_panel.ResumeLayout(False)
        Me.set_panel.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dupdt_pict, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.more_pcit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.opt_clicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.set_clicker, System.ComponentModel.ISupportInitialize).EndInit()
        Me.more_panel.ResumeLayout(False)
        Me.more_panel.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.more_clicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.logo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents minnow As System.Windows.Forms.Button
    Friend WithEvents closeall As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents traymenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ObnovitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UkončitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents kontrol As System.Windows.Forms.Timer
    Friend WithEvents controler As System.Windows.Forms.Timer
    Friend WithEvents updater As System.Windows.Forms.Timer
    Friend WithEvents updater_downloader As System.Windows.Forms.Timer
    Friend WithEvents instantupdate As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents minimal As System.Windows.Forms.PictureBox
    Friend WithEvents about_label As System.Windows.Forms.Label
    Friend WithEvents reportbug_label As System.Windows.Forms.Label
    Friend WithEvents opt_panel As System.Windows.Forms.Panel
    Friend WithEvents status_label As System.Windows.Forms.Label
    Friend WithEvents opt_pan_label As System.Windows.Forms.Label
    Friend WithEvents dupdt_pict As System.Windows.Forms.PictureBox
    Friend WithEvents opt_label As System.Windows.Forms.Label
    Friend WithEvents set_label As System.Windows.Forms.Label
    Friend WithEvents more_label As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents more_pcit As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents weblick_label As System.Windows.Forms.Label
    Friend WithEvents set_panel As System.Windows.Forms.Panel
    Friend WithEvents killaero As System.Windows.Forms.CheckBox
    Friend WithEvents checkupdate As System.Windows.Forms.CheckBox
    Friend WithEvents minimizeonstart As System.Windows.Forms.CheckBox
    Friend WithEvents set_pan_label As System.Windows.Forms.Label
    Friend WithEvents opt_clicker As System.Windows.Forms.PictureBox
    Friend WithEvents set_clicker As System.Windows.Forms.PictureBox
    Friend WithEvents reg_status As System.Windows.Forms.Label
    Friend WithEvents ovr_status As System.Windows.Forms.Label
    Friend WithEvents d3dovr_label As System.Windows.Forms.Label
    Friend WithEvents reg_label As System.Windows.Forms.Label
    Friend WithEvents more_panel As System.Windows.Forms.Panel
    Friend WithEvents more_pan_label As System.Windows.Forms.Label
    Friend WithEvents more_clicker As System.Windows.Forms.PictureBox
    Friend WithEvents tip_3 As System.Windows.Forms.Label
    Friend WithEvents tip_2 As System.Windows.Forms.Label
    Friend WithEvents tip_1 As System.Windows.Forms.Label
    Friend WithEvents tip_label As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents gotoweb_button As System.Windows.Forms.Button
    Friend WithEvents dx_updater As System.Windows.Forms.Button
    Friend WithEvents logo As System.Windows.Forms.PictureBox
    Friend WithEvents lng_select As System.Windows.Forms.ComboBox
    Friend WithEvents lng_label As System.Windows.Forms.Label

End Class
