Imports RenleTro
Imports RenleTro.RFID.EPCglobal.TDS
Public Class WriteTagRecord
    Public Enum TagError
        None
        NoTagError
        WriteMisMatch
        MultipleTagsFound
        VerificationFailed
        TagRemoved
    End Enum

    Public Enum TagStatus
        None
        NotWritten
        WriteFailed
        Written
        PassedVerification
        AlreadyExists
        NotWritable
        FailedVerification
        Visibility
        Expired
    End Enum


    Private Const ExpirationSeconds As Integer = 2500


    Private _originaltag As EPCEncoding   ' Tag returned by EPCScanner, or the CALVENEXTag on which the record is based.
    Private _newtag As EPCEncoding        ' Tag encoded in firmware that matches EPCScanner (Nothing if original tag was a null tag from EPCScanner)
    Private _tid As UInt16()
    Private _firstseen As DateTime             ' Time this tag was first seen.
    Private _lastseen As DateTime             ' Used to detect tag expiration.
    Private _lasterror As TagError
    Private _lasterrorreason As String
    Private _status As TagStatus

    ' Code for the Writer, read the Tag for default
    Public Sub New()
        ' No TID is stored, so TIDAsString and TagID return Nothing for this record.
        _status = TagStatus.None
        _originaltag = Nothing
        _newtag = Nothing
        _firstseen = Now
        _lastseen = Now
        _status = TagStatus.NotWritten
    End Sub

    ' Code for ReadFromTag() when different condition
    Public Sub New(ByVal ErrMsg As String, ByVal ErrorCode As TagError)
        ' FirstSeen and LastSeen keep the default DateTime value here, so IsExpired is True at
        ' once and the TID properties return Nothing.
        _status = TagStatus.None
        _lasterror = ErrorCode
        _lasterrorreason = ErrMsg
    End Sub

    ' Code for ReadFromFile()
    Public Sub New(ByVal OriginalTag As EPCEncoding, ByVal TagTID As UInt16())
        ' Status stays NotWritten, so IsSuccess is False until the write is verified.
        _status = TagStatus.None
        _originaltag = OriginalTag.Clone
        _tid = Utility.ArrayEx.Clone(TagTID)
        _newtag = Nothing
        _firstseen = Now
        _lastseen = Now
        _status = TagStatus.NotWritten
    End Sub

    ' Code for ReadFromTag(). NewTag should never be NULL.
    Public Sub New(ByVal OriginalTag As EPCEncoding, ByVal TagTID As UInt16(), ByVal NewTag As EPCEncoding)
        _status = TagStatus.None
        _originaltag = OriginalTag.Clone
        _tid = Utility.ArrayEx.Clone(TagTID)
        _newtag = NewTag.Clone
        _firstseen = Now
        _lastseen = Now
        _status = TagStatus.NotWritten
    End Sub

    Public Sub Update(ByVal NewStatus As TagStatus)
        ' Refreshing LastSeen restarts the expiration window that IsExpired measures.
        _lastseen = Now
        _status = NewStatus
    End Sub
    Public ReadOnly Property IsSuccess() As Boolean
        Get
            ' Both checks must pass: the write was verified and no error was recorded.
            Return _status = TagStatus.PassedVerification And _lasterror = TagError.None
        End Get
    End Property

    Public ReadOnly Property IsExpired() As Boolean
        Get
            Dim TimeElapsed As TimeSpan = (Now - _lastseen)
            ' A record goes stale ExpirationSeconds (2500 s) after it was last seen.
            Return (TimeElapsed).TotalSeconds > ExpirationSeconds
        End Get
    End Property

    Public Property Status() As TagStatus
        Get
            Return _status
        End Get
        Set(ByVal Value As TagStatus)
            _status = Value
        End Set
    End Property

    Public Property ErrorCode() As TagError
        Get
            Return _lasterror
        End Get
        Set(ByVal Value As TagError)
            _lasterror = Value
        End Set
    End Property

    Public ReadOnly Property FirstSeen() As DateTime
        Get
            Return _firstseen
        End Get
    End Property

    Public Property LastSeen() As DateTime
        Get
            Return _lastseen
        End Get
        Set(ByVal Value As DateTime)
            _lastseen = Value
        End Set
    End Property

    Public Property ErrorString() As String
        Get
            Return _lasterrorreason
        End Get
        Set(ByVal Value As String)
            _lasterrorreason = Value
        End Set
    End Property

    Public ReadOnly Property OriginalTag() As EPCEncoding
        Get
            Return _originaltag
        End Get
    End Property

    Public ReadOnly Property TIDAsString() As String
        Get
            ' An empty TID also yields Nothing here, while TagID checks only for Nothing.
            If _tid Is Nothing OrElse _tid.Length = 0 Then Return Nothing
            Return Utility.ArrayEx.AsString(_tid, "", "")
        End Get
    End Property

    Public ReadOnly Property TagID() As Byte()
        Get
            If _tid Is Nothing Then Return Nothing
            Dim wr As New Utility.ByteWriter
            wr.WriteBigEndianWords(_tid)
            Return wr.Bytes
        End Get
    End Property

    ''' <summary>
    ''' Nothing when the record was built without a new encoding.
    ''' </summary>
    Public ReadOnly Property EPCEncoding() As EPCEncoding
        Get
            Return _newtag
        End Get
    End Property

    ''' <summary>
    ''' The EPC the tag held when it was first seen, as hex digits.
    ''' </summary>
    Public Function GetEPCString() As String
        If _originaltag Is Nothing Then Return Nothing
        Return _originaltag.ToString()
    End Function

End Class

''' <summary>
''' The write records of a run, by the TID of their tag.
''' </summary>
Public Class WriteTagManager
    Inherits Dictionary(Of String, WriteTagRecord)

    Public Sub Update(ByVal TagRec As WriteTagRecord)
        Me.Item(TagRec.TIDAsString) = TagRec
    End Sub
End Class
