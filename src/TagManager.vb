Imports RenleTro.CabineTRACK.CALVENEX

''' <summary>
''' Makes the CALVENEX96 EPCs to write: the item's code and status, the CALVENEX96_* tag settings,
''' the current shift and a serial number. The serial number starts again at 1 with each shift and
''' is kept in LastSerialNumber, LastShiftNum and LastStartShiftDateTime across starts.
''' </summary>
Public Class TagManager

    Private ReadOnly _shiftManager As ShiftManager
    Private _itemCode As String
    Private _itemStatus As Byte
    Private _pendingTag As CALVENEX96

    Public Sub New(ByVal shiftManager As ShiftManager)
        _shiftManager = shiftManager
    End Sub

    ''' <summary>
    ''' The item number; its digits are the item code the EPC carries.
    ''' </summary>
    Public Property ItemCode() As String
        Get
            Return _itemCode
        End Get
        Set(ByVal value As String)
            _itemCode = value
            _pendingTag = Nothing
        End Set
    End Property

    ''' <summary>
    ''' The item's status on the host, written as the tag's process code.
    ''' </summary>
    Public Sub SetItemStatus(ByVal status As Byte)
        _itemStatus = status
        _pendingTag = Nothing
    End Sub

    ''' <summary>
    ''' The tag that the next write makes, or Nothing while no item is set.
    ''' </summary>
    Public ReadOnly Property CurUnknownTag() As CALVENEX96
        Get
            If String.IsNullOrEmpty(_itemCode) Then Return Nothing
            Return PendingTag
        End Get
    End Property

    Public ReadOnly Property PendingTag() As CALVENEX96
        Get
            If _pendingTag Is Nothing Then _pendingTag = MakeTag(NextSerialNumber())
            Return DirectCast(_pendingTag.Clone(), CALVENEX96)
        End Get
    End Property

    ''' <summary>
    ''' Uses up the pending tag's serial number and returns the tag after it.
    ''' </summary>
    Public Function NextTag() As CALVENEX96
        Dim used As CALVENEX96 = PendingTag
        My.Settings.LastSerialNumber = used.SerialNo
        My.Settings.LastShiftNum = _shiftManager.CurrentShiftNum
        My.Settings.LastStartShiftDateTime = _shiftManager.CurrentStartShiftDateTime
        My.Settings.Save()
        _shiftManager.ReadCount += 1
        _pendingTag = Nothing
        Return PendingTag
    End Function

    Private Function NextSerialNumber() As UShort
        If My.Settings.LastShiftNum <> _shiftManager.CurrentShiftNum OrElse
           My.Settings.LastStartShiftDateTime <> _shiftManager.CurrentStartShiftDateTime OrElse
           My.Settings.LastSerialNumber = UShort.MaxValue Then
            Return 1US
        End If
        Return CUShort(My.Settings.LastSerialNumber + 1)
    End Function

    Private Function MakeTag(ByVal serialNumber As UShort) As CALVENEX96
        Dim digits As String = New String(_itemCode.Where(AddressOf Char.IsDigit).ToArray())
        Dim made As Date = _shiftManager.CurrentStartShiftDateTime
        Dim tag As New CALVENEX96()
        tag.FilterValue = CType(My.Settings.CALVENEX96_FilterValue, CALVENEX96.FilterValues)
        tag.MfrCode = My.Settings.CALVENEX96_MfrCode
        tag.PlantCode = My.Settings.CALVENEX96_PlantCode
        tag.StationId = My.Settings.CALVENEX96_StationId
        tag.ProcCode = _itemStatus
        tag.ShiftNum = CByte(_shiftManager.CurrentShiftNum)
        tag.ItemCode = If(digits.Length = 0, 0UI, UInteger.Parse(digits))
        tag.SerialNo = serialNumber
        tag.MadeYear = CByte(made.Year - 2000)
        tag.MadeMonth = CByte(made.Month)
        tag.MadeDay = CByte(made.Day)
        Return tag
    End Function

End Class

Public Module TagEncoding

    ''' <summary>
    ''' The tag's EPC as hex digits, as the labels show it.
    ''' </summary>
    Public Function Encode112Hex(ByVal tag As CALVENEX96) As String
        Return tag.ToString()
    End Function

End Module
