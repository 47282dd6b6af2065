Partial Class MainForm
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle48 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle49 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.rootLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.headerPanel = New System.Windows.Forms.Panel()
        Me.headerTextPanel = New System.Windows.Forms.Panel()
        Me.subtitleLabel = New System.Windows.Forms.Label()
        Me.titleLabel = New System.Windows.Forms.Label()
        Me.headerAccentPanel = New System.Windows.Forms.Panel()
        Me.contentHostPanel = New System.Windows.Forms.Panel()
        Me.contentLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.toolbarPanel = New System.Windows.Forms.Panel()
        Me.toolbarLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.fileTextBox = New System.Windows.Forms.TextBox()
        Me.browseButton = New System.Windows.Forms.Button()
        Me.startButton = New System.Windows.Forms.Button()
        Me.cancelAnalysisButton = New System.Windows.Forms.Button()
        Me.exportButton = New System.Windows.Forms.Button()
        Me.progressPanel = New System.Windows.Forms.Panel()
        Me.progressLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.detectedLabel = New System.Windows.Forms.Label()
        Me.analysisProgressBar = New System.Windows.Forms.ProgressBar()
        Me.progressLabel = New System.Windows.Forms.Label()
        Me.cardsPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.totalCard = New System.Windows.Forms.Panel()
        Me.totalValueLabel = New System.Windows.Forms.Label()
        Me.totalCaptionLabel = New System.Windows.Forms.Label()
        Me.parsedCard = New System.Windows.Forms.Panel()
        Me.parsedValueLabel = New System.Windows.Forms.Label()
        Me.parsedCaptionLabel = New System.Windows.Forms.Label()
        Me.errorsCard = New System.Windows.Forms.Panel()
        Me.errorsValueLabel = New System.Windows.Forms.Label()
        Me.errorsCaptionLabel = New System.Windows.Forms.Label()
        Me.uniqueIpCard = New System.Windows.Forms.Panel()
        Me.uniqueIpValueLabel = New System.Windows.Forms.Label()
        Me.uniqueIpCaptionLabel = New System.Windows.Forms.Label()
        Me.trafficCard = New System.Windows.Forms.Panel()
        Me.trafficValueLabel = New System.Windows.Forms.Label()
        Me.trafficCaptionLabel = New System.Windows.Forms.Label()
        Me.periodCard = New System.Windows.Forms.Panel()
        Me.periodValueLabel = New System.Windows.Forms.Label()
        Me.periodCaptionLabel = New System.Windows.Forms.Label()
        Me.resultsTabs = New System.Windows.Forms.TabControl()
        Me.summaryTab = New System.Windows.Forms.TabPage()
        Me.summaryGrid = New System.Windows.Forms.DataGridView()
        Me.gridContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.copyCellMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.copyRowMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.copyColumnMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.urlsTab = New System.Windows.Forms.TabPage()
        Me.urlsGrid = New System.Windows.Forms.DataGridView()
        Me.endpointsTab = New System.Windows.Forms.TabPage()
        Me.endpointsGrid = New System.Windows.Forms.DataGridView()
        Me.domainsTab = New System.Windows.Forms.TabPage()
        Me.domainsGrid = New System.Windows.Forms.DataGridView()
        Me.ipsTab = New System.Windows.Forms.TabPage()
        Me.ipsGrid = New System.Windows.Forms.DataGridView()
        Me.statusesTab = New System.Windows.Forms.TabPage()
        Me.statusesGrid = New System.Windows.Forms.DataGridView()
        Me.statusClassesTab = New System.Windows.Forms.TabPage()
        Me.statusClassesGrid = New System.Windows.Forms.DataGridView()
        Me.methodsTab = New System.Windows.Forms.TabPage()
        Me.methodsGrid = New System.Windows.Forms.DataGridView()
        Me.hostsTab = New System.Windows.Forms.TabPage()
        Me.hostsGrid = New System.Windows.Forms.DataGridView()
        Me.userAgentsTab = New System.Windows.Forms.TabPage()
        Me.userAgentsGrid = New System.Windows.Forms.DataGridView()
        Me.agentFamiliesTab = New System.Windows.Forms.TabPage()
        Me.agentFamiliesGrid = New System.Windows.Forms.DataGridView()
        Me.referrersTab = New System.Windows.Forms.TabPage()
        Me.referrersGrid = New System.Windows.Forms.DataGridView()
        Me.daysTab = New System.Windows.Forms.TabPage()
        Me.daysGrid = New System.Windows.Forms.DataGridView()
        Me.hoursTab = New System.Windows.Forms.TabPage()
        Me.hoursGrid = New System.Windows.Forms.DataGridView()
        Me.formatsTab = New System.Windows.Forms.TabPage()
        Me.formatsGrid = New System.Windows.Forms.DataGridView()
        Me.extraFieldsTab = New System.Windows.Forms.TabPage()
        Me.extraFieldsGrid = New System.Windows.Forms.DataGridView()
        Me.errorsTab = New System.Windows.Forms.TabPage()
        Me.errorsGrid = New System.Windows.Forms.DataGridView()
        Me.statusLabel = New System.Windows.Forms.Label()
        Me.analysisWorker = New System.ComponentModel.BackgroundWorker()
        Me.interfaceToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.linksPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.siteLink = New System.Windows.Forms.LinkLabel()
        Me.blogLink = New System.Windows.Forms.LinkLabel()
        Me.androidGamesLink = New System.Windows.Forms.LinkLabel()
        Me.androidAppsLink = New System.Windows.Forms.LinkLabel()
        Me.webServicesLink = New System.Windows.Forms.LinkLabel()
        Me.windowsAppsLink = New System.Windows.Forms.LinkLabel()
        Me.rootLayout.SuspendLayout()
        Me.headerPanel.SuspendLayout()
        Me.headerTextPanel.SuspendLayout()
        Me.contentHostPanel.SuspendLayout()
        Me.contentLayout.SuspendLayout()
        Me.toolbarPanel.SuspendLayout()
        Me.toolbarLayout.SuspendLayout()
        Me.progressPanel.SuspendLayout()
        Me.progressLayout.SuspendLayout()
        Me.cardsPanel.SuspendLayout()
        Me.totalCard.SuspendLayout()
        Me.parsedCard.SuspendLayout()
        Me.errorsCard.SuspendLayout()
        Me.uniqueIpCard.SuspendLayout()
        Me.trafficCard.SuspendLayout()
        Me.periodCard.SuspendLayout()
        Me.resultsTabs.SuspendLayout()
        Me.summaryTab.SuspendLayout()
        CType(Me.summaryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gridContextMenu.SuspendLayout()
        Me.urlsTab.SuspendLayout()
        CType(Me.urlsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.endpointsTab.SuspendLayout()
        CType(Me.endpointsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.domainsTab.SuspendLayout()
        CType(Me.domainsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ipsTab.SuspendLayout()
        CType(Me.ipsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusesTab.SuspendLayout()
        CType(Me.statusesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.statusClassesTab.SuspendLayout()
        CType(Me.statusClassesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.methodsTab.SuspendLayout()
        CType(Me.methodsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hostsTab.SuspendLayout()
        CType(Me.hostsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.userAgentsTab.SuspendLayout()
        CType(Me.userAgentsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.agentFamiliesTab.SuspendLayout()
        CType(Me.agentFamiliesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.referrersTab.SuspendLayout()
        CType(Me.referrersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.daysTab.SuspendLayout()
        CType(Me.daysGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.hoursTab.SuspendLayout()
        CType(Me.hoursGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.formatsTab.SuspendLayout()
        CType(Me.formatsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.extraFieldsTab.SuspendLayout()
        CType(Me.extraFieldsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.errorsTab.SuspendLayout()
        CType(Me.errorsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.linksPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'rootLayout
        '
        Me.rootLayout.ColumnCount = 1
        Me.rootLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.rootLayout.Controls.Add(Me.headerPanel, 0, 0)
        Me.rootLayout.Controls.Add(Me.contentHostPanel, 0, 1)
        Me.rootLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rootLayout.Location = New System.Drawing.Point(0, 0)
        Me.rootLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.rootLayout.Name = "rootLayout"
        Me.rootLayout.RowCount = 2
        Me.rootLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 92.0!))
        Me.rootLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.rootLayout.Size = New System.Drawing.Size(1280, 840)
        Me.rootLayout.TabIndex = 0
        '
        'headerPanel
        '
        Me.headerPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.headerPanel.Controls.Add(Me.linksPanel)
        Me.headerPanel.Controls.Add(Me.headerTextPanel)
        Me.headerPanel.Controls.Add(Me.headerAccentPanel)
        Me.headerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headerPanel.Location = New System.Drawing.Point(0, 0)
        Me.headerPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.headerPanel.Name = "headerPanel"
        Me.headerPanel.Padding = New System.Windows.Forms.Padding(24, 14, 24, 12)
        Me.headerPanel.Size = New System.Drawing.Size(1280, 92)
        Me.headerPanel.TabIndex = 0
        '
        'headerTextPanel
        '
        Me.headerTextPanel.Controls.Add(Me.subtitleLabel)
        Me.headerTextPanel.Controls.Add(Me.titleLabel)
        Me.headerTextPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.headerTextPanel.Location = New System.Drawing.Point(30, 14)
        Me.headerTextPanel.Name = "headerTextPanel"
        Me.headerTextPanel.Padding = New System.Windows.Forms.Padding(18, 0, 0, 0)
        Me.headerTextPanel.Size = New System.Drawing.Size(1226, 66)
        Me.headerTextPanel.TabIndex = 1
        '
        'subtitleLabel
        '
        Me.subtitleLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.subtitleLabel.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.subtitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(226, Byte), Integer))
        Me.subtitleLabel.Location = New System.Drawing.Point(18, 44)
        Me.subtitleLabel.Name = "subtitleLabel"
        Me.subtitleLabel.Size = New System.Drawing.Size(1208, 22)
        Me.subtitleLabel.TabIndex = 1
        Me.subtitleLabel.Text = "Автоопределение структуры • асинхронный анализ • группировки • экспорт в CSV"
        Me.subtitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'titleLabel
        '
        Me.titleLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.titleLabel.Font = New System.Drawing.Font("Segoe UI", 21.0!, System.Drawing.FontStyle.Bold)
        Me.titleLabel.ForeColor = System.Drawing.Color.White
        Me.titleLabel.Location = New System.Drawing.Point(18, 0)
        Me.titleLabel.Name = "titleLabel"
        Me.titleLabel.Size = New System.Drawing.Size(1208, 44)
        Me.titleLabel.TabIndex = 0
        Me.titleLabel.Text = "Apache Log Analyzer"
        Me.titleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'headerAccentPanel
        '
        Me.headerAccentPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(75, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.headerAccentPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.headerAccentPanel.Location = New System.Drawing.Point(24, 14)
        Me.headerAccentPanel.Name = "headerAccentPanel"
        Me.headerAccentPanel.Size = New System.Drawing.Size(6, 66)
        Me.headerAccentPanel.TabIndex = 0
        '
        'contentHostPanel
        '
        Me.contentHostPanel.Controls.Add(Me.contentLayout)
        Me.contentHostPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentHostPanel.Location = New System.Drawing.Point(0, 92)
        Me.contentHostPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.contentHostPanel.Name = "contentHostPanel"
        Me.contentHostPanel.Padding = New System.Windows.Forms.Padding(18, 16, 18, 16)
        Me.contentHostPanel.Size = New System.Drawing.Size(1280, 748)
        Me.contentHostPanel.TabIndex = 1
        '
        'contentLayout
        '
        Me.contentLayout.ColumnCount = 1
        Me.contentLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.contentLayout.Controls.Add(Me.toolbarPanel, 0, 0)
        Me.contentLayout.Controls.Add(Me.progressPanel, 0, 1)
        Me.contentLayout.Controls.Add(Me.cardsPanel, 0, 2)
        Me.contentLayout.Controls.Add(Me.resultsTabs, 0, 3)
        Me.contentLayout.Controls.Add(Me.statusLabel, 0, 4)
        Me.contentLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.contentLayout.Location = New System.Drawing.Point(18, 16)
        Me.contentLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.contentLayout.Name = "contentLayout"
        Me.contentLayout.RowCount = 5
        Me.contentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.contentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.contentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 98.0!))
        Me.contentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.contentLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.contentLayout.Size = New System.Drawing.Size(1244, 716)
        Me.contentLayout.TabIndex = 0
        '
        'toolbarPanel
        '
        Me.toolbarPanel.BackColor = System.Drawing.Color.White
        Me.toolbarPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.toolbarPanel.Controls.Add(Me.toolbarLayout)
        Me.toolbarPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.toolbarPanel.Location = New System.Drawing.Point(0, 0)
        Me.toolbarPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.toolbarPanel.Name = "toolbarPanel"
        Me.toolbarPanel.Padding = New System.Windows.Forms.Padding(14, 12, 14, 12)
        Me.toolbarPanel.Size = New System.Drawing.Size(1244, 70)
        Me.toolbarPanel.TabIndex = 0
        '
        'toolbarLayout
        '
        Me.toolbarLayout.ColumnCount = 5
        Me.toolbarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.toolbarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 183.0!))
        Me.toolbarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 121.0!))
        Me.toolbarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 148.0!))
        Me.toolbarLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142.0!))
        Me.toolbarLayout.Controls.Add(Me.fileTextBox, 0, 0)
        Me.toolbarLayout.Controls.Add(Me.browseButton, 1, 0)
        Me.toolbarLayout.Controls.Add(Me.startButton, 2, 0)
        Me.toolbarLayout.Controls.Add(Me.cancelAnalysisButton, 3, 0)
        Me.toolbarLayout.Controls.Add(Me.exportButton, 4, 0)
        Me.toolbarLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.toolbarLayout.Location = New System.Drawing.Point(14, 12)
        Me.toolbarLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.toolbarLayout.Name = "toolbarLayout"
        Me.toolbarLayout.RowCount = 1
        Me.toolbarLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.toolbarLayout.Size = New System.Drawing.Size(1214, 44)
        Me.toolbarLayout.TabIndex = 0
        '
        'fileTextBox
        '
        Me.fileTextBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.fileTextBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fileTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.fileTextBox.Location = New System.Drawing.Point(0, 6)
        Me.fileTextBox.Margin = New System.Windows.Forms.Padding(0, 6, 10, 6)
        Me.fileTextBox.Name = "fileTextBox"
        Me.fileTextBox.ReadOnly = True
        Me.fileTextBox.Size = New System.Drawing.Size(610, 25)
        Me.fileTextBox.TabIndex = 0
        Me.fileTextBox.Text = "Файлы логов не выбраны"
        '
        'browseButton
        '
        Me.browseButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.browseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.browseButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.browseButton.FlatAppearance.BorderSize = 0
        Me.browseButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.browseButton.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.browseButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(46, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(83, Byte), Integer))
        Me.browseButton.Image = CType(resources.GetObject("browseButton.Image"), System.Drawing.Image)
        Me.browseButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.browseButton.Location = New System.Drawing.Point(625, 2)
        Me.browseButton.Margin = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.browseButton.Name = "browseButton"
        Me.browseButton.Size = New System.Drawing.Size(173, 40)
        Me.browseButton.TabIndex = 1
        Me.browseButton.Text = "Выбрать файлы"
        Me.browseButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.browseButton.UseVisualStyleBackColor = False
        '
        'startButton
        '
        Me.startButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(54, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.startButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.startButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.startButton.FlatAppearance.BorderSize = 0
        Me.startButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.startButton.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.startButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.startButton.Image = CType(resources.GetObject("startButton.Image"), System.Drawing.Image)
        Me.startButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.startButton.Location = New System.Drawing.Point(808, 2)
        Me.startButton.Margin = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.startButton.Name = "startButton"
        Me.startButton.Size = New System.Drawing.Size(111, 40)
        Me.startButton.TabIndex = 2
        Me.startButton.Text = "Анализ"
        Me.startButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.startButton.UseVisualStyleBackColor = False
        '
        'cancelAnalysisButton
        '
        Me.cancelAnalysisButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cancelAnalysisButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cancelAnalysisButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cancelAnalysisButton.Enabled = False
        Me.cancelAnalysisButton.FlatAppearance.BorderSize = 0
        Me.cancelAnalysisButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cancelAnalysisButton.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.cancelAnalysisButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer))
        Me.cancelAnalysisButton.Image = CType(resources.GetObject("cancelAnalysisButton.Image"), System.Drawing.Image)
        Me.cancelAnalysisButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cancelAnalysisButton.Location = New System.Drawing.Point(929, 2)
        Me.cancelAnalysisButton.Margin = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.cancelAnalysisButton.Name = "cancelAnalysisButton"
        Me.cancelAnalysisButton.Size = New System.Drawing.Size(138, 40)
        Me.cancelAnalysisButton.TabIndex = 3
        Me.cancelAnalysisButton.Text = "Остановить"
        Me.cancelAnalysisButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cancelAnalysisButton.UseVisualStyleBackColor = False
        '
        'exportButton
        '
        Me.exportButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.exportButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.exportButton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.exportButton.Enabled = False
        Me.exportButton.FlatAppearance.BorderSize = 0
        Me.exportButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.exportButton.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.exportButton.ForeColor = System.Drawing.Color.FromArgb(CType(CType(37, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.exportButton.Image = CType(resources.GetObject("exportButton.Image"), System.Drawing.Image)
        Me.exportButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.exportButton.Location = New System.Drawing.Point(1077, 2)
        Me.exportButton.Margin = New System.Windows.Forms.Padding(5, 2, 5, 2)
        Me.exportButton.Name = "exportButton"
        Me.exportButton.Size = New System.Drawing.Size(132, 40)
        Me.exportButton.TabIndex = 4
        Me.exportButton.Text = "Экспорт CSV"
        Me.exportButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.exportButton.UseVisualStyleBackColor = False
        '
        'progressPanel
        '
        Me.progressPanel.BackColor = System.Drawing.Color.White
        Me.progressPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.progressPanel.Controls.Add(Me.progressLayout)
        Me.progressPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progressPanel.Location = New System.Drawing.Point(0, 80)
        Me.progressPanel.Margin = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.progressPanel.Name = "progressPanel"
        Me.progressPanel.Padding = New System.Windows.Forms.Padding(14, 8, 14, 8)
        Me.progressPanel.Size = New System.Drawing.Size(1244, 48)
        Me.progressPanel.TabIndex = 1
        '
        'progressLayout
        '
        Me.progressLayout.ColumnCount = 3
        Me.progressLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 371.0!))
        Me.progressLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.progressLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 398.0!))
        Me.progressLayout.Controls.Add(Me.detectedLabel, 0, 0)
        Me.progressLayout.Controls.Add(Me.analysisProgressBar, 1, 0)
        Me.progressLayout.Controls.Add(Me.progressLabel, 2, 0)
        Me.progressLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progressLayout.Location = New System.Drawing.Point(14, 8)
        Me.progressLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.progressLayout.Name = "progressLayout"
        Me.progressLayout.RowCount = 1
        Me.progressLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.progressLayout.Size = New System.Drawing.Size(1214, 30)
        Me.progressLayout.TabIndex = 0
        '
        'detectedLabel
        '
        Me.detectedLabel.AutoEllipsis = True
        Me.detectedLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.detectedLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.detectedLabel.Location = New System.Drawing.Point(3, 0)
        Me.detectedLabel.Name = "detectedLabel"
        Me.detectedLabel.Size = New System.Drawing.Size(365, 30)
        Me.detectedLabel.TabIndex = 0
        Me.detectedLabel.Text = "Формат: будет определён автоматически"
        Me.detectedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'analysisProgressBar
        '
        Me.analysisProgressBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.analysisProgressBar.Location = New System.Drawing.Point(383, 8)
        Me.analysisProgressBar.Margin = New System.Windows.Forms.Padding(12, 8, 12, 8)
        Me.analysisProgressBar.Name = "analysisProgressBar"
        Me.analysisProgressBar.Size = New System.Drawing.Size(421, 14)
        Me.analysisProgressBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.analysisProgressBar.TabIndex = 1
        '
        'progressLabel
        '
        Me.progressLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.progressLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.progressLabel.Location = New System.Drawing.Point(819, 0)
        Me.progressLabel.Name = "progressLabel"
        Me.progressLabel.Size = New System.Drawing.Size(392, 30)
        Me.progressLabel.TabIndex = 2
        Me.progressLabel.Text = "0%"
        Me.progressLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cardsPanel
        '
        Me.cardsPanel.BackColor = System.Drawing.Color.Transparent
        Me.cardsPanel.ColumnCount = 6
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0519!))
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0519!))
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0519!))
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0519!))
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.436!))
        Me.cardsPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 23.3564!))
        Me.cardsPanel.Controls.Add(Me.totalCard, 0, 0)
        Me.cardsPanel.Controls.Add(Me.parsedCard, 1, 0)
        Me.cardsPanel.Controls.Add(Me.errorsCard, 2, 0)
        Me.cardsPanel.Controls.Add(Me.uniqueIpCard, 3, 0)
        Me.cardsPanel.Controls.Add(Me.trafficCard, 4, 0)
        Me.cardsPanel.Controls.Add(Me.periodCard, 5, 0)
        Me.cardsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cardsPanel.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.cardsPanel.Location = New System.Drawing.Point(0, 128)
        Me.cardsPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.cardsPanel.Name = "cardsPanel"
        Me.cardsPanel.Padding = New System.Windows.Forms.Padding(0, 10, 0, 6)
        Me.cardsPanel.RowCount = 1
        Me.cardsPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.cardsPanel.Size = New System.Drawing.Size(1244, 98)
        Me.cardsPanel.TabIndex = 2
        '
        'totalCard
        '
        Me.totalCard.BackColor = System.Drawing.Color.White
        Me.totalCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.totalCard.Controls.Add(Me.totalValueLabel)
        Me.totalCard.Controls.Add(Me.totalCaptionLabel)
        Me.totalCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.totalCard.Location = New System.Drawing.Point(0, 10)
        Me.totalCard.Margin = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.totalCard.Name = "totalCard"
        Me.totalCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.totalCard.Size = New System.Drawing.Size(175, 82)
        Me.totalCard.TabIndex = 0
        '
        'totalValueLabel
        '
        Me.totalValueLabel.AutoEllipsis = True
        Me.totalValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.totalValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.totalValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.totalValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.totalValueLabel.Name = "totalValueLabel"
        Me.totalValueLabel.Size = New System.Drawing.Size(143, 36)
        Me.totalValueLabel.TabIndex = 1
        Me.totalValueLabel.Text = "—"
        Me.totalValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'totalCaptionLabel
        '
        Me.totalCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.totalCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.totalCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.totalCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.totalCaptionLabel.Name = "totalCaptionLabel"
        Me.totalCaptionLabel.Size = New System.Drawing.Size(143, 22)
        Me.totalCaptionLabel.TabIndex = 0
        Me.totalCaptionLabel.Text = "Всего строк"
        '
        'parsedCard
        '
        Me.parsedCard.BackColor = System.Drawing.Color.White
        Me.parsedCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.parsedCard.Controls.Add(Me.parsedValueLabel)
        Me.parsedCard.Controls.Add(Me.parsedCaptionLabel)
        Me.parsedCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.parsedCard.Location = New System.Drawing.Point(187, 10)
        Me.parsedCard.Margin = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.parsedCard.Name = "parsedCard"
        Me.parsedCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.parsedCard.Size = New System.Drawing.Size(175, 82)
        Me.parsedCard.TabIndex = 1
        '
        'parsedValueLabel
        '
        Me.parsedValueLabel.AutoEllipsis = True
        Me.parsedValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.parsedValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.parsedValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.parsedValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.parsedValueLabel.Name = "parsedValueLabel"
        Me.parsedValueLabel.Size = New System.Drawing.Size(143, 36)
        Me.parsedValueLabel.TabIndex = 1
        Me.parsedValueLabel.Text = "—"
        Me.parsedValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'parsedCaptionLabel
        '
        Me.parsedCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.parsedCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.parsedCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.parsedCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.parsedCaptionLabel.Name = "parsedCaptionLabel"
        Me.parsedCaptionLabel.Size = New System.Drawing.Size(143, 22)
        Me.parsedCaptionLabel.TabIndex = 0
        Me.parsedCaptionLabel.Text = "Разобрано"
        '
        'errorsCard
        '
        Me.errorsCard.BackColor = System.Drawing.Color.White
        Me.errorsCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.errorsCard.Controls.Add(Me.errorsValueLabel)
        Me.errorsCard.Controls.Add(Me.errorsCaptionLabel)
        Me.errorsCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.errorsCard.Location = New System.Drawing.Point(374, 10)
        Me.errorsCard.Margin = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.errorsCard.Name = "errorsCard"
        Me.errorsCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.errorsCard.Size = New System.Drawing.Size(175, 82)
        Me.errorsCard.TabIndex = 2
        '
        'errorsValueLabel
        '
        Me.errorsValueLabel.AutoEllipsis = True
        Me.errorsValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.errorsValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.errorsValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.errorsValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.errorsValueLabel.Name = "errorsValueLabel"
        Me.errorsValueLabel.Size = New System.Drawing.Size(143, 36)
        Me.errorsValueLabel.TabIndex = 1
        Me.errorsValueLabel.Text = "—"
        Me.errorsValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'errorsCaptionLabel
        '
        Me.errorsCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.errorsCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.errorsCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.errorsCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.errorsCaptionLabel.Name = "errorsCaptionLabel"
        Me.errorsCaptionLabel.Size = New System.Drawing.Size(143, 22)
        Me.errorsCaptionLabel.TabIndex = 0
        Me.errorsCaptionLabel.Text = "Ошибки"
        '
        'uniqueIpCard
        '
        Me.uniqueIpCard.BackColor = System.Drawing.Color.White
        Me.uniqueIpCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.uniqueIpCard.Controls.Add(Me.uniqueIpValueLabel)
        Me.uniqueIpCard.Controls.Add(Me.uniqueIpCaptionLabel)
        Me.uniqueIpCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uniqueIpCard.Location = New System.Drawing.Point(561, 10)
        Me.uniqueIpCard.Margin = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.uniqueIpCard.Name = "uniqueIpCard"
        Me.uniqueIpCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.uniqueIpCard.Size = New System.Drawing.Size(175, 82)
        Me.uniqueIpCard.TabIndex = 3
        '
        'uniqueIpValueLabel
        '
        Me.uniqueIpValueLabel.AutoEllipsis = True
        Me.uniqueIpValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uniqueIpValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.uniqueIpValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.uniqueIpValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.uniqueIpValueLabel.Name = "uniqueIpValueLabel"
        Me.uniqueIpValueLabel.Size = New System.Drawing.Size(143, 36)
        Me.uniqueIpValueLabel.TabIndex = 1
        Me.uniqueIpValueLabel.Text = "—"
        Me.uniqueIpValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'uniqueIpCaptionLabel
        '
        Me.uniqueIpCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uniqueIpCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.uniqueIpCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.uniqueIpCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.uniqueIpCaptionLabel.Name = "uniqueIpCaptionLabel"
        Me.uniqueIpCaptionLabel.Size = New System.Drawing.Size(143, 22)
        Me.uniqueIpCaptionLabel.TabIndex = 0
        Me.uniqueIpCaptionLabel.Text = "Уникальные IP"
        '
        'trafficCard
        '
        Me.trafficCard.BackColor = System.Drawing.Color.White
        Me.trafficCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.trafficCard.Controls.Add(Me.trafficValueLabel)
        Me.trafficCard.Controls.Add(Me.trafficCaptionLabel)
        Me.trafficCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trafficCard.Location = New System.Drawing.Point(748, 10)
        Me.trafficCard.Margin = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.trafficCard.Name = "trafficCard"
        Me.trafficCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.trafficCard.Size = New System.Drawing.Size(192, 82)
        Me.trafficCard.TabIndex = 4
        '
        'trafficValueLabel
        '
        Me.trafficValueLabel.AutoEllipsis = True
        Me.trafficValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trafficValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.trafficValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.trafficValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.trafficValueLabel.Name = "trafficValueLabel"
        Me.trafficValueLabel.Size = New System.Drawing.Size(160, 36)
        Me.trafficValueLabel.TabIndex = 1
        Me.trafficValueLabel.Text = "—"
        Me.trafficValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'trafficCaptionLabel
        '
        Me.trafficCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.trafficCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.trafficCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.trafficCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.trafficCaptionLabel.Name = "trafficCaptionLabel"
        Me.trafficCaptionLabel.Size = New System.Drawing.Size(160, 22)
        Me.trafficCaptionLabel.TabIndex = 0
        Me.trafficCaptionLabel.Text = "Отдано данных"
        '
        'periodCard
        '
        Me.periodCard.BackColor = System.Drawing.Color.White
        Me.periodCard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.periodCard.Controls.Add(Me.periodValueLabel)
        Me.periodCard.Controls.Add(Me.periodCaptionLabel)
        Me.periodCard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.periodCard.Location = New System.Drawing.Point(952, 10)
        Me.periodCard.Margin = New System.Windows.Forms.Padding(0)
        Me.periodCard.Name = "periodCard"
        Me.periodCard.Padding = New System.Windows.Forms.Padding(15, 12, 15, 10)
        Me.periodCard.Size = New System.Drawing.Size(292, 82)
        Me.periodCard.TabIndex = 5
        '
        'periodValueLabel
        '
        Me.periodValueLabel.AutoEllipsis = True
        Me.periodValueLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.periodValueLabel.Font = New System.Drawing.Font("Segoe UI", 16.0!, System.Drawing.FontStyle.Bold)
        Me.periodValueLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(42, Byte), Integer), CType(CType(62, Byte), Integer))
        Me.periodValueLabel.Location = New System.Drawing.Point(15, 34)
        Me.periodValueLabel.Name = "periodValueLabel"
        Me.periodValueLabel.Size = New System.Drawing.Size(260, 36)
        Me.periodValueLabel.TabIndex = 1
        Me.periodValueLabel.Text = "—"
        Me.periodValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'periodCaptionLabel
        '
        Me.periodCaptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.periodCaptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.periodCaptionLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.periodCaptionLabel.Location = New System.Drawing.Point(15, 12)
        Me.periodCaptionLabel.Name = "periodCaptionLabel"
        Me.periodCaptionLabel.Size = New System.Drawing.Size(260, 22)
        Me.periodCaptionLabel.TabIndex = 0
        Me.periodCaptionLabel.Text = "Период"
        '
        'resultsTabs
        '
        Me.resultsTabs.Controls.Add(Me.summaryTab)
        Me.resultsTabs.Controls.Add(Me.urlsTab)
        Me.resultsTabs.Controls.Add(Me.endpointsTab)
        Me.resultsTabs.Controls.Add(Me.domainsTab)
        Me.resultsTabs.Controls.Add(Me.ipsTab)
        Me.resultsTabs.Controls.Add(Me.statusesTab)
        Me.resultsTabs.Controls.Add(Me.statusClassesTab)
        Me.resultsTabs.Controls.Add(Me.methodsTab)
        Me.resultsTabs.Controls.Add(Me.hostsTab)
        Me.resultsTabs.Controls.Add(Me.userAgentsTab)
        Me.resultsTabs.Controls.Add(Me.agentFamiliesTab)
        Me.resultsTabs.Controls.Add(Me.referrersTab)
        Me.resultsTabs.Controls.Add(Me.daysTab)
        Me.resultsTabs.Controls.Add(Me.hoursTab)
        Me.resultsTabs.Controls.Add(Me.formatsTab)
        Me.resultsTabs.Controls.Add(Me.extraFieldsTab)
        Me.resultsTabs.Controls.Add(Me.errorsTab)
        Me.resultsTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.resultsTabs.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.resultsTabs.Location = New System.Drawing.Point(0, 232)
        Me.resultsTabs.Margin = New System.Windows.Forms.Padding(0, 6, 0, 0)
        Me.resultsTabs.Name = "resultsTabs"
        Me.resultsTabs.Padding = New System.Drawing.Point(18, 7)
        Me.resultsTabs.SelectedIndex = 0
        Me.resultsTabs.Size = New System.Drawing.Size(1244, 454)
        Me.resultsTabs.TabIndex = 3
        '
        'summaryTab
        '
        Me.summaryTab.BackColor = System.Drawing.Color.White
        Me.summaryTab.Controls.Add(Me.summaryGrid)
        Me.summaryTab.Location = New System.Drawing.Point(4, 34)
        Me.summaryTab.Name = "summaryTab"
        Me.summaryTab.Padding = New System.Windows.Forms.Padding(1)
        Me.summaryTab.Size = New System.Drawing.Size(1236, 416)
        Me.summaryTab.TabIndex = 0
        Me.summaryTab.Text = "Сводка"
        '
        'summaryGrid
        '
        Me.summaryGrid.AllowUserToAddRows = False
        Me.summaryGrid.AllowUserToDeleteRows = False
        Me.summaryGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle1.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.summaryGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.summaryGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.summaryGrid.BackgroundColor = System.Drawing.Color.White
        Me.summaryGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.summaryGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.summaryGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.summaryGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.summaryGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.summaryGrid.ColumnHeadersHeight = 42
        Me.summaryGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.summaryGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle3.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.summaryGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.summaryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.summaryGrid.EnableHeadersVisualStyles = False
        Me.summaryGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.summaryGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.summaryGrid.Location = New System.Drawing.Point(1, 1)
        Me.summaryGrid.MultiSelect = False
        Me.summaryGrid.Name = "summaryGrid"
        Me.summaryGrid.ReadOnly = True
        Me.summaryGrid.RowHeadersVisible = False
        Me.summaryGrid.RowTemplate.Height = 34
        Me.summaryGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.summaryGrid.Size = New System.Drawing.Size(1234, 414)
        Me.summaryGrid.TabIndex = 0
        '
        'gridContextMenu
        '
        Me.gridContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.copyCellMenuItem, Me.copyRowMenuItem, Me.copyColumnMenuItem})
        Me.gridContextMenu.Name = "gridContextMenu"
        Me.gridContextMenu.Size = New System.Drawing.Size(236, 70)
        '
        'copyCellMenuItem
        '
        Me.copyCellMenuItem.Name = "copyCellMenuItem"
        Me.copyCellMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.copyCellMenuItem.Text = "Копировать значение ячейки"
        '
        'copyRowMenuItem
        '
        Me.copyRowMenuItem.Name = "copyRowMenuItem"
        Me.copyRowMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.copyRowMenuItem.Text = "Копировать всю строку"
        '
        'copyColumnMenuItem
        '
        Me.copyColumnMenuItem.Name = "copyColumnMenuItem"
        Me.copyColumnMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.copyColumnMenuItem.Text = "Копировать весь столбец"
        '
        'urlsTab
        '
        Me.urlsTab.BackColor = System.Drawing.Color.White
        Me.urlsTab.Controls.Add(Me.urlsGrid)
        Me.urlsTab.Location = New System.Drawing.Point(4, 34)
        Me.urlsTab.Name = "urlsTab"
        Me.urlsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.urlsTab.Size = New System.Drawing.Size(1236, 416)
        Me.urlsTab.TabIndex = 1
        Me.urlsTab.Text = "Полные URL"
        '
        'urlsGrid
        '
        Me.urlsGrid.AllowUserToAddRows = False
        Me.urlsGrid.AllowUserToDeleteRows = False
        Me.urlsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.urlsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.urlsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.urlsGrid.BackgroundColor = System.Drawing.Color.White
        Me.urlsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.urlsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.urlsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.urlsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.urlsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.urlsGrid.ColumnHeadersHeight = 42
        Me.urlsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.urlsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.urlsGrid.DefaultCellStyle = DataGridViewCellStyle6
        Me.urlsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.urlsGrid.EnableHeadersVisualStyles = False
        Me.urlsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.urlsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.urlsGrid.Location = New System.Drawing.Point(1, 1)
        Me.urlsGrid.MultiSelect = False
        Me.urlsGrid.Name = "urlsGrid"
        Me.urlsGrid.ReadOnly = True
        Me.urlsGrid.RowHeadersVisible = False
        Me.urlsGrid.RowTemplate.Height = 34
        Me.urlsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.urlsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.urlsGrid.TabIndex = 0
        '
        'endpointsTab
        '
        Me.endpointsTab.BackColor = System.Drawing.Color.White
        Me.endpointsTab.Controls.Add(Me.endpointsGrid)
        Me.endpointsTab.Location = New System.Drawing.Point(4, 34)
        Me.endpointsTab.Name = "endpointsTab"
        Me.endpointsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.endpointsTab.Size = New System.Drawing.Size(1236, 416)
        Me.endpointsTab.TabIndex = 2
        Me.endpointsTab.Text = "Разделы сайта"
        '
        'endpointsGrid
        '
        Me.endpointsGrid.AllowUserToAddRows = False
        Me.endpointsGrid.AllowUserToDeleteRows = False
        Me.endpointsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle7.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.endpointsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.endpointsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.endpointsGrid.BackgroundColor = System.Drawing.Color.White
        Me.endpointsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.endpointsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.endpointsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.endpointsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle8.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.endpointsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.endpointsGrid.ColumnHeadersHeight = 42
        Me.endpointsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.endpointsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle9.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.endpointsGrid.DefaultCellStyle = DataGridViewCellStyle9
        Me.endpointsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.endpointsGrid.EnableHeadersVisualStyles = False
        Me.endpointsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.endpointsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.endpointsGrid.Location = New System.Drawing.Point(1, 1)
        Me.endpointsGrid.MultiSelect = False
        Me.endpointsGrid.Name = "endpointsGrid"
        Me.endpointsGrid.ReadOnly = True
        Me.endpointsGrid.RowHeadersVisible = False
        Me.endpointsGrid.RowTemplate.Height = 34
        Me.endpointsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.endpointsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.endpointsGrid.TabIndex = 0
        '
        'domainsTab
        '
        Me.domainsTab.BackColor = System.Drawing.Color.White
        Me.domainsTab.Controls.Add(Me.domainsGrid)
        Me.domainsTab.Location = New System.Drawing.Point(4, 34)
        Me.domainsTab.Name = "domainsTab"
        Me.domainsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.domainsTab.Size = New System.Drawing.Size(1236, 416)
        Me.domainsTab.TabIndex = 3
        Me.domainsTab.Text = "Целевые домены"
        '
        'domainsGrid
        '
        Me.domainsGrid.AllowUserToAddRows = False
        Me.domainsGrid.AllowUserToDeleteRows = False
        Me.domainsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle10.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.domainsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.domainsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.domainsGrid.BackgroundColor = System.Drawing.Color.White
        Me.domainsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.domainsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.domainsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.domainsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle11.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.domainsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.domainsGrid.ColumnHeadersHeight = 42
        Me.domainsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.domainsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.domainsGrid.DefaultCellStyle = DataGridViewCellStyle12
        Me.domainsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.domainsGrid.EnableHeadersVisualStyles = False
        Me.domainsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.domainsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.domainsGrid.Location = New System.Drawing.Point(1, 1)
        Me.domainsGrid.MultiSelect = False
        Me.domainsGrid.Name = "domainsGrid"
        Me.domainsGrid.ReadOnly = True
        Me.domainsGrid.RowHeadersVisible = False
        Me.domainsGrid.RowTemplate.Height = 34
        Me.domainsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.domainsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.domainsGrid.TabIndex = 0
        '
        'ipsTab
        '
        Me.ipsTab.BackColor = System.Drawing.Color.White
        Me.ipsTab.Controls.Add(Me.ipsGrid)
        Me.ipsTab.Location = New System.Drawing.Point(4, 34)
        Me.ipsTab.Name = "ipsTab"
        Me.ipsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.ipsTab.Size = New System.Drawing.Size(1236, 416)
        Me.ipsTab.TabIndex = 4
        Me.ipsTab.Text = "IP-адреса"
        '
        'ipsGrid
        '
        Me.ipsGrid.AllowUserToAddRows = False
        Me.ipsGrid.AllowUserToDeleteRows = False
        Me.ipsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle13.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.ipsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.ipsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ipsGrid.BackgroundColor = System.Drawing.Color.White
        Me.ipsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ipsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.ipsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.ipsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle14.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.ipsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.ipsGrid.ColumnHeadersHeight = 42
        Me.ipsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ipsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle15.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ipsGrid.DefaultCellStyle = DataGridViewCellStyle15
        Me.ipsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ipsGrid.EnableHeadersVisualStyles = False
        Me.ipsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.ipsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ipsGrid.Location = New System.Drawing.Point(1, 1)
        Me.ipsGrid.MultiSelect = False
        Me.ipsGrid.Name = "ipsGrid"
        Me.ipsGrid.ReadOnly = True
        Me.ipsGrid.RowHeadersVisible = False
        Me.ipsGrid.RowTemplate.Height = 34
        Me.ipsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.ipsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.ipsGrid.TabIndex = 0
        '
        'statusesTab
        '
        Me.statusesTab.BackColor = System.Drawing.Color.White
        Me.statusesTab.Controls.Add(Me.statusesGrid)
        Me.statusesTab.Location = New System.Drawing.Point(4, 34)
        Me.statusesTab.Name = "statusesTab"
        Me.statusesTab.Padding = New System.Windows.Forms.Padding(1)
        Me.statusesTab.Size = New System.Drawing.Size(1236, 416)
        Me.statusesTab.TabIndex = 5
        Me.statusesTab.Text = "HTTP-статусы"
        '
        'statusesGrid
        '
        Me.statusesGrid.AllowUserToAddRows = False
        Me.statusesGrid.AllowUserToDeleteRows = False
        Me.statusesGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle16.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.statusesGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle16
        Me.statusesGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.statusesGrid.BackgroundColor = System.Drawing.Color.White
        Me.statusesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.statusesGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.statusesGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.statusesGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.statusesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.statusesGrid.ColumnHeadersHeight = 42
        Me.statusesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.statusesGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle18.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.statusesGrid.DefaultCellStyle = DataGridViewCellStyle18
        Me.statusesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.statusesGrid.EnableHeadersVisualStyles = False
        Me.statusesGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.statusesGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.statusesGrid.Location = New System.Drawing.Point(1, 1)
        Me.statusesGrid.MultiSelect = False
        Me.statusesGrid.Name = "statusesGrid"
        Me.statusesGrid.ReadOnly = True
        Me.statusesGrid.RowHeadersVisible = False
        Me.statusesGrid.RowTemplate.Height = 34
        Me.statusesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.statusesGrid.Size = New System.Drawing.Size(1234, 414)
        Me.statusesGrid.TabIndex = 0
        '
        'statusClassesTab
        '
        Me.statusClassesTab.BackColor = System.Drawing.Color.White
        Me.statusClassesTab.Controls.Add(Me.statusClassesGrid)
        Me.statusClassesTab.Location = New System.Drawing.Point(4, 34)
        Me.statusClassesTab.Name = "statusClassesTab"
        Me.statusClassesTab.Padding = New System.Windows.Forms.Padding(1)
        Me.statusClassesTab.Size = New System.Drawing.Size(1236, 416)
        Me.statusClassesTab.TabIndex = 6
        Me.statusClassesTab.Text = "Классы статусов"
        '
        'statusClassesGrid
        '
        Me.statusClassesGrid.AllowUserToAddRows = False
        Me.statusClassesGrid.AllowUserToDeleteRows = False
        Me.statusClassesGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle19.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.statusClassesGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.statusClassesGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.statusClassesGrid.BackgroundColor = System.Drawing.Color.White
        Me.statusClassesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.statusClassesGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.statusClassesGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.statusClassesGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.statusClassesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.statusClassesGrid.ColumnHeadersHeight = 42
        Me.statusClassesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.statusClassesGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle21.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.statusClassesGrid.DefaultCellStyle = DataGridViewCellStyle21
        Me.statusClassesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.statusClassesGrid.EnableHeadersVisualStyles = False
        Me.statusClassesGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.statusClassesGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.statusClassesGrid.Location = New System.Drawing.Point(1, 1)
        Me.statusClassesGrid.MultiSelect = False
        Me.statusClassesGrid.Name = "statusClassesGrid"
        Me.statusClassesGrid.ReadOnly = True
        Me.statusClassesGrid.RowHeadersVisible = False
        Me.statusClassesGrid.RowTemplate.Height = 34
        Me.statusClassesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.statusClassesGrid.Size = New System.Drawing.Size(1234, 414)
        Me.statusClassesGrid.TabIndex = 0
        '
        'methodsTab
        '
        Me.methodsTab.BackColor = System.Drawing.Color.White
        Me.methodsTab.Controls.Add(Me.methodsGrid)
        Me.methodsTab.Location = New System.Drawing.Point(4, 34)
        Me.methodsTab.Name = "methodsTab"
        Me.methodsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.methodsTab.Size = New System.Drawing.Size(1236, 416)
        Me.methodsTab.TabIndex = 7
        Me.methodsTab.Text = "Методы"
        '
        'methodsGrid
        '
        Me.methodsGrid.AllowUserToAddRows = False
        Me.methodsGrid.AllowUserToDeleteRows = False
        Me.methodsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.methodsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.methodsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.methodsGrid.BackgroundColor = System.Drawing.Color.White
        Me.methodsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.methodsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.methodsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.methodsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle23.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.methodsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle23
        Me.methodsGrid.ColumnHeadersHeight = 42
        Me.methodsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.methodsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle24.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.methodsGrid.DefaultCellStyle = DataGridViewCellStyle24
        Me.methodsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.methodsGrid.EnableHeadersVisualStyles = False
        Me.methodsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.methodsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.methodsGrid.Location = New System.Drawing.Point(1, 1)
        Me.methodsGrid.MultiSelect = False
        Me.methodsGrid.Name = "methodsGrid"
        Me.methodsGrid.ReadOnly = True
        Me.methodsGrid.RowHeadersVisible = False
        Me.methodsGrid.RowTemplate.Height = 34
        Me.methodsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.methodsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.methodsGrid.TabIndex = 0
        '
        'hostsTab
        '
        Me.hostsTab.BackColor = System.Drawing.Color.White
        Me.hostsTab.Controls.Add(Me.hostsGrid)
        Me.hostsTab.Location = New System.Drawing.Point(4, 34)
        Me.hostsTab.Name = "hostsTab"
        Me.hostsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.hostsTab.Size = New System.Drawing.Size(1236, 416)
        Me.hostsTab.TabIndex = 8
        Me.hostsTab.Text = "Хосты"
        '
        'hostsGrid
        '
        Me.hostsGrid.AllowUserToAddRows = False
        Me.hostsGrid.AllowUserToDeleteRows = False
        Me.hostsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle25.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.hostsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle25
        Me.hostsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.hostsGrid.BackgroundColor = System.Drawing.Color.White
        Me.hostsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.hostsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.hostsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.hostsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle26.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle26.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle26.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle26.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.hostsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle26
        Me.hostsGrid.ColumnHeadersHeight = 42
        Me.hostsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.hostsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle27.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle27.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle27.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle27.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hostsGrid.DefaultCellStyle = DataGridViewCellStyle27
        Me.hostsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hostsGrid.EnableHeadersVisualStyles = False
        Me.hostsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.hostsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.hostsGrid.Location = New System.Drawing.Point(1, 1)
        Me.hostsGrid.MultiSelect = False
        Me.hostsGrid.Name = "hostsGrid"
        Me.hostsGrid.ReadOnly = True
        Me.hostsGrid.RowHeadersVisible = False
        Me.hostsGrid.RowTemplate.Height = 34
        Me.hostsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.hostsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.hostsGrid.TabIndex = 0
        '
        'userAgentsTab
        '
        Me.userAgentsTab.BackColor = System.Drawing.Color.White
        Me.userAgentsTab.Controls.Add(Me.userAgentsGrid)
        Me.userAgentsTab.Location = New System.Drawing.Point(4, 34)
        Me.userAgentsTab.Name = "userAgentsTab"
        Me.userAgentsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.userAgentsTab.Size = New System.Drawing.Size(1236, 416)
        Me.userAgentsTab.TabIndex = 9
        Me.userAgentsTab.Text = "User-Agent"
        '
        'userAgentsGrid
        '
        Me.userAgentsGrid.AllowUserToAddRows = False
        Me.userAgentsGrid.AllowUserToDeleteRows = False
        Me.userAgentsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle28.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.userAgentsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.userAgentsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.userAgentsGrid.BackgroundColor = System.Drawing.Color.White
        Me.userAgentsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.userAgentsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.userAgentsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.userAgentsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle29.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle29.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle29.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.userAgentsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.userAgentsGrid.ColumnHeadersHeight = 42
        Me.userAgentsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.userAgentsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle30.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.userAgentsGrid.DefaultCellStyle = DataGridViewCellStyle30
        Me.userAgentsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.userAgentsGrid.EnableHeadersVisualStyles = False
        Me.userAgentsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.userAgentsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.userAgentsGrid.Location = New System.Drawing.Point(1, 1)
        Me.userAgentsGrid.MultiSelect = False
        Me.userAgentsGrid.Name = "userAgentsGrid"
        Me.userAgentsGrid.ReadOnly = True
        Me.userAgentsGrid.RowHeadersVisible = False
        Me.userAgentsGrid.RowTemplate.Height = 34
        Me.userAgentsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.userAgentsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.userAgentsGrid.TabIndex = 0
        '
        'agentFamiliesTab
        '
        Me.agentFamiliesTab.BackColor = System.Drawing.Color.White
        Me.agentFamiliesTab.Controls.Add(Me.agentFamiliesGrid)
        Me.agentFamiliesTab.Location = New System.Drawing.Point(4, 34)
        Me.agentFamiliesTab.Name = "agentFamiliesTab"
        Me.agentFamiliesTab.Padding = New System.Windows.Forms.Padding(1)
        Me.agentFamiliesTab.Size = New System.Drawing.Size(1236, 416)
        Me.agentFamiliesTab.TabIndex = 10
        Me.agentFamiliesTab.Text = "Браузеры и роботы"
        '
        'agentFamiliesGrid
        '
        Me.agentFamiliesGrid.AllowUserToAddRows = False
        Me.agentFamiliesGrid.AllowUserToDeleteRows = False
        Me.agentFamiliesGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle31.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle31.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle31.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle31.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.agentFamiliesGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle31
        Me.agentFamiliesGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.agentFamiliesGrid.BackgroundColor = System.Drawing.Color.White
        Me.agentFamiliesGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.agentFamiliesGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.agentFamiliesGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.agentFamiliesGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle32.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle32.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.agentFamiliesGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.agentFamiliesGrid.ColumnHeadersHeight = 42
        Me.agentFamiliesGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.agentFamiliesGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle33.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.agentFamiliesGrid.DefaultCellStyle = DataGridViewCellStyle33
        Me.agentFamiliesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.agentFamiliesGrid.EnableHeadersVisualStyles = False
        Me.agentFamiliesGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.agentFamiliesGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.agentFamiliesGrid.Location = New System.Drawing.Point(1, 1)
        Me.agentFamiliesGrid.MultiSelect = False
        Me.agentFamiliesGrid.Name = "agentFamiliesGrid"
        Me.agentFamiliesGrid.ReadOnly = True
        Me.agentFamiliesGrid.RowHeadersVisible = False
        Me.agentFamiliesGrid.RowTemplate.Height = 34
        Me.agentFamiliesGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.agentFamiliesGrid.Size = New System.Drawing.Size(1234, 414)
        Me.agentFamiliesGrid.TabIndex = 0
        '
        'referrersTab
        '
        Me.referrersTab.BackColor = System.Drawing.Color.White
        Me.referrersTab.Controls.Add(Me.referrersGrid)
        Me.referrersTab.Location = New System.Drawing.Point(4, 34)
        Me.referrersTab.Name = "referrersTab"
        Me.referrersTab.Padding = New System.Windows.Forms.Padding(1)
        Me.referrersTab.Size = New System.Drawing.Size(1236, 416)
        Me.referrersTab.TabIndex = 11
        Me.referrersTab.Text = "Источники"
        '
        'referrersGrid
        '
        Me.referrersGrid.AllowUserToAddRows = False
        Me.referrersGrid.AllowUserToDeleteRows = False
        Me.referrersGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle34.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle34.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle34.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle34.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.referrersGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle34
        Me.referrersGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.referrersGrid.BackgroundColor = System.Drawing.Color.White
        Me.referrersGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.referrersGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.referrersGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.referrersGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle35.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.referrersGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.referrersGrid.ColumnHeadersHeight = 42
        Me.referrersGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.referrersGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle36.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.referrersGrid.DefaultCellStyle = DataGridViewCellStyle36
        Me.referrersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.referrersGrid.EnableHeadersVisualStyles = False
        Me.referrersGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.referrersGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.referrersGrid.Location = New System.Drawing.Point(1, 1)
        Me.referrersGrid.MultiSelect = False
        Me.referrersGrid.Name = "referrersGrid"
        Me.referrersGrid.ReadOnly = True
        Me.referrersGrid.RowHeadersVisible = False
        Me.referrersGrid.RowTemplate.Height = 34
        Me.referrersGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.referrersGrid.Size = New System.Drawing.Size(1234, 414)
        Me.referrersGrid.TabIndex = 0
        '
        'daysTab
        '
        Me.daysTab.BackColor = System.Drawing.Color.White
        Me.daysTab.Controls.Add(Me.daysGrid)
        Me.daysTab.Location = New System.Drawing.Point(4, 34)
        Me.daysTab.Name = "daysTab"
        Me.daysTab.Padding = New System.Windows.Forms.Padding(1)
        Me.daysTab.Size = New System.Drawing.Size(1236, 416)
        Me.daysTab.TabIndex = 12
        Me.daysTab.Text = "По дням"
        '
        'daysGrid
        '
        Me.daysGrid.AllowUserToAddRows = False
        Me.daysGrid.AllowUserToDeleteRows = False
        Me.daysGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle37.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.daysGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle37
        Me.daysGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.daysGrid.BackgroundColor = System.Drawing.Color.White
        Me.daysGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.daysGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.daysGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.daysGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle38.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle38.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle38.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.daysGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle38
        Me.daysGrid.ColumnHeadersHeight = 42
        Me.daysGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.daysGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle39.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle39.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle39.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.daysGrid.DefaultCellStyle = DataGridViewCellStyle39
        Me.daysGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.daysGrid.EnableHeadersVisualStyles = False
        Me.daysGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.daysGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.daysGrid.Location = New System.Drawing.Point(1, 1)
        Me.daysGrid.MultiSelect = False
        Me.daysGrid.Name = "daysGrid"
        Me.daysGrid.ReadOnly = True
        Me.daysGrid.RowHeadersVisible = False
        Me.daysGrid.RowTemplate.Height = 34
        Me.daysGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.daysGrid.Size = New System.Drawing.Size(1234, 414)
        Me.daysGrid.TabIndex = 0
        '
        'hoursTab
        '
        Me.hoursTab.BackColor = System.Drawing.Color.White
        Me.hoursTab.Controls.Add(Me.hoursGrid)
        Me.hoursTab.Location = New System.Drawing.Point(4, 34)
        Me.hoursTab.Name = "hoursTab"
        Me.hoursTab.Padding = New System.Windows.Forms.Padding(1)
        Me.hoursTab.Size = New System.Drawing.Size(1236, 416)
        Me.hoursTab.TabIndex = 13
        Me.hoursTab.Text = "По часам"
        '
        'hoursGrid
        '
        Me.hoursGrid.AllowUserToAddRows = False
        Me.hoursGrid.AllowUserToDeleteRows = False
        Me.hoursGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle40.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.hoursGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle40
        Me.hoursGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.hoursGrid.BackgroundColor = System.Drawing.Color.White
        Me.hoursGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.hoursGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.hoursGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.hoursGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle41.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.hoursGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.hoursGrid.ColumnHeadersHeight = 42
        Me.hoursGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.hoursGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle42.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle42.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle42.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.hoursGrid.DefaultCellStyle = DataGridViewCellStyle42
        Me.hoursGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hoursGrid.EnableHeadersVisualStyles = False
        Me.hoursGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.hoursGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.hoursGrid.Location = New System.Drawing.Point(1, 1)
        Me.hoursGrid.MultiSelect = False
        Me.hoursGrid.Name = "hoursGrid"
        Me.hoursGrid.ReadOnly = True
        Me.hoursGrid.RowHeadersVisible = False
        Me.hoursGrid.RowTemplate.Height = 34
        Me.hoursGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.hoursGrid.Size = New System.Drawing.Size(1234, 414)
        Me.hoursGrid.TabIndex = 0
        '
        'formatsTab
        '
        Me.formatsTab.BackColor = System.Drawing.Color.White
        Me.formatsTab.Controls.Add(Me.formatsGrid)
        Me.formatsTab.Location = New System.Drawing.Point(4, 34)
        Me.formatsTab.Name = "formatsTab"
        Me.formatsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.formatsTab.Size = New System.Drawing.Size(1236, 416)
        Me.formatsTab.TabIndex = 14
        Me.formatsTab.Text = "Форматы строк"
        '
        'formatsGrid
        '
        Me.formatsGrid.AllowUserToAddRows = False
        Me.formatsGrid.AllowUserToDeleteRows = False
        Me.formatsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle43.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle43.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.formatsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle43
        Me.formatsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.formatsGrid.BackgroundColor = System.Drawing.Color.White
        Me.formatsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.formatsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.formatsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.formatsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle44.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle44.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle44.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle44.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle44.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle44.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle44.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.formatsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle44
        Me.formatsGrid.ColumnHeadersHeight = 42
        Me.formatsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.formatsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle45.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle45.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle45.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle45.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle45.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle45.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.formatsGrid.DefaultCellStyle = DataGridViewCellStyle45
        Me.formatsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.formatsGrid.EnableHeadersVisualStyles = False
        Me.formatsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.formatsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.formatsGrid.Location = New System.Drawing.Point(1, 1)
        Me.formatsGrid.MultiSelect = False
        Me.formatsGrid.Name = "formatsGrid"
        Me.formatsGrid.ReadOnly = True
        Me.formatsGrid.RowHeadersVisible = False
        Me.formatsGrid.RowTemplate.Height = 34
        Me.formatsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.formatsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.formatsGrid.TabIndex = 0
        '
        'extraFieldsTab
        '
        Me.extraFieldsTab.BackColor = System.Drawing.Color.White
        Me.extraFieldsTab.Controls.Add(Me.extraFieldsGrid)
        Me.extraFieldsTab.Location = New System.Drawing.Point(4, 34)
        Me.extraFieldsTab.Name = "extraFieldsTab"
        Me.extraFieldsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.extraFieldsTab.Size = New System.Drawing.Size(1236, 416)
        Me.extraFieldsTab.TabIndex = 15
        Me.extraFieldsTab.Text = "Доп. поля"
        '
        'extraFieldsGrid
        '
        Me.extraFieldsGrid.AllowUserToAddRows = False
        Me.extraFieldsGrid.AllowUserToDeleteRows = False
        Me.extraFieldsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle46.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle46.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle46.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle46.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.extraFieldsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle46
        Me.extraFieldsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.extraFieldsGrid.BackgroundColor = System.Drawing.Color.White
        Me.extraFieldsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.extraFieldsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.extraFieldsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.extraFieldsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle47.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle47.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle47.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle47.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle47.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle47.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle47.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.extraFieldsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle47
        Me.extraFieldsGrid.ColumnHeadersHeight = 42
        Me.extraFieldsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.extraFieldsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle48.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle48.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle48.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle48.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle48.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle48.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle48.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle48.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.extraFieldsGrid.DefaultCellStyle = DataGridViewCellStyle48
        Me.extraFieldsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.extraFieldsGrid.EnableHeadersVisualStyles = False
        Me.extraFieldsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.extraFieldsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.extraFieldsGrid.Location = New System.Drawing.Point(1, 1)
        Me.extraFieldsGrid.MultiSelect = False
        Me.extraFieldsGrid.Name = "extraFieldsGrid"
        Me.extraFieldsGrid.ReadOnly = True
        Me.extraFieldsGrid.RowHeadersVisible = False
        Me.extraFieldsGrid.RowTemplate.Height = 34
        Me.extraFieldsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.extraFieldsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.extraFieldsGrid.TabIndex = 0
        '
        'errorsTab
        '
        Me.errorsTab.BackColor = System.Drawing.Color.White
        Me.errorsTab.Controls.Add(Me.errorsGrid)
        Me.errorsTab.Location = New System.Drawing.Point(4, 34)
        Me.errorsTab.Name = "errorsTab"
        Me.errorsTab.Padding = New System.Windows.Forms.Padding(1)
        Me.errorsTab.Size = New System.Drawing.Size(1236, 416)
        Me.errorsTab.TabIndex = 16
        Me.errorsTab.Text = "Ошибки разбора"
        '
        'errorsGrid
        '
        Me.errorsGrid.AllowUserToAddRows = False
        Me.errorsGrid.AllowUserToDeleteRows = False
        Me.errorsGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle49.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(253, Byte), Integer))
        DataGridViewCellStyle49.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle49.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle49.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle49.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        Me.errorsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle49
        Me.errorsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.errorsGrid.BackgroundColor = System.Drawing.Color.White
        Me.errorsGrid.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.errorsGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.errorsGrid.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        Me.errorsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle50.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle50.ForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle50.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(251, Byte), Integer))
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(52, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(84, Byte), Integer))
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.errorsGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.errorsGrid.ColumnHeadersHeight = 42
        Me.errorsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.errorsGrid.ContextMenuStrip = Me.gridContextMenu
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle51.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.FromArgb(CType(CType(47, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(76, Byte), Integer))
        DataGridViewCellStyle51.Padding = New System.Windows.Forms.Padding(8, 0, 8, 0)
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(226, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(23, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(93, Byte), Integer))
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.errorsGrid.DefaultCellStyle = DataGridViewCellStyle51
        Me.errorsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.errorsGrid.EnableHeadersVisualStyles = False
        Me.errorsGrid.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.errorsGrid.GridColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.errorsGrid.Location = New System.Drawing.Point(1, 1)
        Me.errorsGrid.MultiSelect = False
        Me.errorsGrid.Name = "errorsGrid"
        Me.errorsGrid.ReadOnly = True
        Me.errorsGrid.RowHeadersVisible = False
        Me.errorsGrid.RowTemplate.Height = 34
        Me.errorsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.errorsGrid.Size = New System.Drawing.Size(1234, 414)
        Me.errorsGrid.TabIndex = 0
        '
        'statusLabel
        '
        Me.statusLabel.AutoEllipsis = True
        Me.statusLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.statusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(117, Byte), Integer), CType(CType(136, Byte), Integer))
        Me.statusLabel.Location = New System.Drawing.Point(0, 686)
        Me.statusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.statusLabel.Name = "statusLabel"
        Me.statusLabel.Size = New System.Drawing.Size(1244, 30)
        Me.statusLabel.TabIndex = 4
        Me.statusLabel.Text = "Выберите один или несколько файлов access.log — анализ запустится автоматически."
        Me.statusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'analysisWorker
        '
        Me.analysisWorker.WorkerReportsProgress = True
        Me.analysisWorker.WorkerSupportsCancellation = True
        '
        'linksPanel
        '
        Me.linksPanel.AutoScroll = True
        Me.linksPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.linksPanel.BackColor = System.Drawing.Color.Transparent
        Me.linksPanel.Controls.Add(Me.siteLink)
        Me.linksPanel.Controls.Add(Me.blogLink)
        Me.linksPanel.Controls.Add(Me.androidGamesLink)
        Me.linksPanel.Controls.Add(Me.androidAppsLink)
        Me.linksPanel.Controls.Add(Me.webServicesLink)
        Me.linksPanel.Controls.Add(Me.windowsAppsLink)
        Me.linksPanel.Dock = System.Windows.Forms.DockStyle.Right
        Me.linksPanel.Location = New System.Drawing.Point(579, 14)
        Me.linksPanel.Name = "linksPanel"
        Me.linksPanel.Padding = New System.Windows.Forms.Padding(0, 20, 20, 0)
        Me.linksPanel.Size = New System.Drawing.Size(677, 66)
        Me.linksPanel.TabIndex = 2
        Me.linksPanel.WrapContents = False
        '
        'siteLink
        '
        Me.siteLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.siteLink.AutoSize = True
        Me.siteLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.siteLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.siteLink.LinkColor = System.Drawing.Color.White
        Me.siteLink.Location = New System.Drawing.Point(3, 20)
        Me.siteLink.Name = "siteLink"
        Me.siteLink.Size = New System.Drawing.Size(47, 20)
        Me.siteLink.TabIndex = 0
        Me.siteLink.TabStop = True
        Me.siteLink.Text = "Сайт"
        Me.siteLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'blogLink
        '
        Me.blogLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.blogLink.AutoSize = True
        Me.blogLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.blogLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.blogLink.LinkColor = System.Drawing.Color.White
        Me.blogLink.Location = New System.Drawing.Point(56, 20)
        Me.blogLink.Name = "blogLink"
        Me.blogLink.Size = New System.Drawing.Size(46, 20)
        Me.blogLink.TabIndex = 1
        Me.blogLink.TabStop = True
        Me.blogLink.Text = "Блог"
        Me.blogLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'androidGamesLink
        '
        Me.androidGamesLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.androidGamesLink.AutoSize = True
        Me.androidGamesLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.androidGamesLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.androidGamesLink.LinkColor = System.Drawing.Color.White
        Me.androidGamesLink.Location = New System.Drawing.Point(108, 20)
        Me.androidGamesLink.Name = "androidGamesLink"
        Me.androidGamesLink.Size = New System.Drawing.Size(106, 20)
        Me.androidGamesLink.TabIndex = 2
        Me.androidGamesLink.TabStop = True
        Me.androidGamesLink.Text = "Игры Android"
        Me.androidGamesLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'androidAppsLink
        '
        Me.androidAppsLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.androidAppsLink.AutoSize = True
        Me.androidAppsLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.androidAppsLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.androidAppsLink.LinkColor = System.Drawing.Color.White
        Me.androidAppsLink.Location = New System.Drawing.Point(220, 20)
        Me.androidAppsLink.Name = "androidAppsLink"
        Me.androidAppsLink.Size = New System.Drawing.Size(156, 20)
        Me.androidAppsLink.TabIndex = 3
        Me.androidAppsLink.TabStop = True
        Me.androidAppsLink.Text = "Программы Android"
        Me.androidAppsLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'webServicesLink
        '
        Me.webServicesLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.webServicesLink.AutoSize = True
        Me.webServicesLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.webServicesLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.webServicesLink.LinkColor = System.Drawing.Color.White
        Me.webServicesLink.Location = New System.Drawing.Point(382, 20)
        Me.webServicesLink.Name = "webServicesLink"
        Me.webServicesLink.Size = New System.Drawing.Size(106, 20)
        Me.webServicesLink.TabIndex = 4
        Me.webServicesLink.TabStop = True
        Me.webServicesLink.Text = "Веб-сервисы"
        Me.webServicesLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'windowsAppsLink
        '
        Me.windowsAppsLink.ActiveLinkColor = System.Drawing.Color.LightSkyBlue
        Me.windowsAppsLink.AutoSize = True
        Me.windowsAppsLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.windowsAppsLink.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.windowsAppsLink.LinkColor = System.Drawing.Color.White
        Me.windowsAppsLink.Location = New System.Drawing.Point(494, 20)
        Me.windowsAppsLink.Name = "windowsAppsLink"
        Me.windowsAppsLink.Size = New System.Drawing.Size(165, 20)
        Me.windowsAppsLink.TabIndex = 5
        Me.windowsAppsLink.TabStop = True
        Me.windowsAppsLink.Text = "Программы Windows"
        Me.windowsAppsLink.VisitedLinkColor = System.Drawing.Color.White
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1280, 840)
        Me.Controls.Add(Me.rootLayout)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1040, 700)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Apache Log Analyzer"
        Me.TopMost = True
        Me.rootLayout.ResumeLayout(False)
        Me.headerPanel.ResumeLayout(False)
        Me.headerTextPanel.ResumeLayout(False)
        Me.contentHostPanel.ResumeLayout(False)
        Me.contentLayout.ResumeLayout(False)
        Me.toolbarPanel.ResumeLayout(False)
        Me.toolbarLayout.ResumeLayout(False)
        Me.toolbarLayout.PerformLayout()
        Me.progressPanel.ResumeLayout(False)
        Me.progressLayout.ResumeLayout(False)
        Me.cardsPanel.ResumeLayout(False)
        Me.totalCard.ResumeLayout(False)
        Me.parsedCard.ResumeLayout(False)
        Me.errorsCard.ResumeLayout(False)
        Me.uniqueIpCard.ResumeLayout(False)
        Me.trafficCard.ResumeLayout(False)
        Me.periodCard.ResumeLayout(False)
        Me.resultsTabs.ResumeLayout(False)
        Me.summaryTab.ResumeLayout(False)
        CType(Me.summaryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gridContextMenu.ResumeLayout(False)
        Me.urlsTab.ResumeLayout(False)
        CType(Me.urlsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.endpointsTab.ResumeLayout(False)
        CType(Me.endpointsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.domainsTab.ResumeLayout(False)
        CType(Me.domainsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ipsTab.ResumeLayout(False)
        CType(Me.ipsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusesTab.ResumeLayout(False)
        CType(Me.statusesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.statusClassesTab.ResumeLayout(False)
        CType(Me.statusClassesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.methodsTab.ResumeLayout(False)
        CType(Me.methodsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hostsTab.ResumeLayout(False)
        CType(Me.hostsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.userAgentsTab.ResumeLayout(False)
        CType(Me.userAgentsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.agentFamiliesTab.ResumeLayout(False)
        CType(Me.agentFamiliesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.referrersTab.ResumeLayout(False)
        CType(Me.referrersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.daysTab.ResumeLayout(False)
        CType(Me.daysGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.hoursTab.ResumeLayout(False)
        CType(Me.hoursGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.formatsTab.ResumeLayout(False)
        CType(Me.formatsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.extraFieldsTab.ResumeLayout(False)
        CType(Me.extraFieldsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.errorsTab.ResumeLayout(False)
        CType(Me.errorsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.linksPanel.ResumeLayout(False)
        Me.linksPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
