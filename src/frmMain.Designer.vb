Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents ReadTagsStartStopButton As System.Windows.Forms.Button
    Friend WithEvents ItemNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WriteTagButton As System.Windows.Forms.Button
    Friend WithEvents ItemNumberLabel As System.Windows.Forms.Label
    Friend WithEvents MainStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ReaderNameLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NextTagIdLabel As System.Windows.Forms.Label
    Friend WithEvents OptionsButton As System.Windows.Forms.Button
    Friend WithEvents TagInitStartStopButton As System.Windows.Forms.Button
    Friend WithEvents CurrentShiftLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MessageValueLabel As System.Windows.Forms.Label
    Friend WithEvents ResultLabel As System.Windows.Forms.Label
    Friend WithEvents LastTagIdLabel As System.Windows.Forms.Label
    Friend WithEvents ResultValueLabel As System.Windows.Forms.Label
    Friend WithEvents HostStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents NextTagIdValueLabel As System.Windows.Forms.Label
    Friend WithEvents LastTagIdValueLabel As System.Windows.Forms.Label
    Friend WithEvents Separator1Label As System.Windows.Forms.Label
    Friend WithEvents Separator2Label As System.Windows.Forms.Label
    Friend WithEvents CommentTextBox As System.Windows.Forms.TextBox
    Friend WithEvents CommentLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityTextBox As System.Windows.Forms.TextBox
    Friend WithEvents QuantityLabel As System.Windows.Forms.Label
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents CountStatusLabel As System.Windows.Forms.Label
    Friend WithEvents TagRewriteModeCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ClearInventoryButton As System.Windows.Forms.Button
    Friend WithEvents InventoryColorUpdateTimer As System.Windows.Forms.Timer
    Friend WithEvents ModeTabs As System.Windows.Forms.TabControl
    Friend WithEvents TagInitializationTab As System.Windows.Forms.TabPage
    Friend WithEvents ReadTagsTab As System.Windows.Forms.TabPage
    Friend WithEvents InventoryListView As System.Windows.Forms.ListView
    Friend WithEvents TagIdColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents CountColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents ReadTagCountLabel As System.Windows.Forms.Label
    Friend WithEvents FourthLabel As System.Windows.Forms.Label
    Friend WithEvents DescriptionColumnHeader As System.Windows.Forms.ColumnHeader

End Class
