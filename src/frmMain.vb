' Holds the main form's shared state as fields: regex patterns for entered identifiers, a
' three-value run mode, flags and counters, a key-sorted record list, and the controls and timers
' that the form's event handlers use. Fields without an initializer start at their language
' defaults, so the run mode begins as Idle, the flags as False and the counters as 0.
Imports RenleTro
Imports RenleTro.RFID
Imports System.ComponentModel
Imports RenleTro.CabineTRACK
Imports RenleTro.CabineTRACK.CALVENEX

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Anchored at both ends, so the whole text must be one uppercase letter and then 7 to 12
    ''' digits: "A1234567" matches, while "A123456" (six digits) and "a1234567" do not.
    ''' </summary>
    Const ItemNumberPattern As String = "^[A-Z][0-9]{7,12}$"
    ''' <summary>
    ''' Same digit rule as the item number, but the first character must be W, X, T or P:
    ''' "W12345678" matches and "A12345678" does not.
    ''' </summary>
    Const TagIdPattern As String = "^[WXTP][0-9]{7,12}$"
    ''' <summary>
    ''' The rule is character for character the same as ItemNumberPattern.
    ''' </summary>
    Const AltItemNumberPattern As String = "^[A-Z][0-9]{7,12}$"

    ''' <summary>
    ''' Idle is given the value 0, which is the default of any RunModes field, so an unset mode
    ''' reads as Idle.
    ''' </summary>
    Private Enum RunModes
        Idle = 0
        TagInitialization = 1
        ReadTags = 2
    End Enum

    Private _formValidator As RenleTro.Windows.Forms.FormValidator
    Private _reader As M5eControl

    ''' <summary>
    ''' Starts the next tag write while a run is on and no write is pending.
    ''' </summary>
    Private WithEvents TagWritePollTimer As New System.Windows.Forms.Timer()

    Private _runMode As RunModes

    ''' <summary>
    ''' Starts False, since Boolean fields default to False.
    ''' </summary>
    Private _isBusy As Boolean

    ''' <summary>
    ''' Contains the item number of the last tag read into the M5e reader.
    ''' </summary>
    Private _lastTagId As String

    ''' <summary>
    ''' These counters all start at 0.
    ''' </summary>
    Private _currentReadCount As Integer
    Private _isShiftChecked As Boolean
    Private _previousReadCount As Integer
    Private _listItemCount As Integer

    Private _awcTag As CALVENEX96

    ''' <summary>
    ''' Entries are kept ordered by key, and lookup is a binary search on the key; calling Add with
    ''' a key that is already present throws.
    ''' </summary>
    Private _itemRecords As SortedList(Of String, ItemRecord) = New SortedList(Of String, ItemRecord)

    Private _shiftManager As ShiftManager
    Private _tagManager As TagManager

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring the controls WithEvents lets methods with Handles clauses receive their events.
    ''' </summary>
    Friend WithEvents btnReadTagsStartStop As System.Windows.Forms.Button
    Friend WithEvents txtItemNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnWriteTag As System.Windows.Forms.Button
    Friend WithEvents lblItemNumber As System.Windows.Forms.Label
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslRG900Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNextTagId As System.Windows.Forms.Label
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents btnTagInitStartStop As System.Windows.Forms.Button
    Friend WithEvents tsslCurrentShift As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMessageValue As System.Windows.Forms.Label
    Friend WithEvents lblResult As System.Windows.Forms.Label
    Friend WithEvents lblLastTagId As System.Windows.Forms.Label
    Friend WithEvents lblResultValue As System.Windows.Forms.Label
    Friend WithEvents tsslHostStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblNextTagIdValue As System.Windows.Forms.Label
    Friend WithEvents lblLastTagIdValue As System.Windows.Forms.Label
    Friend WithEvents lblSeparator1 As System.Windows.Forms.Label
    Friend WithEvents lblSeparator2 As System.Windows.Forms.Label
    Friend WithEvents txtComment As System.Windows.Forms.TextBox
    Friend WithEvents lblComment As System.Windows.Forms.Label
    Friend WithEvents txtQuantity As System.Windows.Forms.TextBox
    Friend WithEvents lblQuantity As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblCountStatus As System.Windows.Forms.Label
    Friend WithEvents chkTagRewriteMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnClearInventory As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can update the list view
    ''' directly.
    ''' </summary>
    Friend WithEvents tmrInventoryColorUpdate As System.Windows.Forms.Timer
    Friend WithEvents tbcModes As System.Windows.Forms.TabControl
    Friend WithEvents tbpTagInitializing As System.Windows.Forms.TabPage
    Friend WithEvents tbpReadTags As System.Windows.Forms.TabPage
    Friend WithEvents lvwInventory As System.Windows.Forms.ListView
    Friend WithEvents colTagId As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCount As System.Windows.Forms.ColumnHeader
    Friend WithEvents lblItemNumDescription As System.Windows.Forms.Label
    Friend WithEvents lblReadTagCount As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents colDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents tsslTagInitCodes As System.Windows.Forms.ToolStripStatusLabel

End Class
