' Holds the main form's private state fields, a constructor that builds its controls through
' InitializeComponent, and disposal that frees the component container before the base form's
' cleanup.
Imports RenleTro.CabineTRACK.Lordezo
Imports RenleTro.CabineTRACK.CALVENEX

''' <summary>
''' Main Form
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private _hostControl As HostControl
    Private _isScanning As Boolean
    Private _comment As String
    Private _tagCount As Integer
    Private _isRewriteMode As Boolean
    Private _currentCount As Integer
    Private _readTagCount As Integer
    Private _awc As CALVENEX96

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If _components IsNot Nothing Then
                    _components.Dispose()
                End If
            End If
        Finally
            ' Placed in Finally so the base form's cleanup still runs even if disposing the
            ' component container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
