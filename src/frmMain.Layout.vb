Imports App.Holders

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ReadTagsStartStopButton = New System.Windows.Forms.Button()
        Me.ItemNumberTextBox = New System.Windows.Forms.TextBox()
        Me.WriteTagButton = New System.Windows.Forms.Button()
        Me.ItemNumberLabel = New System.Windows.Forms.Label()
        Me.MainStatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ReaderNameLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.HostStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CurrentShiftLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.NextTagIdLabel = New System.Windows.Forms.Label()
        Me.OptionsButton = New System.Windows.Forms.Button()
        Me.TagInitStartStopButton = New System.Windows.Forms.Button()
        Me.MessageValueLabel = New System.Windows.Forms.Label()
        Me.ResultLabel = New System.Windows.Forms.Label()
        Me.LastTagIdLabel = New System.Windows.Forms.Label()
        Me.ResultValueLabel = New System.Windows.Forms.Label()
        Me.NextTagIdValueLabel = New System.Windows.Forms.Label()
        Me.LastTagIdValueLabel = New System.Windows.Forms.Label()
        Me.Separator1Label = New System.Windows.Forms.Label()
        Me.Separator2Label = New System.Windows.Forms.Label()
        Me.CommentTextBox = New System.Windows.Forms.TextBox()
        Me.CommentLabel = New System.Windows.Forms.Label()
        Me.QuantityTextBox = New System.Windows.Forms.TextBox()
        Me.QuantityLabel = New System.Windows.Forms.Label()
        Me.CountLabel = New System.Windows.Forms.Label()
        Me.CountStatusLabel = New System.Windows.Forms.Label()
        Me.TagRewriteModeCheckBox = New System.Windows.Forms.CheckBox()
        Me.ClearInventoryButton = New System.Windows.Forms.Button()
        Me.InventoryColorUpdateTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ModeTabs = New System.Windows.Forms.TabControl()
        Me.TagInitializationTab = New System.Windows.Forms.TabPage()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.ReadTagsTab = New System.Windows.Forms.TabPage()
        Me.ReadTagCountLabel = New System.Windows.Forms.Label()
        Me.FourthLabel = New System.Windows.Forms.Label()
        Me.InventoryListView = New System.Windows.Forms.ListView()
        Me.TagIdColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CountColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DescriptionColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.MainStatusStrip.SuspendLayout()
        Me.ModeTabs.SuspendLayout()
        Me.TagInitializationTab.SuspendLayout()
        Me.ReadTagsTab.SuspendLayout()
        Me.SuspendLayout()
        '
        'ReadTagsStartStopButton
        '
        Me.ReadTagsStartStopButton.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(232), CType(ConstantProvider.GetInt32(236), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(240), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(244)))
        Me.ReadTagsStartStopButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(248), ConstantProvider.GetInt32(252))
        Me.ReadTagsStartStopButton.Name = ResourceText.GetString(440)
        Me.ReadTagsStartStopButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(256), ConstantProvider.GetInt32(260))
        Me.ReadTagsStartStopButton.TabIndex = ConstantProvider.GetInt32(264)
        Me.ReadTagsStartStopButton.Text = ResourceText.GetString(481)
        Me.ReadTagsStartStopButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(268) <> 0
        '
        'ItemNumberTextBox
        '
        Me.ItemNumberTextBox.CharacterCasing = CType(ConstantProvider.GetInt32(272), System.Windows.Forms.CharacterCasing)
        Me.ItemNumberTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(276), ConstantProvider.GetInt32(280))
        Me.ItemNumberTextBox.MaxLength = ConstantProvider.GetInt32(284)
        Me.ItemNumberTextBox.Name = ResourceText.GetString(492)
        Me.ItemNumberTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(288), ConstantProvider.GetInt32(292))
        Me.ItemNumberTextBox.TabIndex = ConstantProvider.GetInt32(296)
        '
        'WriteTagButton
        '
        Me.WriteTagButton.Anchor = CType(ConstantProvider.GetInt32(300), System.Windows.Forms.AnchorStyles)
        Me.WriteTagButton.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(304), CType(ConstantProvider.GetInt32(308), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(312), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(316)))
        Me.WriteTagButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(320), ConstantProvider.GetInt32(324))
        Me.WriteTagButton.Name = ResourceText.GetString(519)
        Me.WriteTagButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(328), ConstantProvider.GetInt32(332))
        Me.WriteTagButton.TabIndex = ConstantProvider.GetInt32(336)
        Me.WriteTagButton.Text = ResourceText.GetString(542)
        Me.WriteTagButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(340) <> 0
        '
        'ItemNumberLabel
        '
        Me.ItemNumberLabel.AutoSize = ConstantProvider.GetInt32(344) <> 0
        Me.ItemNumberLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(348), ConstantProvider.GetInt32(352))
        Me.ItemNumberLabel.Name = ResourceText.GetString(563)
        Me.ItemNumberLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(356), ConstantProvider.GetInt32(360))
        Me.ItemNumberLabel.TabIndex = ConstantProvider.GetInt32(364)
        Me.ItemNumberLabel.Text = ResourceText.GetString(590)
        '
        'MainStatusStrip
        '
        Me.MainStatusStrip.AutoSize = ConstantProvider.GetInt32(368) <> 0
        Me.MainStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReaderNameLabel, Me.HostStatusLabel, Me.CurrentShiftLabel})
        Me.MainStatusStrip.Location = New System.Drawing.Point(ConstantProvider.GetInt32(388), ConstantProvider.GetInt32(392))
        Me.MainStatusStrip.Name = ResourceText.GetString(617)
        Me.MainStatusStrip.Size = New System.Drawing.Size(ConstantProvider.GetInt32(396), ConstantProvider.GetInt32(400))
        Me.MainStatusStrip.TabIndex = ConstantProvider.GetInt32(404)
        Me.MainStatusStrip.Text = ResourceText.GetString(640)
        '
        'ReaderNameLabel
        '
        Me.ReaderNameLabel.AutoSize = ConstantProvider.GetInt32(408) <> 0
        Me.ReaderNameLabel.BorderSides = CType(ConstantProvider.GetInt32(412), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ReaderNameLabel.BorderStyle = CType(ConstantProvider.GetInt32(416), System.Windows.Forms.Border3DStyle)
        Me.ReaderNameLabel.Name = ResourceText.GetString(665)
        Me.ReaderNameLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(420), ConstantProvider.GetInt32(424))
        Me.ReaderNameLabel.Text = ResourceText.GetString(696)
        Me.ReaderNameLabel.TextAlign = CType(ConstantProvider.GetInt32(428), System.Drawing.ContentAlignment)
        '
        'HostStatusLabel
        '
        Me.HostStatusLabel.AutoSize = ConstantProvider.GetInt32(432) <> 0
        Me.HostStatusLabel.BorderSides = CType(ConstantProvider.GetInt32(436), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.HostStatusLabel.BorderStyle = CType(ConstantProvider.GetInt32(440), System.Windows.Forms.Border3DStyle)
        Me.HostStatusLabel.ImageAlign = CType(ConstantProvider.GetInt32(444), System.Drawing.ContentAlignment)
        Me.HostStatusLabel.Name = ResourceText.GetString(715)
        Me.HostStatusLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(448), ConstantProvider.GetInt32(452))
        Me.HostStatusLabel.Text = ResourceText.GetString(744)
        Me.HostStatusLabel.TextAlign = CType(ConstantProvider.GetInt32(456), System.Drawing.ContentAlignment)
        '
        'CurrentShiftLabel
        '
        Me.CurrentShiftLabel.AutoSize = ConstantProvider.GetInt32(460) <> 0
        Me.CurrentShiftLabel.BorderSides = CType(ConstantProvider.GetInt32(464), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.CurrentShiftLabel.BorderStyle = CType(ConstantProvider.GetInt32(468), System.Windows.Forms.Border3DStyle)
        Me.CurrentShiftLabel.Name = ResourceText.GetString(759)
        Me.CurrentShiftLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(472), ConstantProvider.GetInt32(476))
        Me.CurrentShiftLabel.Text = ResourceText.GetString(792)
        Me.CurrentShiftLabel.TextAlign = CType(ConstantProvider.GetInt32(480), System.Drawing.ContentAlignment)
        '
        'NextTagIdLabel
        '
        Me.NextTagIdLabel.AutoSize = ConstantProvider.GetInt32(484) <> 0
        Me.NextTagIdLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(488), ConstantProvider.GetInt32(492))
        Me.NextTagIdLabel.Name = ResourceText.GetString(853)
        Me.NextTagIdLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(496), ConstantProvider.GetInt32(500))
        Me.NextTagIdLabel.TabIndex = ConstantProvider.GetInt32(504)
        Me.NextTagIdLabel.Text = ResourceText.GetString(878)
        '
        'OptionsButton
        '
        Me.OptionsButton.Anchor = CType(ConstantProvider.GetInt32(508), System.Windows.Forms.AnchorStyles)
        Me.OptionsButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(512), ConstantProvider.GetInt32(516))
        Me.OptionsButton.Name = ResourceText.GetString(903)
        Me.OptionsButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(520), ConstantProvider.GetInt32(524))
        Me.OptionsButton.TabIndex = ConstantProvider.GetInt32(528)
        Me.OptionsButton.Text = ResourceText.GetString(924)
        Me.OptionsButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(532) <> 0
        '
        'TagInitStartStopButton
        '
        Me.TagInitStartStopButton.Anchor = CType(ConstantProvider.GetInt32(536), System.Windows.Forms.AnchorStyles)
        Me.TagInitStartStopButton.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(540), CType(ConstantProvider.GetInt32(544), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(548), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(552)))
        Me.TagInitStartStopButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(556), ConstantProvider.GetInt32(560))
        Me.TagInitStartStopButton.Name = ResourceText.GetString(941)
        Me.TagInitStartStopButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(564), ConstantProvider.GetInt32(568))
        Me.TagInitStartStopButton.TabIndex = ConstantProvider.GetInt32(572)
        Me.TagInitStartStopButton.Text = ResourceText.GetString(980)
        Me.TagInitStartStopButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(576) <> 0
        '
        'MessageValueLabel
        '
        Me.MessageValueLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(580), ConstantProvider.GetInt32(584))
        Me.MessageValueLabel.Name = ResourceText.GetString(993)
        Me.MessageValueLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(588), ConstantProvider.GetInt32(592))
        Me.MessageValueLabel.TabIndex = ConstantProvider.GetInt32(596)
        Me.MessageValueLabel.Text = ResourceText.GetString(1024)
        '
        'ResultLabel
        '
        Me.ResultLabel.AutoSize = ConstantProvider.GetInt32(600) <> 0
        Me.ResultLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(604), ConstantProvider.GetInt32(608))
        Me.ResultLabel.Name = ResourceText.GetString(1043)
        Me.ResultLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(612), ConstantProvider.GetInt32(616))
        Me.ResultLabel.TabIndex = ConstantProvider.GetInt32(620)
        Me.ResultLabel.Text = ResourceText.GetString(1062)
        '
        'LastTagIdLabel
        '
        Me.LastTagIdLabel.AutoSize = ConstantProvider.GetInt32(624) <> 0
        Me.LastTagIdLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(628), ConstantProvider.GetInt32(632))
        Me.LastTagIdLabel.Name = ResourceText.GetString(1077)
        Me.LastTagIdLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(636), ConstantProvider.GetInt32(640))
        Me.LastTagIdLabel.TabIndex = ConstantProvider.GetInt32(644)
        Me.LastTagIdLabel.Text = ResourceText.GetString(1102)
        '
        'ResultValueLabel
        '
        Me.ResultValueLabel.AutoSize = ConstantProvider.GetInt32(648) <> 0
        Me.ResultValueLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(652), ConstantProvider.GetInt32(656))
        Me.ResultValueLabel.Name = ResourceText.GetString(1127)
        Me.ResultValueLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(660), ConstantProvider.GetInt32(664))
        Me.ResultValueLabel.TabIndex = ConstantProvider.GetInt32(668)
        Me.ResultValueLabel.Text = ResourceText.GetString(1156)
        '
        'NextTagIdValueLabel
        '
        Me.NextTagIdValueLabel.AutoSize = ConstantProvider.GetInt32(672) <> 0
        Me.NextTagIdValueLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(676), ConstantProvider.GetInt32(680))
        Me.NextTagIdValueLabel.Name = ResourceText.GetString(1173)
        Me.NextTagIdValueLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(684), ConstantProvider.GetInt32(688))
        Me.NextTagIdValueLabel.TabIndex = ConstantProvider.GetInt32(692)
        Me.NextTagIdValueLabel.Text = ResourceText.GetString(1208)
        '
        'LastTagIdValueLabel
        '
        Me.LastTagIdValueLabel.AutoSize = ConstantProvider.GetInt32(696) <> 0
        Me.LastTagIdValueLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(700), ConstantProvider.GetInt32(704))
        Me.LastTagIdValueLabel.Name = ResourceText.GetString(1223)
        Me.LastTagIdValueLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(708), ConstantProvider.GetInt32(712))
        Me.LastTagIdValueLabel.TabIndex = ConstantProvider.GetInt32(716)
        Me.LastTagIdValueLabel.Text = ResourceText.GetString(1208)
        '
        'Separator1Label
        '
        Me.Separator1Label.Anchor = CType(ConstantProvider.GetInt32(720), System.Windows.Forms.AnchorStyles)
        Me.Separator1Label.BorderStyle = CType(ConstantProvider.GetInt32(724), System.Windows.Forms.BorderStyle)
        Me.Separator1Label.Location = New System.Drawing.Point(ConstantProvider.GetInt32(728), ConstantProvider.GetInt32(732))
        Me.Separator1Label.Name = ResourceText.GetString(1258)
        Me.Separator1Label.Size = New System.Drawing.Size(ConstantProvider.GetInt32(736), ConstantProvider.GetInt32(740))
        Me.Separator1Label.TabIndex = ConstantProvider.GetInt32(744)
        '
        'Separator2Label
        '
        Me.Separator2Label.Anchor = CType(ConstantProvider.GetInt32(748), System.Windows.Forms.AnchorStyles)
        Me.Separator2Label.BorderStyle = CType(ConstantProvider.GetInt32(752), System.Windows.Forms.BorderStyle)
        Me.Separator2Label.Location = New System.Drawing.Point(ConstantProvider.GetInt32(756), ConstantProvider.GetInt32(760))
        Me.Separator2Label.Name = ResourceText.GetString(1285)
        Me.Separator2Label.Size = New System.Drawing.Size(ConstantProvider.GetInt32(764), ConstantProvider.GetInt32(768))
        Me.Separator2Label.TabIndex = ConstantProvider.GetInt32(772)
        '
        'CommentTextBox
        '
        Me.CommentTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(776), ConstantProvider.GetInt32(780))
        Me.CommentTextBox.MaxLength = ConstantProvider.GetInt32(784)
        Me.CommentTextBox.Name = ResourceText.GetString(1312)
        Me.CommentTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(788), ConstantProvider.GetInt32(792))
        Me.CommentTextBox.TabIndex = ConstantProvider.GetInt32(796)
        '
        'CommentLabel
        '
        Me.CommentLabel.AutoSize = ConstantProvider.GetInt32(800) <> 0
        Me.CommentLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(804), ConstantProvider.GetInt32(808))
        Me.CommentLabel.Name = ResourceText.GetString(1333)
        Me.CommentLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(812), ConstantProvider.GetInt32(816))
        Me.CommentLabel.TabIndex = ConstantProvider.GetInt32(820)
        Me.CommentLabel.Text = ResourceText.GetString(1354)
        '
        'QuantityTextBox
        '
        Me.QuantityTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(824), ConstantProvider.GetInt32(828))
        Me.QuantityTextBox.MaxLength = ConstantProvider.GetInt32(832)
        Me.QuantityTextBox.Name = ResourceText.GetString(1373)
        Me.QuantityTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(836), ConstantProvider.GetInt32(840))
        Me.QuantityTextBox.TabIndex = ConstantProvider.GetInt32(844)
        '
        'QuantityLabel
        '
        Me.QuantityLabel.AutoSize = ConstantProvider.GetInt32(848) <> 0
        Me.QuantityLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(852), ConstantProvider.GetInt32(856))
        Me.QuantityLabel.Name = ResourceText.GetString(1396)
        Me.QuantityLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(860), ConstantProvider.GetInt32(864))
        Me.QuantityLabel.TabIndex = ConstantProvider.GetInt32(868)
        Me.QuantityLabel.Text = ResourceText.GetString(1419)
        '
        'CountLabel
        '
        Me.CountLabel.AutoSize = ConstantProvider.GetInt32(872) <> 0
        Me.CountLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(876), ConstantProvider.GetInt32(880))
        Me.CountLabel.Name = ResourceText.GetString(1440)
        Me.CountLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(884), ConstantProvider.GetInt32(888))
        Me.CountLabel.TabIndex = ConstantProvider.GetInt32(892)
        Me.CountLabel.Text = ResourceText.GetString(1457)
        '
        'CountStatusLabel
        '
        Me.CountStatusLabel.AutoSize = ConstantProvider.GetInt32(896) <> 0
        Me.CountStatusLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(900), ConstantProvider.GetInt32(904))
        Me.CountStatusLabel.Name = ResourceText.GetString(1470)
        Me.CountStatusLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(908), ConstantProvider.GetInt32(912))
        Me.CountStatusLabel.TabIndex = ConstantProvider.GetInt32(916)
        Me.CountStatusLabel.Text = ResourceText.GetString(1499)
        '
        'TagRewriteModeCheckBox
        '
        Me.TagRewriteModeCheckBox.AutoSize = ConstantProvider.GetInt32(920) <> 0
        Me.TagRewriteModeCheckBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(924), ConstantProvider.GetInt32(928))
        Me.TagRewriteModeCheckBox.Name = ResourceText.GetString(1528)
        Me.TagRewriteModeCheckBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(932), ConstantProvider.GetInt32(936))
        Me.TagRewriteModeCheckBox.TabIndex = ConstantProvider.GetInt32(940)
        Me.TagRewriteModeCheckBox.Text = ResourceText.GetString(1563)
        Me.TagRewriteModeCheckBox.UseVisualStyleBackColor = ConstantProvider.GetInt32(944) <> 0
        '
        'ClearInventoryButton
        '
        Me.ClearInventoryButton.Anchor = CType(ConstantProvider.GetInt32(948), System.Windows.Forms.AnchorStyles)
        Me.ClearInventoryButton.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(952), CType(ConstantProvider.GetInt32(956), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(960), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(964)))
        Me.ClearInventoryButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(968), ConstantProvider.GetInt32(972))
        Me.ClearInventoryButton.Name = ResourceText.GetString(1598)
        Me.ClearInventoryButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(976), ConstantProvider.GetInt32(980))
        Me.ClearInventoryButton.TabIndex = ConstantProvider.GetInt32(984)
        Me.ClearInventoryButton.Text = ResourceText.GetString(1633)
        Me.ClearInventoryButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(988) <> 0
        '
        'ModeTabs
        '
        Me.ModeTabs.Anchor = CType(ConstantProvider.GetInt32(992), System.Windows.Forms.AnchorStyles)
        Me.ModeTabs.Controls.Add(Me.TagInitializationTab)
        Me.ModeTabs.Controls.Add(Me.ReadTagsTab)
        Me.ModeTabs.Location = New System.Drawing.Point(ConstantProvider.GetInt32(996), ConstantProvider.GetInt32(1000))
        Me.ModeTabs.Name = ResourceText.GetString(1654)
        Me.ModeTabs.SelectedIndex = ConstantProvider.GetInt32(1004)
        Me.ModeTabs.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1008), ConstantProvider.GetInt32(1012))
        Me.ModeTabs.TabIndex = ConstantProvider.GetInt32(1016)
        '
        'TagInitializationTab
        '
        Me.TagInitializationTab.Controls.Add(Me.DescriptionLabel)
        Me.TagInitializationTab.Controls.Add(Me.ItemNumberLabel)
        Me.TagInitializationTab.Controls.Add(Me.MessageValueLabel)
        Me.TagInitializationTab.Controls.Add(Me.TagRewriteModeCheckBox)
        Me.TagInitializationTab.Controls.Add(Me.LastTagIdValueLabel)
        Me.TagInitializationTab.Controls.Add(Me.LastTagIdLabel)
        Me.TagInitializationTab.Controls.Add(Me.ItemNumberTextBox)
        Me.TagInitializationTab.Controls.Add(Me.ResultValueLabel)
        Me.TagInitializationTab.Controls.Add(Me.CommentLabel)
        Me.TagInitializationTab.Controls.Add(Me.ResultLabel)
        Me.TagInitializationTab.Controls.Add(Me.CommentTextBox)
        Me.TagInitializationTab.Controls.Add(Me.WriteTagButton)
        Me.TagInitializationTab.Controls.Add(Me.QuantityLabel)
        Me.TagInitializationTab.Controls.Add(Me.NextTagIdValueLabel)
        Me.TagInitializationTab.Controls.Add(Me.QuantityTextBox)
        Me.TagInitializationTab.Controls.Add(Me.CountStatusLabel)
        Me.TagInitializationTab.Controls.Add(Me.TagInitStartStopButton)
        Me.TagInitializationTab.Controls.Add(Me.CountLabel)
        Me.TagInitializationTab.Controls.Add(Me.Separator1Label)
        Me.TagInitializationTab.Controls.Add(Me.NextTagIdLabel)
        Me.TagInitializationTab.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1020), ConstantProvider.GetInt32(1024))
        Me.TagInitializationTab.Name = ResourceText.GetString(1671)
        Me.TagInitializationTab.Padding = New System.Windows.Forms.Padding(ConstantProvider.GetInt32(1028))
        Me.TagInitializationTab.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1032), ConstantProvider.GetInt32(1036))
        Me.TagInitializationTab.TabIndex = ConstantProvider.GetInt32(1040)
        Me.TagInitializationTab.Text = ResourceText.GetString(1708)
        Me.TagInitializationTab.UseVisualStyleBackColor = ConstantProvider.GetInt32(1044) <> 0
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = ConstantProvider.GetInt32(1048) <> 0
        Me.DescriptionLabel.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(1052), CType(ConstantProvider.GetInt32(1056), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(1060), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(1064)))
        Me.DescriptionLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1068), ConstantProvider.GetInt32(1072))
        Me.DescriptionLabel.Name = ResourceText.GetString(1741)
        Me.DescriptionLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1076), ConstantProvider.GetInt32(1080))
        Me.DescriptionLabel.TabIndex = ConstantProvider.GetInt32(1084)
        Me.DescriptionLabel.Text = ResourceText.GetString(1784)
        '
        'ReadTagsTab
        '
        Me.ReadTagsTab.Controls.Add(Me.ReadTagCountLabel)
        Me.ReadTagsTab.Controls.Add(Me.FourthLabel)
        Me.ReadTagsTab.Controls.Add(Me.InventoryListView)
        Me.ReadTagsTab.Controls.Add(Me.ReadTagsStartStopButton)
        Me.ReadTagsTab.Controls.Add(Me.ClearInventoryButton)
        Me.ReadTagsTab.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1088), ConstantProvider.GetInt32(1092))
        Me.ReadTagsTab.Name = ResourceText.GetString(1801)
        Me.ReadTagsTab.Padding = New System.Windows.Forms.Padding(ConstantProvider.GetInt32(1096))
        Me.ReadTagsTab.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1100), ConstantProvider.GetInt32(1104))
        Me.ReadTagsTab.TabIndex = ConstantProvider.GetInt32(1108)
        Me.ReadTagsTab.Text = ResourceText.GetString(1824)
        Me.ReadTagsTab.UseVisualStyleBackColor = ConstantProvider.GetInt32(1112) <> 0
        '
        'ReadTagCountLabel
        '
        Me.ReadTagCountLabel.AutoSize = ConstantProvider.GetInt32(1116) <> 0
        Me.ReadTagCountLabel.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(1120), CType(ConstantProvider.GetInt32(1124), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(1128), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(1132)))
        Me.ReadTagCountLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1136), ConstantProvider.GetInt32(1140))
        Me.ReadTagCountLabel.Name = ResourceText.GetString(1843)
        Me.ReadTagCountLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1144), ConstantProvider.GetInt32(1148))
        Me.ReadTagCountLabel.TabIndex = ConstantProvider.GetInt32(1152)
        Me.ReadTagCountLabel.Text = ResourceText.GetString(1874)
        '
        'FourthLabel
        '
        Me.FourthLabel.AutoSize = ConstantProvider.GetInt32(1156) <> 0
        Me.FourthLabel.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(1160), CType(ConstantProvider.GetInt32(1164), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(1168), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(1172)))
        Me.FourthLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1176), ConstantProvider.GetInt32(1180))
        Me.FourthLabel.Name = ResourceText.GetString(1877)
        Me.FourthLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1184), ConstantProvider.GetInt32(1188))
        Me.FourthLabel.TabIndex = ConstantProvider.GetInt32(1192)
        Me.FourthLabel.Text = ResourceText.GetString(1890)
        '
        'InventoryListView
        '
        Me.InventoryListView.Anchor = CType(ConstantProvider.GetInt32(1196), System.Windows.Forms.AnchorStyles)
        Me.InventoryListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.TagIdColumnHeader, Me.DescriptionColumnHeader, Me.CountColumnHeader})
        Me.InventoryListView.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(1216), CType(ConstantProvider.GetInt32(1220), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(1224), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(1228)))
        Me.InventoryListView.FullRowSelect = ConstantProvider.GetInt32(1232) <> 0
        Me.InventoryListView.GridLines = ConstantProvider.GetInt32(1236) <> 0
        Me.InventoryListView.Location = New System.Drawing.Point(ConstantProvider.GetInt32(1240), ConstantProvider.GetInt32(1244))
        Me.InventoryListView.Name = ResourceText.GetString(1911)
        Me.InventoryListView.Size = New System.Drawing.Size(ConstantProvider.GetInt32(1248), ConstantProvider.GetInt32(1252))
        Me.InventoryListView.TabIndex = ConstantProvider.GetInt32(1256)
        Me.InventoryListView.UseCompatibleStateImageBehavior = ConstantProvider.GetInt32(1260) <> 0
        Me.InventoryListView.View = CType(ConstantProvider.GetInt32(1264), System.Windows.Forms.View)
        '
        'TagIdColumnHeader
        '
        Me.TagIdColumnHeader.Text = ResourceText.GetString(1936)
        Me.TagIdColumnHeader.Width = ConstantProvider.GetInt32(1268)
        '
        'CountColumnHeader
        '
        Me.CountColumnHeader.Text = ResourceText.GetString(1949)
        Me.CountColumnHeader.TextAlign = CType(ConstantProvider.GetInt32(1272), System.Windows.Forms.HorizontalAlignment)
        Me.CountColumnHeader.Width = ConstantProvider.GetInt32(1276)
        '
        'DescriptionColumnHeader
        '
        Me.DescriptionColumnHeader.Text = ResourceText.GetString(1960)
        Me.DescriptionColumnHeader.Width = ConstantProvider.GetInt32(1280)
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(ConstantProvider.GetSingle(1284), ConstantProvider.GetSingle(1288))
        Me.AutoScaleMode = CType(ConstantProvider.GetInt32(1292), System.Windows.Forms.AutoScaleMode)
        Me.ClientSize = New System.Drawing.Size(ConstantProvider.GetInt32(1296), ConstantProvider.GetInt32(1300))
        Me.Controls.Add(Me.ModeTabs)
        Me.Controls.Add(Me.Separator2Label)
        Me.Controls.Add(Me.OptionsButton)
        Me.Controls.Add(Me.MainStatusStrip)
        Me.FormBorderStyle = CType(ConstantProvider.GetInt32(1304), System.Windows.Forms.FormBorderStyle)
        Me.Icon = CType(resources.GetObject(ResourceText.GetString(1983)), System.Drawing.Icon)
        Me.Name = ResourceText.GetString(2004)
        Me.Text = ResourceText.GetString(2019)
        Me.MainStatusStrip.ResumeLayout(ConstantProvider.GetInt32(1308) <> 0)
        Me.MainStatusStrip.PerformLayout()
        Me.ModeTabs.ResumeLayout(ConstantProvider.GetInt32(1312) <> 0)
        Me.TagInitializationTab.ResumeLayout(ConstantProvider.GetInt32(1316) <> 0)
        Me.TagInitializationTab.PerformLayout()
        Me.ReadTagsTab.ResumeLayout(ConstantProvider.GetInt32(1320) <> 0)
        Me.ReadTagsTab.PerformLayout()
        Me.ResumeLayout(ConstantProvider.GetInt32(1324) <> 0)

    End Sub

End Class
