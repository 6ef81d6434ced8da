Imports RenleTro.Windows.Forms

''' <summary>
''' Small helpers the forms use for their controls, timers and input validation.
''' </summary>
Public Module FormHelpers

    Public Sub SetLabel(ByVal label As Label, ByVal text As String)
        label.Text = text
    End Sub

    Public Sub SetText(ByVal textBox As TextBox, ByVal text As String)
        textBox.Text = text
    End Sub

    Public Sub SetChecked(ByVal checkBox As CheckBox, ByVal value As Boolean)
        checkBox.Checked = value
    End Sub

    Public Function IsChecked(ByVal checkBox As CheckBox) As Boolean
        Return checkBox.Checked
    End Function

    Public Sub EnableControl(ByVal ctrl As Control, ByVal enabled As Boolean)
        ctrl.Enabled = enabled
    End Sub

    ''' <summary>
    ''' Fills the screen and keeps the window from being resized, minimized or restored.
    ''' </summary>
    Public Sub MaximizedLockedFormState(ByVal form As Form)
        form.MaximizeBox = False
        form.MinimizeBox = False
        form.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>
    ''' Sets the interval and leaves the timer stopped until its activity starts it.
    ''' </summary>
    Public Sub InitializeTimer(ByVal timer As Timer, ByVal interval_ms As Integer)
        timer.Stop()
        timer.Interval = interval_ms
    End Sub

    Public Function GetNewFormValidator() As FormValidator
        Return New FormValidator()
    End Function

    Public Sub AddControlValidatedEventDelegate(ByVal validator As FormValidator, ByVal handler As FormValidator.ControlValidatedEventHandler)
        AddHandler validator.ControlValidated, handler
    End Sub

    Public Sub AddValidatedItemNumberControl(ByVal validator As FormValidator, ByVal ctrl As TextBox, ByVal promptLabel As Label, ByVal validate As Func(Of Control, Boolean), ByVal required As Boolean)
        validator.AddValidator(ctrl, validate, required)
    End Sub

    Public Sub AddValidatedTextControl(ByVal validator As FormValidator, ByVal ctrl As TextBox, ByVal promptLabel As Label, ByVal pattern As String, ByVal required As Boolean)
        validator.AddTextRule(ctrl, pattern, required)
    End Sub

    ''' <summary>
    ''' A whole number from minimum to maximum; with wholeNumber off, up to two decimals.
    ''' </summary>
    Public Sub AddValidatedNumericControl(ByVal validator As FormValidator, ByVal ctrl As TextBox, ByVal minimumLength As Integer, ByVal minimum As Integer, ByVal maximum As Integer, ByVal required As Boolean, ByVal wholeNumber As Boolean)
        validator.AddNumericRule(ctrl, If(wholeNumber, 0, 2), minimum, maximum, required)
    End Sub

    Public Function FormIsValid(ByVal validator As FormValidator) As Boolean
        Return validator.IsValid()
    End Function

End Module
