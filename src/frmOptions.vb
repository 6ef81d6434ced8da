' Declares the designer half of an options dialog: a tree view, a name label, OK and Cancel
' buttons, and panels of settings for SQL, email, general, RG900 reader, shift, tag data and
' security options. The constructor first builds the controls, then stores the reader control it
' was given and sets the read-only flag. Dispose releases the designer's component container
' before the base form cleans up its own handle and child controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method of this partial class bind to these controls' events with a
    ''' Handles clause, and Friend makes them reachable from elsewhere in the assembly.
    ''' </summary>
    Friend WithEvents tvwOptions As System.Windows.Forms.TreeView
    Friend WithEvents lblOptionName As System.Windows.Forms.Label
    Friend WithEvents lblSeparator As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlSQLDatabase As System.Windows.Forms.Panel
    Friend WithEvents pnlOptions As System.Windows.Forms.Panel
    Friend WithEvents pnlEmailNotification As System.Windows.Forms.Panel
    Friend WithEvents chkEnableEmailNotifications As System.Windows.Forms.CheckBox
    Friend WithEvents lblSMTPServerName As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServerName As System.Windows.Forms.TextBox
    Friend WithEvents lblFromAdrs As System.Windows.Forms.Label
    Friend WithEvents txtFromAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblToAddress As System.Windows.Forms.Label
    Friend WithEvents txtToAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnSendTestEmail As System.Windows.Forms.Button
    Friend WithEvents lblSQLConnectionString As System.Windows.Forms.Label
    Friend WithEvents txtSQLConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents btnSQLTest As System.Windows.Forms.Button
    Friend WithEvents pnlGeneral As System.Windows.Forms.Panel
    Friend WithEvents pnlRG900RFIDReader As System.Windows.Forms.Panel
    Friend WithEvents btnTestConnection As System.Windows.Forms.Button
    Friend WithEvents lblRG900SerialNumber As System.Windows.Forms.Label
    Friend WithEvents pnlShifts As System.Windows.Forms.Panel
    Friend WithEvents lblShift3StartTime As System.Windows.Forms.Label
    Friend WithEvents lblShift2StartTime As System.Windows.Forms.Label
    Friend WithEvents lblShift1StartTime As System.Windows.Forms.Label
    Friend WithEvents dtpShift3StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpShift2StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpShift1StartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblHostIPAdrs As System.Windows.Forms.Label
    Friend WithEvents txtHostIPAdrs As System.Windows.Forms.TextBox
    Friend WithEvents lblStationName As System.Windows.Forms.Label
    Friend WithEvents txtStationName As System.Windows.Forms.TextBox
    Friend WithEvents pnlTagData As System.Windows.Forms.Panel
    Friend WithEvents lblFilterValue As System.Windows.Forms.Label
    Friend WithEvents txtPlantCode As System.Windows.Forms.TextBox
    Friend WithEvents txtMfrCode As System.Windows.Forms.TextBox
    Friend WithEvents lblPlantCode As System.Windows.Forms.Label
    Friend WithEvents lblMfrCode As System.Windows.Forms.Label
    Friend WithEvents lblStationId As System.Windows.Forms.Label
    Friend WithEvents txtStationId As System.Windows.Forms.TextBox
    Friend WithEvents cboFilterValue As System.Windows.Forms.ComboBox
    Friend WithEvents cboRG900SerialNumber As System.Windows.Forms.ComboBox
    Friend WithEvents lblRG900Info As System.Windows.Forms.Label
    Friend WithEvents lblRG900Status As System.Windows.Forms.Label
    Friend WithEvents pnlSecurity As System.Windows.Forms.Panel
    Friend WithEvents lblNewPassword1 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword1 As System.Windows.Forms.TextBox
    Friend WithEvents lblNewPassword2 As System.Windows.Forms.Label
    Friend WithEvents txtNewPassword2 As System.Windows.Forms.TextBox
    Friend WithEvents btnSetNewPassword As System.Windows.Forms.Button
    Friend WithEvents currentPasswordLabel As System.Windows.Forms.Label
    Friend WithEvents currentPasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblRG900Power As System.Windows.Forms.Label
    Friend WithEvents rg900PowerTextBox As System.Windows.Forms.TextBox
    Friend WithEvents lblRG900PowerUoM As System.Windows.Forms.Label

    ''' <summary>
    ''' This is set only by the constructor, with no null check, so passing Nothing leaves it
    ''' Nothing. Protected keeps it reachable from forms that inherit this one.
    ''' </summary>
    Protected mReaderCtrl As M5eControl
    ''' <summary>
    ''' This starts as Nothing, meaning no settings panel is active until code assigns one.
    ''' </summary>
    Private _activePanel As Panel = Nothing
    ''' <summary>
    ''' Any ViewOnlyMode value other than 0 counts as read-only, so 2 gives True. This initializer
    ''' runs before the constructor body, so the ViewOnly argument later replaces it.
    ''' </summary>
    Private _isReadOnly As Boolean = (My.Settings.ViewOnlyMode <> 0)

    Private _validator As RenleTro.Windows.Forms.FormValidator

    Private _testedConnectionString As String = ""

    ''' <summary>
    ''' Builds the dialog around an existing reader control and chooses view-only mode.
    ''' InitializeComponent must run first, because the lines after it use TestConnectionButton.
    ''' </summary>
    Public Sub New(ReaderCtrl As M5eControl, ViewOnly As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Store the control object.
        mReaderCtrl = ReaderCtrl
        ' This overwrites the settings-based initial value, so for _isReadOnly the caller's
        ' argument wins over the saved setting.
        _isReadOnly = ViewOnly

        ' Visibility follows the saved ViewOnlyMode setting, not the ViewOnly argument, so a
        ' caller passing True still sees the test connection button when the setting is 0.
        TestConnectionButton.Visible = Not (My.Settings.ViewOnlyMode <> 0)

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only on an explicit Dispose call, so managed components are released
        ' only then and not during finalization.
        If disposing Then
            ' The container can be Nothing when the designer created no components that needed
            ' one, so it is checked before use.
            If Not (_components Is Nothing) Then
                _components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's window handle and
        ' child controls are always released.
        MyBase.Dispose(disposing)
    End Sub
End Class
