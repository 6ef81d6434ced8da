Imports RenleTro.RFID.ThingMagic
Imports Tag_Initializer

' Serial UI tests: each one opens the main window on its own thread and pumps its messages.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens the main window with the simulated reader, the host's item data and a known password,
''' and drives it as a user would.
''' </summary>
Public Class MainWindow
    Implements IDisposable

    Public Const Password As String = "secret"
    Public ReadOnly Form As frmMain
    Public ReadOnly ObservationLog As String = IO.Path.GetTempFileName()

    Public Sub New(Optional ByVal readerSerial As String = Nothing)
        SimulatedField.Clear()
        Environment.SetEnvironmentVariable("TAGINIT_HOST_LOG", ObservationLog)
        Dim settings = Tag_Initializer.My.MySettings.Default
        settings.Reset()
        settings.SettingsUpgraded = True
        settings.RG900_SerialNumber = If(readerSerial, SimulatedField.SerialNumber)
        settings.StationName = "Station 7"
        settings.InstalledResourceCode = EncryptString(Password)
        Form = New frmMain()
        Form.Show()
        If readerSerial Is Nothing Then WaitUntil(Function() Form.ReaderNameLabel.BackColor = Color.LightGreen)
    End Sub

    Public Shared Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Date.Now < until
    End Sub

    Public Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal timeout_ms As Integer = 10000)
        Dim until As Date = Date.Now.AddMilliseconds(timeout_ms)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("The window did not get to the expected state.")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog (the password prompt or a message box) while action runs, and
    ''' returns the text of the message box, if one was shown.
    ''' </summary>
    Public Shared Function AnswerDialog(ByVal action As Action, Optional ByVal passwordAnswer As String = Nothing) As String
        Dim shown As String = Nothing
        Dim watcher As New Timer With {.Interval = 100}
        AddHandler watcher.Tick,
            Sub()
                For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    Dim prompt = TryCast(open, frmEnterPassword)
                    If prompt IsNot Nothing Then
                        prompt.PasswordTextBox.Text = passwordAnswer
                        prompt.DialogResult = If(passwordAnswer Is Nothing, DialogResult.Cancel, DialogResult.OK)
                    ElseIf open.GetType().Name.Contains("MessageBox") Then
                        shown = String.Join(" ", open.Controls.Cast(Of Control)().Select(Function(c) c.Text)) & open.Text
                        open.Close()
                    End If
                Next
            End Sub
        watcher.Start()
        Try
            action()
        Finally
            watcher.Dispose()
        End Try
        Return shown
    End Function

    Public Sub EnterItem(ByVal item As String, ByVal comment As String, ByVal quantity As String)
        Form.ItemNumberTextBox.Text = item
        Form.CommentTextBox.Text = comment
        Form.QuantityTextBox.Text = quantity
        Pump(50)
    End Sub

    ''' <summary>
    ''' Brings one blank tag to the antenna, waits until the run has written it, and takes it away.
    ''' </summary>
    Public Function WriteOneTag(ByVal tid As String) As SimulatedTag
        Dim before As String = Form.CountStatusLabel.Text
        Dim tag = SimulatedField.AddTag(tid)
        WaitUntil(Function() Form.CountStatusLabel.Text <> before)
        SimulatedField.RemoveTag(tag)
        Return tag
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form.IsDisposed Then
        ElseIf Form.ModeTabs.SelectedTab Is Form.ReadTagsTab AndAlso Form.ReadTagsStartStopButton.Text = frmMain.ScanStop Then
            Form.ReadTagsStartStopButton.PerformClick()
        ElseIf Form.TagInitStartStopButton.Text = frmMain.ScanStop Then
            Form.TagInitStartStopButton.PerformClick()
        End If
        Form.Close()
        Form.Dispose()
        Pump(50)
        SimulatedField.Clear()
    End Sub

End Class
