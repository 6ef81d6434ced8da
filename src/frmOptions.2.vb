Imports CALVENEX = RenleTro.CabineTRACK.CALVENEX.CALVENEX96

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents Rg900PowerLabel As System.Windows.Forms.Label
    Friend WithEvents LimitTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Rg900PowerUoMLabel As System.Windows.Forms.Label

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        Me.OptionsTree.Nodes.RemoveByKey(GetPanelName(Me.RightPanel))
        Dim devices As List(Of RenleTro.FTDI.FTDI.DeviceInfo)
        Dim ctl As System.Windows.Forms.Control
        For Each ctl In Me.FooterPanel.Controls
            ctl.Enabled = (Me._isReadOnly = False)
            ctl.Hide()
        Next

        Me._activePanel = Nothing

        'Set the Options List box Selected Node.
        Me.OptionsTree.SelectedNode = Me.OptionsTree.Nodes(0)
        Me.ShowPage(Me.OptionsTree.Nodes(0))
        Me.OptionsTree.ExpandAll()

        'Get all the 900 targets.
        Me.GroupComboBox.Items.Clear()
        devices = Nothing
        Dim res As RenleTro.FTDI.FTDI.StatusCode = RenleTro.FTDI.FTDI.StatusCode.FT_OK
        If RenleTro.FTDI.FTDI.GetDevices(devices, res) Then
            For Each d As RenleTro.FTDI.FTDI.DeviceInfo In devices
                If d.ID = RenleTro.FTDI.FTDI.DeviceInfo.DeviceID.FT232R_USB_UART Then
                    Me.GroupComboBox.SelectedIndex = Me.GroupComboBox.Items.Add(d.SerialNumber)
                End If
            Next
        End If

        Me.CategoryComboBox.Items.Clear()
        For Each fv As CALVENEX.FilterValues In [Enum].GetValues(GetType(CALVENEX.FilterValues))
            If Not String.Equals(fv.ToString(), "bank_select_active") Then
                Dim index As Integer = Me.CategoryComboBox.Items.Add(String.Format("{0:D}", fv))
            End If
        Next

        Me._validator = New RenleTro.Windows.Forms.FormValidator()
        Me._validator.MovingFocusToControl = AddressOf mValidator_MovingFocusToControl
        Me.LoadSettingsIntoControls()
    End Sub

    Private Sub OnSettingsTreeAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles OptionsTree.AfterSelect
        Me.ShowPage(e.Node)
    End Sub

    Private Sub OnSaveClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        If EncryptString(Trim(Me.CurrentPasswordTextBox.Text)) = My.Settings.InstalledResourceCode Then
            If Me.ColorTextBox.Text = Me.ConfirmPasswordTextBox.Text Then
                My.Settings.InstalledResourceCode = EncryptString(Trim(Me.ColorTextBox.Text))
                My.Settings.Save()
                Me.CurrentPasswordTextBox.Text = Nothing
                Me.ColorTextBox.Text = Nothing
                Me.ConfirmPasswordTextBox.Text = Nothing
            Else
                Dim result As System.Windows.Forms.DialogResult = MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Dim messageResult As System.Windows.Forms.DialogResult = MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub RefreshApplyState(ByVal sender As Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        Me.ApplyButton.Enabled = False
        Me.SaveTag()
        Me.ApplyButton.Enabled = True
    End Sub

    Private Sub OnOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton2.Click
        If Me.ValidateInput() Then
            'Everything is OK, use the selected values.
            Me.SaveSettings()
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub mValidator_MovingFocusToControl(ByVal Ctrl As System.Windows.Forms.Control)
        Me.ShowPage(TryCast(Ctrl.Parent, System.Windows.Forms.Panel), Nothing)
    End Sub

    Private Sub LoadSettingsIntoControls()
        Me._validator.AddTextFunc(Me.NameTextBox, My.Settings.HostIPAdrs)
        Me.EmailTextBox.Text = My.Settings.StationName
        Me.CategoryComboBox.SelectedIndex = My.Settings.CALVENEX96_FilterValue
        Me.IntervalTextBox.Text = My.Settings.CALVENEX96_MfrCode.ToString()
        Me._validator.AddNumberFunc(Me.LimitTextBox2, My.Settings.CALVENEX96_PlantCode, 0UI, 255UI, True, True)
        Me._validator.AddNumberFunc(Me.CommentTextBox, My.Settings.CALVENEX96_StationId, 0UI, 255UI, True, True)
        Me.DueDatePicker.Value = Now.Date.Add(My.Settings.Shift1StartTime)
        Me.EndDatePicker.Value = Now.Date.Add(My.Settings.Shift2StartTime)
        Me.StartDatePicker.Value = Now.Date.Add(My.Settings.Shift3StartTime)
        Me.GroupComboBox.SelectedIndex = Me.GroupComboBox.FindStringExact(My.Settings.RG900_SerialNumber)
        Me._validator.AddNumberFunc(Me.LimitTextBox, My.Settings.RG900_TxPower_dBm, 0, 0, 255, True, False)
        Me._validator.AddTextFunc(Me.DelimiterTextBox, Trim(My.Settings.HostDBConnectionString))
        Me._errorMessage = Trim(Me.DelimiterTextBox.Text)
    End Sub
End Class
