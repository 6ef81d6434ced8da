' Stand-in for the maker's forms library (RenleTro.Windows.Forms: form validation, control adorners and
' prompts), which can't be had here. Written for this project from the program's calls.
Option Strict On

Imports System.Drawing
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Windows.Forms

Namespace RenleTro.Windows.Forms

    ''' <summary>Per-control validation rules for the text of controls (mostly TextBoxes).</summary>
    Public Class FormValidator
        Public Delegate Sub MovingFocusDelegate(ByVal ctrl As Control)

        ''' <summary>Called before ValidateForm moves the focus to an invalid control.</summary>
        Public MovingFocusToControl As MovingFocusDelegate

        Public Event ControlValidated(ByVal ctrl As Control, ByVal isValid As Boolean)

        Private Class Rule
            Public Required As Boolean
            Public Func As Func(Of Control, Boolean)
            Public IsNumeric As Boolean
            Public Decimals As Integer
            Public Min As Double
            Public Max As Double
            Public Pattern As String
        End Class

        Private ReadOnly _rules As New Dictionary(Of Control, Rule)
        Private ReadOnly _results As New Dictionary(Of Control, Boolean)

        Public Sub New()
        End Sub

        ''' <summary>Sets the text and requires it to be non-empty.</summary>
        Public Sub AddTextFunc(ByVal ctrl As TextBox, ByVal value As String)
            ctrl.Text = value
            AddTextRule(ctrl, "", True)
        End Sub

        ''' <summary>Sets the text and requires a number in [min, max]; integers only when integerOnly.</summary>
        Public Sub AddNumberFunc(ByVal ctrl As TextBox, ByVal value As Long, ByVal min As UInteger, ByVal max As UInteger,
                                 ByVal required As Boolean, ByVal integerOnly As Boolean)
            ctrl.Text = value.ToString(CultureInfo.CurrentCulture)
            AddNumericRule(ctrl, If(integerOnly, 0, 15), min, max, required)
        End Sub

        ''' <summary>Sets the text and requires a number with at most decimals places in [min, max]. b is not used here.</summary>
        Public Sub AddNumberFunc(ByVal ctrl As TextBox, ByVal value As Long, ByVal decimals As Integer, ByVal min As Integer,
                                 ByVal max As Integer, ByVal required As Boolean, ByVal b As Boolean)
            ctrl.Text = value.ToString(CultureInfo.CurrentCulture)
            AddNumericRule(ctrl, decimals, min, max, required)
        End Sub

        ''' <summary>A custom rule; when required, empty text fails whatever func says.</summary>
        Public Sub AddValidator(ByVal ctrl As Control, ByVal func As Func(Of Control, Boolean), ByVal required As Boolean)
            Register(ctrl, New Rule With {.Func = func, .Required = required})
        End Sub

        Public Sub AddNumericRule(ByVal ctrl As Control, ByVal decimals As Integer, ByVal min As Double, ByVal max As Double,
                                  ByVal required As Boolean)
            Register(ctrl, New Rule With {.IsNumeric = True, .Decimals = decimals, .Min = min, .Max = max, .Required = required})
        End Sub

        ''' <summary>The whole text must match pattern; an empty pattern accepts any text.</summary>
        Public Sub AddTextRule(ByVal ctrl As Control, ByVal pattern As String, ByVal required As Boolean)
            Register(ctrl, New Rule With {.Pattern = pattern, .Required = required})
        End Sub

        ''' <summary>With a control, runs that control's rule (no rule: valid); without, gives the last result of every
        ''' rule, running those not run yet.</summary>
        Public Function IsValid(Optional ByVal ctrl As Control = Nothing) As Boolean
            If ctrl IsNot Nothing Then Return Check(ctrl)
            Dim ok As Boolean = True
            For Each c As Control In _rules.Keys.ToList()
                Dim last As Boolean
                If Not _results.TryGetValue(c, last) Then last = Check(c)
                ok = last AndAlso ok
            Next
            Return ok
        End Function

        ''' <summary>Validates the control, raises ControlValidated, and moves the focus to it when it is invalid.</summary>
        Public Function ValidateForm(ByVal ctrl As Control) As Boolean
            Dim ok As Boolean = Check(ctrl)
            RaiseEvent ControlValidated(ctrl, ok)
            If Not ok AndAlso Not ctrl.ContainsFocus Then
                If MovingFocusToControl IsNot Nothing Then MovingFocusToControl(ctrl)
                ctrl.Focus()
            End If
            Return ok
        End Function

        Private Sub Register(ByVal ctrl As Control, ByVal rule As Rule)
            If Not _rules.ContainsKey(ctrl) Then
                AddHandler ctrl.TextChanged, AddressOf OnControlChanged
                AddHandler ctrl.Validated, AddressOf OnControlChanged
            End If
            _rules(ctrl) = rule
        End Sub

        Private Sub OnControlChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim ctrl As Control = DirectCast(sender, Control)
            RaiseEvent ControlValidated(ctrl, Check(ctrl))
        End Sub

        Private Function Check(ByVal ctrl As Control) As Boolean
            Dim ok As Boolean = RunRule(ctrl)
            If _rules.ContainsKey(ctrl) Then _results(ctrl) = ok
            Return ok
        End Function

        Private Function RunRule(ByVal ctrl As Control) As Boolean
            Dim rule As Rule = Nothing
            If Not _rules.TryGetValue(ctrl, rule) Then Return True
            Dim text As String = If(ctrl.Text, "").Trim()

            If rule.Func IsNot Nothing Then
                If text = "" AndAlso Not rule.Required Then Return True
                Return rule.Func(ctrl) AndAlso text <> ""
            End If
            If text = "" Then Return Not rule.Required

            If rule.IsNumeric Then
                Dim number As Decimal
                If rule.Decimals <= 0 Then
                    Dim whole As Long
                    If Not Long.TryParse(text, NumberStyles.AllowLeadingSign, CultureInfo.CurrentCulture, whole) Then Return False
                    number = whole
                Else
                    If Not Decimal.TryParse(text, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.CurrentCulture, number) Then Return False
                    If Decimal.Round(number, Math.Min(rule.Decimals, 28)) <> number Then Return False
                End If
                Return CDbl(number) >= rule.Min AndAlso CDbl(number) <= rule.Max
            End If

            If String.IsNullOrEmpty(rule.Pattern) Then Return True
            Return Regex.IsMatch(text, "^(?:" & rule.Pattern & ")$")
        End Function
    End Class

    Public Enum PromptThemes
        Standard
        Light
        Dark
    End Enum

    Public Class PromptTheme
        Public Theme As PromptThemes
        Public BackColor As Color
        Public ForeColor As Color
    End Class

    Public Class PromptStyle
        Public Theme As PromptTheme
        Public Font As Font
    End Class

    Public Class PromptOptions
        Public Style As PromptStyle
    End Class

    Public Class ControlPrompter
        Public ReadOnly Title As String
        Public ReadOnly Text As String
        Public ReadOnly Options As PromptOptions

        Public Sub New(ByVal title As String, ByVal text As String, ByVal options As PromptOptions)
            Me.Title = title
            Me.Text = text
            Me.Options = options
        End Sub
    End Class

    Public Module FormExtensions
        Private ReadOnly _prompters As New Dictionary(Of Form, ControlPrompter)

        Public Function GetPromptTheme(ByVal theme As PromptThemes) As PromptTheme
            Select Case theme
                Case PromptThemes.Dark
                    Return New PromptTheme With {.Theme = theme, .BackColor = Color.FromArgb(45, 45, 48), .ForeColor = Color.White}
                Case PromptThemes.Light
                    Return New PromptTheme With {.Theme = theme, .BackColor = Color.White, .ForeColor = Color.Black}
                Case Else
                    Return New PromptTheme With {.Theme = theme, .BackColor = SystemColors.Info, .ForeColor = SystemColors.InfoText}
            End Select
        End Function

        Public Function GetPromptStyle(ByVal t As PromptTheme) As PromptStyle
            Return New PromptStyle With {.Theme = t, .Font = SystemFonts.MessageBoxFont}
        End Function

        Public Function GetPromptOptions(ByVal s As PromptStyle) As PromptOptions
            Return New PromptOptions With {.Style = s}
        End Function

        ''' <summary>Every TextBox in the form's tree is shown LightYellow while it has the focus.</summary>
        Public Sub AddControlAdornerToAll(ByVal f As Form)
            For Each box As TextBox In TextBoxesIn(f)
                Dim original As Color = box.BackColor
                AddHandler box.Enter, Sub(sender As Object, e As EventArgs)
                                          original = box.BackColor
                                          box.BackColor = Color.LightYellow
                                      End Sub
                AddHandler box.Leave, Sub(sender As Object, e As EventArgs) box.BackColor = original
            Next
        End Sub

        ''' <summary>Remembers the form's prompter until the form is disposed.</summary>
        Public Sub AddPromptToAll(ByVal f As Form, ByVal p As ControlPrompter)
            SyncLock _prompters
                If Not _prompters.ContainsKey(f) Then
                    AddHandler f.Disposed, Sub(sender As Object, e As EventArgs)
                                               SyncLock _prompters
                                                   _prompters.Remove(f)
                                               End SyncLock
                                           End Sub
                End If
                _prompters(f) = p
            End SyncLock
        End Sub

        Private Function TextBoxesIn(ByVal parent As Control) As List(Of TextBox)
            Dim found As New List(Of TextBox)
            For Each c As Control In parent.Controls
                Dim box As TextBox = TryCast(c, TextBox)
                If box IsNot Nothing Then found.Add(box)
                found.AddRange(TextBoxesIn(c))
            Next
            Return found
        End Function
    End Module

End Namespace
