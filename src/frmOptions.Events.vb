Imports CALVENEX = RenleTro.CabineTRACK.CALVENEX.CALVENEX96

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    Friend WithEvents Rg900PowerLabel As System.Windows.Forms.Label
    Friend WithEvents Rg900PowerUoMLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Runs once when the form is first shown. The two combo boxes are filled before
    ''' LoadSettingsIntoControls because it picks saved entries by index and by exact text from
    ''' these lists.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' GetPanelName turns the panel's "pnl" name into the "nod" key, so this removes that
        ' page's node. Its page then can't be reached from the tree.
        Me.OptionsTree.Nodes.RemoveByKey(GetPanelName(Me.EmailNotificationPanel))
        Dim devices As List(Of RenleTro.FTDI.FTDI.DeviceInfo)
        Dim ctl As System.Windows.Forms.Control
        ' Every page starts hidden, and all pages are disabled in read-only mode. ShowPage then
        ' shows one page at a time.
        For Each ctl In Me.PagesPanel.Controls
            ctl.Enabled = Not Me._isReadOnly
            ctl.Hide()
        Next

        ' ShowPage does nothing for a panel it thinks is already active. Clearing this makes the
        ' first ShowPage call actually show its panel.
        Me._activePanel = Nothing

        'Set the Options List box Selected Node.
        Me.OptionsTree.SelectedNode = Me.OptionsTree.Nodes(0)
        ' If the assignment above already raised AfterSelect, this call finds the panel active and
        ' does nothing. Otherwise it shows the first page.
        Me.ShowPage(Me.OptionsTree.Nodes(0))
        Me.OptionsTree.ExpandAll()

        'Get all the 900 targets.
        Me.Rg900SerialNumberComboBox.Items.Clear()
        ' When GetDevices returns False, no items are added and the box stays empty.
        devices = Nothing
        Dim res As RenleTro.FTDI.FTDI.StatusCode = RenleTro.FTDI.FTDI.StatusCode.FT_OK
        If RenleTro.FTDI.FTDI.GetDevices(devices, res) Then
            For Each d As RenleTro.FTDI.FTDI.DeviceInfo In devices
                If d.ID = RenleTro.FTDI.FTDI.DeviceInfo.DeviceID.FT232R_USB_UART Then
                    ' Items.Add returns the new index, so each matching device is selected as it
                    ' is added. The last one found stays selected until LoadSettingsIntoControls
                    ' applies the saved serial.
                    Me.Rg900SerialNumberComboBox.SelectedIndex = Me.Rg900SerialNumberComboBox.Items.Add(d.SerialNumber)
                End If
            Next
        End If

        Me.FilterValueComboBox.Items.Clear()
        For Each fv As CALVENEX.FilterValues In [Enum].GetValues(GetType(CALVENEX.FilterValues))
            If Not String.Equals(fv.ToString(), "bank_select_active") Then
                ' "{0:D}" writes the enum's number, so the list reads 0 to 5 then 7. Index 6 shows
                ' "7", and SaveSettings stores the index, not the number shown.
                Me.FilterValueComboBox.Items.Add(String.Format("{0:D}", fv))
            End If
        Next

        ' The validator must exist before LoadSettingsIntoControls registers boxes with it.
        Me._validator = New RenleTro.Windows.Forms.FormValidator()
        Me._validator.MovingFocusToControl = AddressOf OnValidatorMovingFocusToControl
        Me.LoadSettingsIntoControls()
    End Sub

    Private Sub OnSettingsTreeAfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles OptionsTree.AfterSelect
        Me.ShowPage(e.Node)
    End Sub

    ''' <summary>
    ''' Both passwords are trimmed before EncryptString, but new and confirm are compared untrimmed.
    ''' The change is saved at once, so Cancel does not undo it.
    ''' </summary>
    Private Sub OnSetNewPasswordClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetNewPasswordButton.Click
        If EncryptString(Trim(Me.CurrentPasswordTextBox.Text)) = My.Settings.InstalledResourceCode Then
            If Me.NewPasswordTextBox.Text = Me.ConfirmPasswordTextBox.Text Then
                My.Settings.InstalledResourceCode = EncryptString(Trim(Me.NewPasswordTextBox.Text))
                My.Settings.Save()
                Me.CurrentPasswordTextBox.Text = Nothing
                Me.NewPasswordTextBox.Text = Nothing
                Me.ConfirmPasswordTextBox.Text = Nothing
            Else
                MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            MessageBox.Show("", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub OnSQLTestClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SQLTestButton.Click
        ' TestSQLConnection catches its own exceptions, so the button is always enabled again.
        Me.SQLTestButton.Enabled = False
        Me.TestSQLConnection()
        Me.SQLTestButton.Enabled = True
    End Sub

    Private Sub OnOkClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If Me.ValidateInput() Then
            'Everything is OK, use the selected values.
            Me.SaveSettings()
            ' DialogResult is set only after validation passes. A failed check leaves the dialog
            ' open.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub OnCancelClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelOptionsButton.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub OnValidatorMovingFocusToControl(ByVal Ctrl As System.Windows.Forms.Control)
        ' When the control's parent is not a Panel, TryCast gives Nothing and ShowPage returns
        ' without changing pages. The header node is looked up from the panel name.
        Me.ShowPage(TryCast(Ctrl.Parent, System.Windows.Forms.Panel), Nothing)
    End Sub

    Private Sub LoadSettingsIntoControls()
        Me._validator.AddTextFunc(Me.HostIPAdrsTextBox, My.Settings.HostIPAdrs)
        Me.StationNameTextBox.Text = My.Settings.StationName
        Me.FilterValueComboBox.SelectedIndex = My.Settings.CALVENEX96_FilterValue
        Me.MfrCodeTextBox.Text = My.Settings.CALVENEX96_MfrCode.ToString()
        Me._validator.AddNumberFunc(Me.PlantCodeTextBox, My.Settings.CALVENEX96_PlantCode, 0UI, 255UI, True, True)
        Me._validator.AddNumberFunc(Me.StationIdTextBox, My.Settings.CALVENEX96_StationId, 0UI, 255UI, True, True)
        ' The stored TimeSpan is added to today's date so the picker can show it. SaveSettings
        ' keeps only TimeOfDay.
        Me.Shift1StartTimePicker.Value = Now.Date.Add(My.Settings.Shift1StartTime)
        Me.Shift2StartTimePicker.Value = Now.Date.Add(My.Settings.Shift2StartTime)
        Me.Shift3StartTimePicker.Value = Now.Date.Add(My.Settings.Shift3StartTime)
        ' FindStringExact returns -1 when the saved serial is not listed, which clears the device
        ' selected in OnLoad.
        Me.Rg900SerialNumberComboBox.SelectedIndex = Me.Rg900SerialNumberComboBox.FindStringExact(My.Settings.RG900_SerialNumber)
        Me._validator.AddNumberFunc(Me.Rg900PowerTextBox, My.Settings.RG900_TxPower_dBm, 0, 0, 255, True, False)
        Me._validator.AddTextFunc(Me.SQLConnectionStringTextBox, Trim(My.Settings.HostDBConnectionString))
        ' Seeds the last-tested string with the loaded text, so ValidateInput does not ask for a
        ' test when the string is unchanged.
        Me._testedConnectionString = Trim(Me.SQLConnectionStringTextBox.Text)
    End Sub
End Class
