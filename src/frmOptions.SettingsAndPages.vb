' Validates the basic option boxes, saves them to the application settings, tests the database
' connection string and switches the visible option page. ValidateInput is meant to return True
' before SaveSettings runs, because SaveSettings converts the box texts without checks of its own.
' TestSQLConnection records the trimmed string in _testedConnectionString only after a connection
' opens, and ValidateInput compares the field against that record. Tree nodes and page panels pair
' by name: a node "nodX" shows the panel "pnlX", and ShowPage keeps the shown panel in
' _activePanel so it can hide it at the next switch. Option Compare Text makes the = and <> string
' comparisons here case-insensitive.
Option Compare Text

Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

#Region " Basic Options Validation "

    ''' <summary>
    ''' Returns False at the first failed check, after moving to its page and box. For the filter
    ''' value and the connection string, answering Cancel or No instead accepts the value, and the
    ''' checks go on.
    ''' </summary>
    Private Function ValidateInput() As Boolean

        If Not _validator.IsValid(HostIPAdrsTextBox) Then

            ' Whichever button is pressed, the check fails and the page and focus move.
            MessageBox.Show(My.Resources.pnlBasicOptions_MessageBox_InvalidHostAddress_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidHostAddress_Caption, MessageBoxButtons.YesNo, MessageBoxIcon.Error)
            OptionsTree.SelectedNode = OptionsTree.Nodes("nodBasicOptions")
            HostIPAdrsTextBox.Focus()
            Return False

        End If

        If Not _validator.IsValid(StationIdTextBox) Then

            ' The check fails whichever button is pressed; answering Cancel leaves the focus where it is.
            If MessageBox.Show(My.Resources.pnlBasicOptions_MessageBox_InvalidStationId_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidSetting_Caption, MessageBoxButtons.OKCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Cancel Then
                OptionsTree.SelectedNode = OptionsTree.Nodes("nodBasicOptions")
                StationIdTextBox.Focus()
            End If
            Return False

        End If

        ' ValidateForm shows the page of an invalid box and moves the focus to it.
        If Not _validator.ValidateForm(PlantCodeTextBox) OrElse Not _validator.ValidateForm(Rg900PowerTextBox) Then

            ' OrElse stops at the first invalid box, so once the plant code fails the power box is
            ' neither checked nor focused.
            MessageBox.Show(My.Resources.pnlBasicOptions_MessageBox_InvalidNumber_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidSetting_Caption, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False

        End If

        ' Index 0 is rejected; answering Cancel accepts it and validation continues.
        If FilterValueComboBox.SelectedIndex = 0 Then

            If MessageBox.Show(Me, My.Resources.pnlBasicOptions_MessageBox_InvalidFilterValue_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidSetting_Caption, MessageBoxButtons.OKCancel, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.Cancel Then
                OptionsTree.SelectedNode = OptionsTree.Nodes("nodTagOptions")
                FilterValueComboBox.Focus()
                Return False
            End If

        End If

        If SQLConnectionStringTextBox.Text.Trim() = "" Then

            ' Answering No accepts the empty field and goes on to the untested-string check below.
            If MessageBox.Show(My.Resources.pnlBasicOptions_MessageBox_EmptyConnectionString_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidSetting_Caption, MessageBoxButtons.YesNo, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.No Then
                OptionsTree.SelectedNode = OptionsTree.Nodes("nodFileOptions")
                SQLConnectionStringTextBox.Focus()
                Return False
            End If

        End If

        ' Compared case-insensitively under Option Compare Text with the text loaded or last tested.
        If SQLConnectionStringTextBox.Text.Trim() <> _testedConnectionString Then

            ' Answering No accepts an untested string and lets validation succeed.
            If MessageBox.Show(My.Resources.pnlBasicOptions_MessageBox_UntestedConnectionString_Text, My.Resources.pnlBasicOptions_MessageBox_InvalidSetting_Caption, MessageBoxButtons.YesNo, MessageBoxIcon.Error) <> Windows.Forms.DialogResult.No Then
                OptionsTree.SelectedNode = OptionsTree.Nodes("nodFileOptions")
                SQLConnectionStringTextBox.Focus()
                Return False
            End If

        End If

        Return True

    End Function

#End Region

#Region " Application Settings "

    Private Sub SaveSettings()

        My.Settings.HostIPAdrs = HostIPAdrsTextBox.Text
        My.Settings.StationName = StationNameTextBox.Text
        My.Settings.CALVENEX96_FilterValue = CByte(FilterValueComboBox.SelectedIndex)
        ' ValidateInput has checked the number boxes, so CInt and CLng get numbers in range; CByte
        ' needs an index from 0 to 255.
        My.Settings.CALVENEX96_PlantCode = CInt(PlantCodeTextBox.Text)
        My.Settings.CALVENEX96_StationId = CInt(StationIdTextBox.Text)
        My.Settings.Shift1StartTime = RoundTimeSpan(Shift1StartTimePicker.Value.TimeOfDay)
        My.Settings.Shift2StartTime = RoundTimeSpan(Shift2StartTimePicker.Value.TimeOfDay)
        My.Settings.Shift3StartTime = RoundTimeSpan(Shift3StartTimePicker.Value.TimeOfDay)
        My.Settings.RG900_SerialNumber = Rg900SerialNumberComboBox.Text
        My.Settings.RG900_TxPower_dBm = CLng(Rg900PowerTextBox.Text)
        ' Stored trimmed, the same form that TestSQLConnection tests and ValidateInput compares.
        My.Settings.HostDBConnectionString = SQLConnectionStringTextBox.Text.Trim()
        My.Settings.Save()

    End Sub

    ''' <summary>
    ''' A shift start to the whole minute, as the pickers show it.
    ''' </summary>
    Private Shared Function RoundTimeSpan(ByVal value As TimeSpan) As TimeSpan
        ' Math.Round rounds halves to even: 08:29:40 is 509.67 minutes and becomes 08:30, while
        ' 08:30:30 is 510.5 minutes and also becomes 08:30.
        Return TimeSpan.FromMinutes(Math.Round(value.TotalMinutes))
    End Function

    ''' <summary>
    ''' Tests the host database connection string in the field by opening a connection with it.
    ''' </summary>
    Private Sub TestSQLConnection()
        ' Any failure, whether in the string's format or in opening the connection, shows the
        ' exception message and leaves _testedConnectionString unchanged.
        Try
            Using connection As New System.Data.SqlClient.SqlConnection(SQLConnectionStringTextBox.Text.Trim())
                connection.Open()
            End Using
            ' Set only after Open succeeds, so ValidateInput then accepts exactly this text.
            _testedConnectionString = SQLConnectionStringTextBox.Text.Trim()
            MessageBox.Show("The connection to the host database succeeded.", HeaderLabel.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            MessageBox.Show(ex.Message, HeaderLabel.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    Private Sub ShowPage(node As TreeNode)
        If node Is Nothing Then
            Return
        End If

        ' A node named "nodTagOptions" looks up "pnlTagOptions" anywhere under PagesPanel. A name
        ' shorter than three characters makes Substring throw, and a missing or non-Panel control
        ' gives Nothing, which the other overload ignores.
        Dim panel As Panel = TryCast(FindControlByName(PagesPanel, "pnl" & node.Name.Substring(3)), Panel)
        ShowPage(panel, node)
    End Sub

    Private Sub ShowPage(panel As Panel, Optional node As TreeNode = Nothing)
        If panel Is Nothing Then
            Return
        End If

        ' Choosing the page already shown changes nothing, not even the header.
        If Not panel.Equals(_activePanel) Then
            If _activePanel IsNot Nothing Then
                _activePanel.Hide()
            End If

            panel.Show()
            _activePanel = panel

            If node Is Nothing Then
                ' Without a node, the reverse name mapping finds it; for example, "pnlFileOptions"
                ' gives "nodFileOptions".
                node = FindNodeInTree(OptionsTree, GetPanelName(panel))
            End If

            If node IsNot Nothing Then
                HeaderLabel.Text = node.Text & " Options"
            Else
                HeaderLabel.Text = "Options"
            End If
        End If
    End Sub

    'Recursively travels the entire control tree, trying to find
    'a control with the specific LookForName property
    Private Function FindControlByName(c As Control, LookForName As String) As Control
        ' Direct children are checked before any descent, so a match at this level wins over a
        ' deeper one with the same name. The descent then goes child by child, depth first.
        For Each tmp As Control In c.Controls
            If tmp.Name = LookForName Then
                Return (tmp)
            End If
        Next

        For Each tmp As Control In c.Controls
            Dim sTmp As Control = FindControlByName(tmp, LookForName)
            If sTmp IsNot Nothing Then
                Return (sTmp)
            End If
        Next

        Return Nothing
    End Function

    'Recursively travels the entire TreeView, trying to find
    'a node with the specific LookForText name
    Private Function FindNodeInTree(tv As TreeView, LookForText As String) As TreeNode
        If tv Is Nothing Then
            Return Nothing
        End If

        Return FindNodeInNodes(tv.Nodes, LookForText)
    End Function

    'Recursively travels a TreeNode's children, trying to find
    'a node with the specific LookForText name
    Private Function FindNodeInNodes(trc As TreeNodeCollection, LookForText As String) As TreeNode
        If trc Is Nothing Then
            Return Nothing
        End If

        ' Same order as FindControlByName: this level's nodes first, then each node's subtree in
        ' turn. Returns Nothing when no node matches.
        For Each node As TreeNode In trc
            If node.Name = LookForText Then
                Return (node)
            End If
        Next

        For Each node As TreeNode In trc
            If node.Nodes IsNot Nothing Then
                Dim tvn As TreeNode = FindNodeInNodes(node.Nodes, LookForText)
                If tvn IsNot Nothing Then
                    Return (tvn)
                End If
            End If
        Next

        Return Nothing
    End Function

    Private Function GetPanelName(panel As Panel) As String
        ' Assumes the panel name has a three-character prefix; shorter names make Substring throw.
        Return "nod" & panel.Name.Substring(3)
    End Function

End Class
