Imports App.Holders

Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3706))
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3721))
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3738))
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3751))
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3689))
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3786))
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(ResourceText.GetString(3811))
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.OptionsTree = New System.Windows.Forms.TreeView
        Me.HeaderLabel = New System.Windows.Forms.Label
        Me.SubtitleLabel = New System.Windows.Forms.Label
        Me.OkButton = New System.Windows.Forms.Button
        Me.CancelOptionsButton = New System.Windows.Forms.Button
        Me.ContentPanel = New System.Windows.Forms.Panel
        Me.DelimiterLabel = New System.Windows.Forms.Label
        Me.SQLConnectionStringTextBox = New System.Windows.Forms.TextBox
        Me.SQLTestButton = New System.Windows.Forms.Button
        Me.PagesPanel = New System.Windows.Forms.Panel
        Me.PreviewPanel = New System.Windows.Forms.Panel
        Me.StartDateLabel = New System.Windows.Forms.Label
        Me.Rg900SerialNumberComboBox = New System.Windows.Forms.ComboBox
        Me.Rg900PowerLabel = New System.Windows.Forms.Label
        Me.Rg900PowerTextBox = New System.Windows.Forms.TextBox
        Me.Rg900PowerUoMLabel = New System.Windows.Forms.Label
        Me.TestConnectionButton = New System.Windows.Forms.Button
        Me.InfoLabel = New System.Windows.Forms.Label
        Me.GroupLabel = New System.Windows.Forms.Label
        Me.OptionsPanel = New System.Windows.Forms.Panel
        Me.CurrentPasswordLabel = New System.Windows.Forms.Label
        Me.CurrentPasswordTextBox = New System.Windows.Forms.TextBox
        Me.NoteLabel = New System.Windows.Forms.Label
        Me.NewPasswordTextBox = New System.Windows.Forms.TextBox
        Me.ColorLabel = New System.Windows.Forms.Label
        Me.ConfirmPasswordTextBox = New System.Windows.Forms.TextBox
        Me.SetNewPasswordButton = New System.Windows.Forms.Button
        Me.FilterPanel = New System.Windows.Forms.Panel
        Me.FilterLabel = New System.Windows.Forms.Label
        Me.FilterValueComboBox = New System.Windows.Forms.ComboBox
        Me.KeyLabel = New System.Windows.Forms.Label
        Me.MfrCodeTextBox = New System.Windows.Forms.TextBox
        Me.ValueLabel = New System.Windows.Forms.Label
        Me.PlantCodeTextBox = New System.Windows.Forms.TextBox
        Me.PrefixLabel = New System.Windows.Forms.Label
        Me.StationIdTextBox = New System.Windows.Forms.TextBox
        Me.DatePanel = New System.Windows.Forms.Panel
        Me.ModeLabel = New System.Windows.Forms.Label
        Me.Shift1StartTimePicker = New System.Windows.Forms.DateTimePicker
        Me.CategoryLabel = New System.Windows.Forms.Label
        Me.Shift2StartTimePicker = New System.Windows.Forms.DateTimePicker
        Me.EndDateLabel = New System.Windows.Forms.Label
        Me.Shift3StartTimePicker = New System.Windows.Forms.DateTimePicker
        Me.ButtonsPanel = New System.Windows.Forms.Panel
        Me.ReportDateLabel = New System.Windows.Forms.Label
        Me.HostIPAdrsTextBox = New System.Windows.Forms.TextBox
        Me.SearchLabel = New System.Windows.Forms.Label
        Me.StationNameTextBox = New System.Windows.Forms.TextBox
        Me.EmailNotificationPanel = New System.Windows.Forms.Panel
        Me.EnableTagsCheckBox = New System.Windows.Forms.CheckBox
        Me.TagPrefixLabel = New System.Windows.Forms.Label
        Me.TagPrefixTextBox = New System.Windows.Forms.TextBox
        Me.TagSuffixLabel = New System.Windows.Forms.Label
        Me.TagSuffixTextBox = New System.Windows.Forms.TextBox
        Me.FolderLabel = New System.Windows.Forms.Label
        Me.FolderTextBox = New System.Windows.Forms.TextBox
        Me.ExtensionLabel = New System.Windows.Forms.Label
        Me.ExtensionTextBox = New System.Windows.Forms.TextBox
        Me.BrowseButton = New System.Windows.Forms.Button
        Me.ContentPanel.SuspendLayout()
        Me.PagesPanel.SuspendLayout()
        Me.PreviewPanel.SuspendLayout()
        Me.OptionsPanel.SuspendLayout()
        Me.FilterPanel.SuspendLayout()
        Me.DatePanel.SuspendLayout()
        Me.ButtonsPanel.SuspendLayout()
        Me.EmailNotificationPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'OptionsTree
        '
        Me.OptionsTree.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2156), ConstantProvider.GetInt32(2160))
        Me.OptionsTree.Name = ResourceText.GetString(3850)
        TreeNode1.Name = ResourceText.GetString(3871)
        TreeNode1.Text = ResourceText.GetString(3706)
        TreeNode2.Name = ResourceText.GetString(3892)
        TreeNode2.Text = ResourceText.GetString(3721)
        TreeNode3.Name = ResourceText.GetString(3913)
        TreeNode3.Text = ResourceText.GetString(3738)
        TreeNode4.Name = ResourceText.GetString(3932)
        TreeNode4.Text = ResourceText.GetString(3751)
        TreeNode5.Name = ResourceText.GetString(3969)
        TreeNode5.Text = ResourceText.GetString(3689)
        TreeNode6.Name = ResourceText.GetString(3992)
        TreeNode6.Text = ResourceText.GetString(3786)
        TreeNode7.Name = ResourceText.GetString(4021)
        TreeNode7.Text = ResourceText.GetString(3811)
        Dim treeNodes As System.Windows.Forms.TreeNode() = New System.Windows.Forms.TreeNode(ConstantProvider.GetInt32(2164) - 1) {}
        treeNodes(ConstantProvider.GetInt32(2168)) = TreeNode1
        treeNodes(ConstantProvider.GetInt32(2172)) = TreeNode2
        treeNodes(ConstantProvider.GetInt32(2176)) = TreeNode3
        treeNodes(ConstantProvider.GetInt32(2180)) = TreeNode4
        treeNodes(ConstantProvider.GetInt32(2184)) = TreeNode5
        treeNodes(ConstantProvider.GetInt32(2188)) = TreeNode6
        treeNodes(ConstantProvider.GetInt32(2192)) = TreeNode7
        Me.OptionsTree.Nodes.AddRange(treeNodes)
        Me.OptionsTree.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2196), ConstantProvider.GetInt32(2200))
        Me.OptionsTree.TabIndex = ConstantProvider.GetInt32(2204)
        '
        'HeaderLabel
        '
        Me.HeaderLabel.Anchor = CType(ConstantProvider.GetInt32(2208), System.Windows.Forms.AnchorStyles)
        InstanceHolder1012.Invoke(Me.HeaderLabel, InstanceHolder048.Create())
        Me.HeaderLabel.Font = New System.Drawing.Font(ResourceText.GetString(399), ConstantProvider.GetSingle(2212), CType(ConstantProvider.GetInt32(2216), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(2220), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(2224)))
        Me.HeaderLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2228), ConstantProvider.GetInt32(2232))
        Me.HeaderLabel.Margin = New System.Windows.Forms.Padding(ConstantProvider.GetInt32(2236))
        Me.HeaderLabel.Name = ResourceText.GetString(4062)
        Me.HeaderLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2240), ConstantProvider.GetInt32(2244))
        Me.HeaderLabel.TabIndex = ConstantProvider.GetInt32(2248)
        Me.HeaderLabel.Text = ResourceText.GetString(4089)
        '
        'SubtitleLabel
        '
        Me.SubtitleLabel.Anchor = CType(ConstantProvider.GetInt32(2252), System.Windows.Forms.AnchorStyles)
        Me.SubtitleLabel.BorderStyle = CType(ConstantProvider.GetInt32(2256), System.Windows.Forms.BorderStyle)
        Me.SubtitleLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2260), ConstantProvider.GetInt32(2264))
        Me.SubtitleLabel.Name = ResourceText.GetString(312)
        Me.SubtitleLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2268), ConstantProvider.GetInt32(2272))
        Me.SubtitleLabel.TabIndex = ConstantProvider.GetInt32(2276)
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType(ConstantProvider.GetInt32(2280), System.Windows.Forms.AnchorStyles)
        Me.OkButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2284), ConstantProvider.GetInt32(2288))
        Me.OkButton.Name = ResourceText.GetString(260)
        Me.OkButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2292), ConstantProvider.GetInt32(2296))
        Me.OkButton.TabIndex = ConstantProvider.GetInt32(2300)
        Me.OkButton.Text = ResourceText.GetString(271)
        Me.OkButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(2304) <> 0
        '
        'CancelOptionsButton
        '
        Me.CancelOptionsButton.Anchor = CType(ConstantProvider.GetInt32(2308), System.Windows.Forms.AnchorStyles)
        Me.CancelOptionsButton.DialogResult = CType(ConstantProvider.GetInt32(2312), System.Windows.Forms.DialogResult)
        Me.CancelOptionsButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2316), ConstantProvider.GetInt32(2320))
        Me.CancelOptionsButton.Name = ResourceText.GetString(278)
        Me.CancelOptionsButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2324), ConstantProvider.GetInt32(2328))
        Me.CancelOptionsButton.TabIndex = ConstantProvider.GetInt32(2332)
        Me.CancelOptionsButton.Text = ResourceText.GetString(297)
        Me.CancelOptionsButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(2336) <> 0
        '
        'ContentPanel
        '
        Me.ContentPanel.Controls.Add(Me.DelimiterLabel)
        Me.ContentPanel.Controls.Add(Me.SQLConnectionStringTextBox)
        Me.ContentPanel.Controls.Add(Me.SQLTestButton)
        Me.ContentPanel.Dock = CType(ConstantProvider.GetInt32(2340), System.Windows.Forms.DockStyle)
        Me.ContentPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2344), ConstantProvider.GetInt32(2348))
        Me.ContentPanel.Name = ResourceText.GetString(4150)
        Me.ContentPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2352), ConstantProvider.GetInt32(2356))
        Me.ContentPanel.TabIndex = ConstantProvider.GetInt32(2360)
        '
        'DelimiterLabel
        '
        Me.DelimiterLabel.AutoSize = ConstantProvider.GetInt32(2364) <> 0
        Me.DelimiterLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2368), ConstantProvider.GetInt32(2372))
        Me.DelimiterLabel.Name = ResourceText.GetString(4179)
        Me.DelimiterLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2376), ConstantProvider.GetInt32(2380))
        Me.DelimiterLabel.TabIndex = ConstantProvider.GetInt32(2384)
        Me.DelimiterLabel.Text = ResourceText.GetString(4224)
        '
        'SQLConnectionStringTextBox
        '
        Me.SQLConnectionStringTextBox.Anchor = CType(ConstantProvider.GetInt32(2388), System.Windows.Forms.AnchorStyles)
        Me.SQLConnectionStringTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2392), ConstantProvider.GetInt32(2396))
        Me.SQLConnectionStringTextBox.Name = ResourceText.GetString(4281)
        Me.SQLConnectionStringTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2400), ConstantProvider.GetInt32(2404))
        Me.SQLConnectionStringTextBox.TabIndex = ConstantProvider.GetInt32(2408)
        '
        'SQLTestButton
        '
        Me.SQLTestButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2412), ConstantProvider.GetInt32(2416))
        Me.SQLTestButton.Name = ResourceText.GetString(4326)
        Me.SQLTestButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2420), ConstantProvider.GetInt32(2424))
        Me.SQLTestButton.TabIndex = ConstantProvider.GetInt32(2428)
        Me.SQLTestButton.Text = ResourceText.GetString(4347)
        Me.SQLTestButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(2432) <> 0
        '
        'PagesPanel
        '
        Me.PagesPanel.Anchor = CType(ConstantProvider.GetInt32(2436), System.Windows.Forms.AnchorStyles)
        Me.PagesPanel.Controls.Add(Me.FilterPanel)
        Me.PagesPanel.Controls.Add(Me.ContentPanel)
        Me.PagesPanel.Controls.Add(Me.PreviewPanel)
        Me.PagesPanel.Controls.Add(Me.OptionsPanel)
        Me.PagesPanel.Controls.Add(Me.DatePanel)
        Me.PagesPanel.Controls.Add(Me.ButtonsPanel)
        Me.PagesPanel.Controls.Add(Me.EmailNotificationPanel)
        Me.PagesPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2440), ConstantProvider.GetInt32(2444))
        Me.PagesPanel.Name = ResourceText.GetString(4392)
        Me.PagesPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2448), ConstantProvider.GetInt32(2452))
        Me.PagesPanel.TabIndex = ConstantProvider.GetInt32(2456)
        '
        'PreviewPanel
        '
        Me.PreviewPanel.Controls.Add(Me.StartDateLabel)
        Me.PreviewPanel.Controls.Add(Me.Rg900SerialNumberComboBox)
        Me.PreviewPanel.Controls.Add(Me.Rg900PowerLabel)
        Me.PreviewPanel.Controls.Add(Me.Rg900PowerTextBox)
        Me.PreviewPanel.Controls.Add(Me.Rg900PowerUoMLabel)
        Me.PreviewPanel.Controls.Add(Me.TestConnectionButton)
        Me.PreviewPanel.Controls.Add(Me.InfoLabel)
        Me.PreviewPanel.Controls.Add(Me.GroupLabel)
        Me.PreviewPanel.Dock = CType(ConstantProvider.GetInt32(2460), System.Windows.Forms.DockStyle)
        Me.PreviewPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2464), ConstantProvider.GetInt32(2468))
        Me.PreviewPanel.Name = ResourceText.GetString(4413)
        Me.PreviewPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2472), ConstantProvider.GetInt32(2476))
        Me.PreviewPanel.TabIndex = ConstantProvider.GetInt32(2480)
        '
        'StartDateLabel
        '
        Me.StartDateLabel.AutoSize = ConstantProvider.GetInt32(2484) <> 0
        Me.StartDateLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2488), ConstantProvider.GetInt32(2492))
        Me.StartDateLabel.Name = ResourceText.GetString(4450)
        Me.StartDateLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2496), ConstantProvider.GetInt32(2500))
        Me.StartDateLabel.TabIndex = ConstantProvider.GetInt32(2504)
        Me.StartDateLabel.Text = ResourceText.GetString(4491)
        '
        'Rg900SerialNumberComboBox
        '
        Me.Rg900SerialNumberComboBox.DropDownStyle = CType(ConstantProvider.GetInt32(2508), System.Windows.Forms.ComboBoxStyle)
        Me.Rg900SerialNumberComboBox.FormattingEnabled = ConstantProvider.GetInt32(2512) <> 0
        Me.Rg900SerialNumberComboBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2516), ConstantProvider.GetInt32(2520))
        Me.Rg900SerialNumberComboBox.Name = ResourceText.GetString(4510)
        Me.Rg900SerialNumberComboBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2524), ConstantProvider.GetInt32(2528))
        Me.Rg900SerialNumberComboBox.TabIndex = ConstantProvider.GetInt32(2532)
        '
        'Rg900PowerLabel
        '
        Me.Rg900PowerLabel.AutoSize = ConstantProvider.GetInt32(2536) <> 0
        Me.Rg900PowerLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2540), ConstantProvider.GetInt32(2544))
        Me.Rg900PowerLabel.Name = ResourceText.GetString(4551)
        Me.Rg900PowerLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2548), ConstantProvider.GetInt32(2552))
        Me.Rg900PowerLabel.TabIndex = ConstantProvider.GetInt32(2556)
        Me.Rg900PowerLabel.Text = ResourceText.GetString(4578)
        '
        'Rg900PowerTextBox
        '
        Me.Rg900PowerTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2560), ConstantProvider.GetInt32(2564))
        Me.Rg900PowerTextBox.Name = ResourceText.GetString(4591)
        Me.Rg900PowerTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2568), ConstantProvider.GetInt32(2572))
        Me.Rg900PowerTextBox.TabIndex = ConstantProvider.GetInt32(2576)
        '
        'Rg900PowerUoMLabel
        '
        Me.Rg900PowerUoMLabel.AutoSize = ConstantProvider.GetInt32(2580) <> 0
        Me.Rg900PowerUoMLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2584), ConstantProvider.GetInt32(2588))
        Me.Rg900PowerUoMLabel.Name = ResourceText.GetString(4618)
        Me.Rg900PowerUoMLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2592), ConstantProvider.GetInt32(2596))
        Me.Rg900PowerUoMLabel.TabIndex = ConstantProvider.GetInt32(2600)
        Me.Rg900PowerUoMLabel.Text = ResourceText.GetString(4651)
        '
        'TestConnectionButton
        '
        Me.TestConnectionButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2604), ConstantProvider.GetInt32(2608))
        Me.TestConnectionButton.Name = ResourceText.GetString(4658)
        Me.TestConnectionButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2612), ConstantProvider.GetInt32(2616))
        Me.TestConnectionButton.TabIndex = ConstantProvider.GetInt32(2620)
        Me.TestConnectionButton.Text = ResourceText.GetString(4693)
        Me.TestConnectionButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(2624) <> 0
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = ConstantProvider.GetInt32(2628) <> 0
        Me.InfoLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2632), ConstantProvider.GetInt32(2636))
        Me.InfoLabel.Name = ResourceText.GetString(4726)
        Me.InfoLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2640), ConstantProvider.GetInt32(2644))
        Me.InfoLabel.TabIndex = ConstantProvider.GetInt32(2648)
        Me.InfoLabel.Text = ResourceText.GetString(4755)
        '
        'GroupLabel
        '
        Me.GroupLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2652), ConstantProvider.GetInt32(2656))
        Me.GroupLabel.Name = ResourceText.GetString(4772)
        Me.GroupLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2660), ConstantProvider.GetInt32(2664))
        Me.GroupLabel.TabIndex = ConstantProvider.GetInt32(2668)
        Me.GroupLabel.Text = ResourceText.GetString(4797)
        '
        'OptionsPanel
        '
        Me.OptionsPanel.Controls.Add(Me.CurrentPasswordLabel)
        Me.OptionsPanel.Controls.Add(Me.CurrentPasswordTextBox)
        Me.OptionsPanel.Controls.Add(Me.NoteLabel)
        Me.OptionsPanel.Controls.Add(Me.NewPasswordTextBox)
        Me.OptionsPanel.Controls.Add(Me.ColorLabel)
        Me.OptionsPanel.Controls.Add(Me.ConfirmPasswordTextBox)
        Me.OptionsPanel.Controls.Add(Me.SetNewPasswordButton)
        Me.OptionsPanel.Dock = CType(ConstantProvider.GetInt32(2672), System.Windows.Forms.DockStyle)
        Me.OptionsPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2676), ConstantProvider.GetInt32(2680))
        Me.OptionsPanel.Name = ResourceText.GetString(4810)
        Me.OptionsPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2684), ConstantProvider.GetInt32(2688))
        Me.OptionsPanel.TabIndex = ConstantProvider.GetInt32(2692)
        '
        'CurrentPasswordLabel
        '
        Me.CurrentPasswordLabel.AutoSize = ConstantProvider.GetInt32(2696) <> 0
        Me.CurrentPasswordLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2700), ConstantProvider.GetInt32(2704))
        Me.CurrentPasswordLabel.Name = ResourceText.GetString(4833)
        Me.CurrentPasswordLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2708), ConstantProvider.GetInt32(2712))
        Me.CurrentPasswordLabel.TabIndex = ConstantProvider.GetInt32(2716)
        Me.CurrentPasswordLabel.Text = ResourceText.GetString(4870)
        '
        'CurrentPasswordTextBox
        '
        Me.CurrentPasswordTextBox.Anchor = CType(ConstantProvider.GetInt32(2720), System.Windows.Forms.AnchorStyles)
        Me.CurrentPasswordTextBox.Font = New System.Drawing.Font(ResourceText.GetString(226), ConstantProvider.GetSingle(2724), CType(ConstantProvider.GetInt32(2728), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(2732), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(2736)))
        Me.CurrentPasswordTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2740), ConstantProvider.GetInt32(2744))
        Me.CurrentPasswordTextBox.Name = ResourceText.GetString(4905)
        Me.CurrentPasswordTextBox.PasswordChar = ChrW(ConstantProvider.GetInt32(2748))
        Me.CurrentPasswordTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2752), ConstantProvider.GetInt32(2756))
        Me.CurrentPasswordTextBox.TabIndex = ConstantProvider.GetInt32(2760)
        '
        'NoteLabel
        '
        Me.NoteLabel.AutoSize = ConstantProvider.GetInt32(2764) <> 0
        Me.NoteLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2768), ConstantProvider.GetInt32(2772))
        Me.NoteLabel.Name = ResourceText.GetString(4942)
        Me.NoteLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2776), ConstantProvider.GetInt32(2780))
        Me.NoteLabel.TabIndex = ConstantProvider.GetInt32(2784)
        Me.NoteLabel.Text = ResourceText.GetString(4973)
        '
        'NewPasswordTextBox
        '
        Me.NewPasswordTextBox.Anchor = CType(ConstantProvider.GetInt32(2788), System.Windows.Forms.AnchorStyles)
        Me.NewPasswordTextBox.Font = New System.Drawing.Font(ResourceText.GetString(226), ConstantProvider.GetSingle(2792), CType(ConstantProvider.GetInt32(2796), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(2800), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(2804)))
        Me.NewPasswordTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2808), ConstantProvider.GetInt32(2812))
        Me.NewPasswordTextBox.Name = ResourceText.GetString(5000)
        Me.NewPasswordTextBox.PasswordChar = ChrW(ConstantProvider.GetInt32(2816))
        Me.NewPasswordTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2820), ConstantProvider.GetInt32(2824))
        Me.NewPasswordTextBox.TabIndex = ConstantProvider.GetInt32(2828)
        '
        'ColorLabel
        '
        Me.ColorLabel.AutoSize = ConstantProvider.GetInt32(2832) <> 0
        Me.ColorLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2836), ConstantProvider.GetInt32(2840))
        Me.ColorLabel.Name = ResourceText.GetString(5031)
        Me.ColorLabel.RightToLeft = CType(ConstantProvider.GetInt32(2844), System.Windows.Forms.RightToLeft)
        Me.ColorLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2848), ConstantProvider.GetInt32(2852))
        Me.ColorLabel.TabIndex = ConstantProvider.GetInt32(2856)
        Me.ColorLabel.Text = ResourceText.GetString(5062)
        '
        'ConfirmPasswordTextBox
        '
        Me.ConfirmPasswordTextBox.Anchor = CType(ConstantProvider.GetInt32(2860), System.Windows.Forms.AnchorStyles)
        Me.ConfirmPasswordTextBox.Font = New System.Drawing.Font(ResourceText.GetString(226), ConstantProvider.GetSingle(2864), CType(ConstantProvider.GetInt32(2868), System.Drawing.FontStyle), CType(ConstantProvider.GetInt32(2872), System.Drawing.GraphicsUnit), CByte(ConstantProvider.GetInt32(2876)))
        Me.ConfirmPasswordTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2880), ConstantProvider.GetInt32(2884))
        Me.ConfirmPasswordTextBox.Name = ResourceText.GetString(5107)
        Me.ConfirmPasswordTextBox.PasswordChar = ChrW(ConstantProvider.GetInt32(2888))
        Me.ConfirmPasswordTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2892), ConstantProvider.GetInt32(2896))
        Me.ConfirmPasswordTextBox.TabIndex = ConstantProvider.GetInt32(2900)
        '
        'SetNewPasswordButton
        '
        Me.SetNewPasswordButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2904), ConstantProvider.GetInt32(2908))
        Me.SetNewPasswordButton.Name = ResourceText.GetString(5138)
        Me.SetNewPasswordButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2912), ConstantProvider.GetInt32(2916))
        Me.SetNewPasswordButton.TabIndex = ConstantProvider.GetInt32(2920)
        Me.SetNewPasswordButton.Text = ResourceText.GetString(5173)
        Me.SetNewPasswordButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(2924) <> 0
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.FilterLabel)
        Me.FilterPanel.Controls.Add(Me.FilterValueComboBox)
        Me.FilterPanel.Controls.Add(Me.KeyLabel)
        Me.FilterPanel.Controls.Add(Me.MfrCodeTextBox)
        Me.FilterPanel.Controls.Add(Me.ValueLabel)
        Me.FilterPanel.Controls.Add(Me.PlantCodeTextBox)
        Me.FilterPanel.Controls.Add(Me.PrefixLabel)
        Me.FilterPanel.Controls.Add(Me.StationIdTextBox)
        Me.FilterPanel.Dock = CType(ConstantProvider.GetInt32(2928), System.Windows.Forms.DockStyle)
        Me.FilterPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2932), ConstantProvider.GetInt32(2936))
        Me.FilterPanel.Name = ResourceText.GetString(5206)
        Me.FilterPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2940), ConstantProvider.GetInt32(2944))
        Me.FilterPanel.TabIndex = ConstantProvider.GetInt32(2948)
        '
        'FilterLabel
        '
        Me.FilterLabel.AutoSize = ConstantProvider.GetInt32(2952) <> 0
        Me.FilterLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2956), ConstantProvider.GetInt32(2960))
        Me.FilterLabel.Name = ResourceText.GetString(5227)
        Me.FilterLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2964), ConstantProvider.GetInt32(2968))
        Me.FilterLabel.TabIndex = ConstantProvider.GetInt32(2972)
        Me.FilterLabel.Text = ResourceText.GetString(5256)
        '
        'FilterValueComboBox
        '
        Me.FilterValueComboBox.DropDownStyle = CType(ConstantProvider.GetInt32(2976), System.Windows.Forms.ComboBoxStyle)
        Me.FilterValueComboBox.FormattingEnabled = ConstantProvider.GetInt32(2980) <> 0
        Me.FilterValueComboBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(2984), ConstantProvider.GetInt32(2988))
        Me.FilterValueComboBox.Name = ResourceText.GetString(5283)
        Me.FilterValueComboBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(2992), ConstantProvider.GetInt32(2996))
        Me.FilterValueComboBox.TabIndex = ConstantProvider.GetInt32(3000)
        '
        'KeyLabel
        '
        Me.KeyLabel.AutoSize = ConstantProvider.GetInt32(3004) <> 0
        Me.KeyLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3008), ConstantProvider.GetInt32(3012))
        Me.KeyLabel.Name = ResourceText.GetString(5312)
        Me.KeyLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3016), ConstantProvider.GetInt32(3020))
        Me.KeyLabel.TabIndex = ConstantProvider.GetInt32(3024)
        Me.KeyLabel.Text = ResourceText.GetString(5333)
        '
        'MfrCodeTextBox
        '
        Me.MfrCodeTextBox.Anchor = CType(ConstantProvider.GetInt32(3028), System.Windows.Forms.AnchorStyles)
        Me.MfrCodeTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3032), ConstantProvider.GetInt32(3036))
        Me.MfrCodeTextBox.Name = ResourceText.GetString(5352)
        Me.MfrCodeTextBox.ReadOnly = ConstantProvider.GetInt32(3040) <> 0
        Me.MfrCodeTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3044), ConstantProvider.GetInt32(3048))
        Me.MfrCodeTextBox.TabIndex = ConstantProvider.GetInt32(3052)
        '
        'ValueLabel
        '
        Me.ValueLabel.AutoSize = ConstantProvider.GetInt32(3056) <> 0
        Me.ValueLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3060), ConstantProvider.GetInt32(3064))
        Me.ValueLabel.Name = ResourceText.GetString(5373)
        Me.ValueLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3068), ConstantProvider.GetInt32(3072))
        Me.ValueLabel.TabIndex = ConstantProvider.GetInt32(3076)
        Me.ValueLabel.Text = ResourceText.GetString(5398)
        '
        'PlantCodeTextBox
        '
        Me.PlantCodeTextBox.Anchor = CType(ConstantProvider.GetInt32(3080), System.Windows.Forms.AnchorStyles)
        Me.PlantCodeTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3084), ConstantProvider.GetInt32(3088))
        Me.PlantCodeTextBox.Name = ResourceText.GetString(5421)
        Me.PlantCodeTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3092), ConstantProvider.GetInt32(3096))
        Me.PlantCodeTextBox.TabIndex = ConstantProvider.GetInt32(3100)
        '
        'PrefixLabel
        '
        Me.PrefixLabel.AutoSize = ConstantProvider.GetInt32(3104) <> 0
        Me.PrefixLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3108), ConstantProvider.GetInt32(3112))
        Me.PrefixLabel.Name = ResourceText.GetString(5446)
        Me.PrefixLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3116), ConstantProvider.GetInt32(3120))
        Me.PrefixLabel.TabIndex = ConstantProvider.GetInt32(3124)
        Me.PrefixLabel.Text = ResourceText.GetString(5471)
        '
        'StationIdTextBox
        '
        Me.StationIdTextBox.Anchor = CType(ConstantProvider.GetInt32(3128), System.Windows.Forms.AnchorStyles)
        Me.StationIdTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3132), ConstantProvider.GetInt32(3136))
        Me.StationIdTextBox.Name = ResourceText.GetString(5496)
        Me.StationIdTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3140), ConstantProvider.GetInt32(3144))
        Me.StationIdTextBox.TabIndex = ConstantProvider.GetInt32(3148)
        '
        'DatePanel
        '
        Me.DatePanel.Controls.Add(Me.ModeLabel)
        Me.DatePanel.Controls.Add(Me.Shift1StartTimePicker)
        Me.DatePanel.Controls.Add(Me.CategoryLabel)
        Me.DatePanel.Controls.Add(Me.Shift2StartTimePicker)
        Me.DatePanel.Controls.Add(Me.EndDateLabel)
        Me.DatePanel.Controls.Add(Me.Shift3StartTimePicker)
        Me.DatePanel.Dock = CType(ConstantProvider.GetInt32(3152), System.Windows.Forms.DockStyle)
        Me.DatePanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3156), ConstantProvider.GetInt32(3160))
        Me.DatePanel.Name = ResourceText.GetString(5521)
        Me.DatePanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3164), ConstantProvider.GetInt32(3168))
        Me.DatePanel.TabIndex = ConstantProvider.GetInt32(3172)
        '
        'ModeLabel
        '
        Me.ModeLabel.AutoSize = ConstantProvider.GetInt32(3176) <> 0
        Me.ModeLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3180), ConstantProvider.GetInt32(3184))
        Me.ModeLabel.Name = ResourceText.GetString(5540)
        Me.ModeLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3188), ConstantProvider.GetInt32(3192))
        Me.ModeLabel.TabIndex = ConstantProvider.GetInt32(3196)
        Me.ModeLabel.Text = ResourceText.GetString(5577)
        '
        'Shift1StartTimePicker
        '
        Me.Shift1StartTimePicker.Format = CType(ConstantProvider.GetInt32(3200), System.Windows.Forms.DateTimePickerFormat)
        Me.Shift1StartTimePicker.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3204), ConstantProvider.GetInt32(3208))
        Me.Shift1StartTimePicker.Name = ResourceText.GetString(5606)
        Me.Shift1StartTimePicker.ShowCheckBox = ConstantProvider.GetInt32(3212) <> 0
        Me.Shift1StartTimePicker.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3216), ConstantProvider.GetInt32(3220))
        Me.Shift1StartTimePicker.TabIndex = ConstantProvider.GetInt32(3224)
        Me.Shift1StartTimePicker.Value = New Date(ConstantProvider.GetInt32(3228), ConstantProvider.GetInt32(3232), ConstantProvider.GetInt32(3236), ConstantProvider.GetInt32(3240), ConstantProvider.GetInt32(3244), ConstantProvider.GetInt32(3248), ConstantProvider.GetInt32(3252))
        '
        'CategoryLabel
        '
        Me.CategoryLabel.AutoSize = ConstantProvider.GetInt32(3256) <> 0
        Me.CategoryLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3260), ConstantProvider.GetInt32(3264))
        Me.CategoryLabel.Name = ResourceText.GetString(5643)
        Me.CategoryLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3268), ConstantProvider.GetInt32(3272))
        Me.CategoryLabel.TabIndex = ConstantProvider.GetInt32(3276)
        Me.CategoryLabel.Text = ResourceText.GetString(5680)
        '
        'Shift2StartTimePicker
        '
        Me.Shift2StartTimePicker.Format = CType(ConstantProvider.GetInt32(3280), System.Windows.Forms.DateTimePickerFormat)
        Me.Shift2StartTimePicker.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3284), ConstantProvider.GetInt32(3288))
        Me.Shift2StartTimePicker.Name = ResourceText.GetString(5709)
        Me.Shift2StartTimePicker.ShowCheckBox = ConstantProvider.GetInt32(3292) <> 0
        Me.Shift2StartTimePicker.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3296), ConstantProvider.GetInt32(3300))
        Me.Shift2StartTimePicker.TabIndex = ConstantProvider.GetInt32(3304)
        Me.Shift2StartTimePicker.Value = New Date(ConstantProvider.GetInt32(3308), ConstantProvider.GetInt32(3312), ConstantProvider.GetInt32(3316), ConstantProvider.GetInt32(3320), ConstantProvider.GetInt32(3324), ConstantProvider.GetInt32(3328), ConstantProvider.GetInt32(3332))
        '
        'EndDateLabel
        '
        Me.EndDateLabel.AutoSize = ConstantProvider.GetInt32(3336) <> 0
        Me.EndDateLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3340), ConstantProvider.GetInt32(3344))
        Me.EndDateLabel.Name = ResourceText.GetString(5746)
        Me.EndDateLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3348), ConstantProvider.GetInt32(3352))
        Me.EndDateLabel.TabIndex = ConstantProvider.GetInt32(3356)
        Me.EndDateLabel.Text = ResourceText.GetString(5783)
        '
        'Shift3StartTimePicker
        '
        Me.Shift3StartTimePicker.Format = CType(ConstantProvider.GetInt32(3360), System.Windows.Forms.DateTimePickerFormat)
        Me.Shift3StartTimePicker.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3364), ConstantProvider.GetInt32(3368))
        Me.Shift3StartTimePicker.Name = ResourceText.GetString(5812)
        Me.Shift3StartTimePicker.ShowCheckBox = ConstantProvider.GetInt32(3372) <> 0
        Me.Shift3StartTimePicker.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3376), ConstantProvider.GetInt32(3380))
        Me.Shift3StartTimePicker.TabIndex = ConstantProvider.GetInt32(3384)
        Me.Shift3StartTimePicker.Value = New Date(ConstantProvider.GetInt32(3388), ConstantProvider.GetInt32(3392), ConstantProvider.GetInt32(3396), ConstantProvider.GetInt32(3400), ConstantProvider.GetInt32(3404), ConstantProvider.GetInt32(3408), ConstantProvider.GetInt32(3412))
        '
        'ButtonsPanel
        '
        Me.ButtonsPanel.Controls.Add(Me.ReportDateLabel)
        Me.ButtonsPanel.Controls.Add(Me.HostIPAdrsTextBox)
        Me.ButtonsPanel.Controls.Add(Me.SearchLabel)
        Me.ButtonsPanel.Controls.Add(Me.StationNameTextBox)
        Me.ButtonsPanel.Dock = CType(ConstantProvider.GetInt32(3416), System.Windows.Forms.DockStyle)
        Me.ButtonsPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3420), ConstantProvider.GetInt32(3424))
        Me.ButtonsPanel.Name = ResourceText.GetString(5849)
        Me.ButtonsPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3428), ConstantProvider.GetInt32(3432))
        Me.ButtonsPanel.TabIndex = ConstantProvider.GetInt32(3436)
        '
        'ReportDateLabel
        '
        Me.ReportDateLabel.AutoSize = ConstantProvider.GetInt32(3440) <> 0
        Me.ReportDateLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3444), ConstantProvider.GetInt32(3448))
        Me.ReportDateLabel.Name = ResourceText.GetString(5870)
        Me.ReportDateLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3452), ConstantProvider.GetInt32(3456))
        Me.ReportDateLabel.TabIndex = ConstantProvider.GetInt32(3460)
        Me.ReportDateLabel.Text = ResourceText.GetString(5897)
        '
        'HostIPAdrsTextBox
        '
        Me.HostIPAdrsTextBox.Anchor = CType(ConstantProvider.GetInt32(3464), System.Windows.Forms.AnchorStyles)
        Me.HostIPAdrsTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3468), ConstantProvider.GetInt32(3472))
        Me.HostIPAdrsTextBox.Name = ResourceText.GetString(5930)
        Me.HostIPAdrsTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3476), ConstantProvider.GetInt32(3480))
        Me.HostIPAdrsTextBox.TabIndex = ConstantProvider.GetInt32(3484)
        '
        'SearchLabel
        '
        Me.SearchLabel.AutoSize = ConstantProvider.GetInt32(3488) <> 0
        Me.SearchLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3492), ConstantProvider.GetInt32(3496))
        Me.SearchLabel.Name = ResourceText.GetString(5957)
        Me.SearchLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3500), ConstantProvider.GetInt32(3504))
        Me.SearchLabel.TabIndex = ConstantProvider.GetInt32(3508)
        Me.SearchLabel.Text = ResourceText.GetString(5986)
        '
        'StationNameTextBox
        '
        Me.StationNameTextBox.Anchor = CType(ConstantProvider.GetInt32(3512), System.Windows.Forms.AnchorStyles)
        Me.StationNameTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3516), ConstantProvider.GetInt32(3520))
        Me.StationNameTextBox.Name = ResourceText.GetString(6015)
        Me.StationNameTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3524), ConstantProvider.GetInt32(3528))
        Me.StationNameTextBox.TabIndex = ConstantProvider.GetInt32(3532)
        '
        'EmailNotificationPanel
        '
        Me.EmailNotificationPanel.Controls.Add(Me.EnableTagsCheckBox)
        Me.EmailNotificationPanel.Controls.Add(Me.TagPrefixLabel)
        Me.EmailNotificationPanel.Controls.Add(Me.TagPrefixTextBox)
        Me.EmailNotificationPanel.Controls.Add(Me.TagSuffixLabel)
        Me.EmailNotificationPanel.Controls.Add(Me.TagSuffixTextBox)
        Me.EmailNotificationPanel.Controls.Add(Me.FolderLabel)
        Me.EmailNotificationPanel.Controls.Add(Me.FolderTextBox)
        Me.EmailNotificationPanel.Controls.Add(Me.ExtensionLabel)
        Me.EmailNotificationPanel.Controls.Add(Me.ExtensionTextBox)
        Me.EmailNotificationPanel.Controls.Add(Me.BrowseButton)
        Me.EmailNotificationPanel.Dock = CType(ConstantProvider.GetInt32(3536), System.Windows.Forms.DockStyle)
        Me.EmailNotificationPanel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3540), ConstantProvider.GetInt32(3544))
        Me.EmailNotificationPanel.Name = ResourceText.GetString(6044)
        Me.EmailNotificationPanel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3548), ConstantProvider.GetInt32(3552))
        Me.EmailNotificationPanel.TabIndex = ConstantProvider.GetInt32(3556)
        '
        'EnableTagsCheckBox
        '
        Me.EnableTagsCheckBox.AutoSize = ConstantProvider.GetInt32(3560) <> 0
        Me.EnableTagsCheckBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3564), ConstantProvider.GetInt32(3568))
        Me.EnableTagsCheckBox.Name = ResourceText.GetString(6085)
        Me.EnableTagsCheckBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3572), ConstantProvider.GetInt32(3576))
        Me.EnableTagsCheckBox.TabIndex = ConstantProvider.GetInt32(3580)
        Me.EnableTagsCheckBox.Text = ResourceText.GetString(6140)
        Me.EnableTagsCheckBox.UseVisualStyleBackColor = ConstantProvider.GetInt32(3584) <> 0
        '
        'TagPrefixLabel
        '
        Me.TagPrefixLabel.AutoSize = ConstantProvider.GetInt32(3588) <> 0
        Me.TagPrefixLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3592), ConstantProvider.GetInt32(3596))
        Me.TagPrefixLabel.Name = ResourceText.GetString(6197)
        Me.TagPrefixLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3600), ConstantProvider.GetInt32(3604))
        Me.TagPrefixLabel.TabIndex = ConstantProvider.GetInt32(3608)
        Me.TagPrefixLabel.Text = ResourceText.GetString(6232)
        '
        'TagPrefixTextBox
        '
        Me.TagPrefixTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3612), ConstantProvider.GetInt32(3616))
        Me.TagPrefixTextBox.Name = ResourceText.GetString(6267)
        Me.TagPrefixTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3620), ConstantProvider.GetInt32(3624))
        Me.TagPrefixTextBox.TabIndex = ConstantProvider.GetInt32(3628)
        '
        'TagSuffixLabel
        '
        Me.TagSuffixLabel.AutoSize = ConstantProvider.GetInt32(3632) <> 0
        Me.TagSuffixLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3636), ConstantProvider.GetInt32(3640))
        Me.TagSuffixLabel.Name = ResourceText.GetString(6302)
        Me.TagSuffixLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3644), ConstantProvider.GetInt32(3648))
        Me.TagSuffixLabel.TabIndex = ConstantProvider.GetInt32(3652)
        Me.TagSuffixLabel.Text = ResourceText.GetString(6325)
        '
        'TagSuffixTextBox
        '
        Me.TagSuffixTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3656), ConstantProvider.GetInt32(3660))
        Me.TagSuffixTextBox.Name = ResourceText.GetString(6354)
        Me.TagSuffixTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3664), ConstantProvider.GetInt32(3668))
        Me.TagSuffixTextBox.TabIndex = ConstantProvider.GetInt32(3672)
        '
        'FolderLabel
        '
        Me.FolderLabel.AutoSize = ConstantProvider.GetInt32(3676) <> 0
        Me.FolderLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3680), ConstantProvider.GetInt32(3684))
        Me.FolderLabel.Name = ResourceText.GetString(6383)
        Me.FolderLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3688), ConstantProvider.GetInt32(3692))
        Me.FolderLabel.TabIndex = ConstantProvider.GetInt32(3696)
        Me.FolderLabel.Text = ResourceText.GetString(6408)
        '
        'FolderTextBox
        '
        Me.FolderTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3700), ConstantProvider.GetInt32(3704))
        Me.FolderTextBox.Name = ResourceText.GetString(6433)
        Me.FolderTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3708), ConstantProvider.GetInt32(3712))
        Me.FolderTextBox.TabIndex = ConstantProvider.GetInt32(3716)
        '
        'ExtensionLabel
        '
        Me.ExtensionLabel.AutoSize = ConstantProvider.GetInt32(3720) <> 0
        Me.ExtensionLabel.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3724), ConstantProvider.GetInt32(3728))
        Me.ExtensionLabel.Name = ResourceText.GetString(6458)
        Me.ExtensionLabel.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3732), ConstantProvider.GetInt32(3736))
        Me.ExtensionLabel.TabIndex = ConstantProvider.GetInt32(3740)
        Me.ExtensionLabel.Text = ResourceText.GetString(6479)
        '
        'ExtensionTextBox
        '
        Me.ExtensionTextBox.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3744), ConstantProvider.GetInt32(3748))
        Me.ExtensionTextBox.Name = ResourceText.GetString(6498)
        Me.ExtensionTextBox.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3752), ConstantProvider.GetInt32(3756))
        Me.ExtensionTextBox.TabIndex = ConstantProvider.GetInt32(3760)
        '
        'BrowseButton
        '
        Me.BrowseButton.Location = New System.Drawing.Point(ConstantProvider.GetInt32(3764), ConstantProvider.GetInt32(3768))
        Me.BrowseButton.Name = ResourceText.GetString(6519)
        Me.BrowseButton.Size = New System.Drawing.Size(ConstantProvider.GetInt32(3772), ConstantProvider.GetInt32(3776))
        Me.BrowseButton.TabIndex = ConstantProvider.GetInt32(3780)
        Me.BrowseButton.Text = ResourceText.GetString(6552)
        Me.BrowseButton.TextAlign = CType(ConstantProvider.GetInt32(3784), System.Drawing.ContentAlignment)
        Me.BrowseButton.UseVisualStyleBackColor = ConstantProvider.GetInt32(3788) <> 0
        '
        'frmOptions
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleMode = CType(ConstantProvider.GetInt32(3792), System.Windows.Forms.AutoScaleMode)
        MyBase.CancelButton = Me.CancelOptionsButton
        Me.ClientSize = New System.Drawing.Size(ConstantProvider.GetInt32(3796), ConstantProvider.GetInt32(3800))
        Me.Controls.Add(Me.OptionsTree)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.PagesPanel)
        Me.Controls.Add(Me.SubtitleLabel)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.CancelOptionsButton)
        Me.FormBorderStyle = CType(ConstantProvider.GetInt32(3804), System.Windows.Forms.FormBorderStyle)
        Me.Icon = CType(resources.GetObject(ResourceText.GetString(1983)), System.Drawing.Icon)
        Me.MaximizeBox = ConstantProvider.GetInt32(3808) <> 0
        Me.MinimizeBox = ConstantProvider.GetInt32(3812) <> 0
        Me.Name = ResourceText.GetString(6585)
        Me.ShowInTaskbar = ConstantProvider.GetInt32(3816) <> 0
        Me.StartPosition = CType(ConstantProvider.GetInt32(3820), System.Windows.Forms.FormStartPosition)
        Me.Text = ResourceText.GetString(6606)
        Me.ContentPanel.ResumeLayout(ConstantProvider.GetInt32(3824) <> 0)
        Me.ContentPanel.PerformLayout()
        Me.PagesPanel.ResumeLayout(ConstantProvider.GetInt32(3828) <> 0)
        Me.PreviewPanel.ResumeLayout(ConstantProvider.GetInt32(3832) <> 0)
        Me.PreviewPanel.PerformLayout()
        Me.OptionsPanel.ResumeLayout(ConstantProvider.GetInt32(3836) <> 0)
        Me.OptionsPanel.PerformLayout()
        Me.FilterPanel.ResumeLayout(ConstantProvider.GetInt32(3840) <> 0)
        Me.FilterPanel.PerformLayout()
        Me.DatePanel.ResumeLayout(ConstantProvider.GetInt32(3844) <> 0)
        Me.DatePanel.PerformLayout()
        Me.ButtonsPanel.ResumeLayout(ConstantProvider.GetInt32(3848) <> 0)
        Me.ButtonsPanel.PerformLayout()
        Me.EmailNotificationPanel.ResumeLayout(ConstantProvider.GetInt32(3852) <> 0)
        Me.EmailNotificationPanel.PerformLayout()
        Me.ResumeLayout(ConstantProvider.GetInt32(3856) <> 0)

    End Sub

End Class
