' Stand-in for the maker's host client library (RenleTro.CabineTRACK.Lordezo: HostControl and its
' records), which can't be had here. Written for this project from the program's calls. No address
' is contacted: item records come from a local data file (HostItems.csv) and tag observations are
' kept in memory and appended to a local log file.
Option Strict On

Imports System.Globalization
Imports System.IO
Imports EPCEncoding = RenleTro.RFID.EPCglobal.TDS.EPCEncoding
Imports CALVENEX96 = RenleTro.CabineTRACK.CALVENEX.CALVENEX96
Imports HostLog = RenleTro.Logger

Namespace RenleTro.CabineTRACK.Lordezo

    Public Enum SettingNames
        LogOutOnDisconnect
        LogLevel
    End Enum

    Public Class RFIDItemBaseRecord
        Public ItemNumber As String
        Public Description As String
        Public Status As Byte
    End Class

    Public Class TagObservation
        Public Enum ObservationType
            Initializing
            Ck_Touch
            Read
            Scrap
            Other
        End Enum

        Public Timestamp As Date
        Public StationName As String
        Public Location As String
        Public LocationCode As String
        Public ObsType As ObservationType
        Public ReaderId As Integer
        Public Antenna As Integer
        Public DefectCode As String
        Public UserId As String
        Public Comment As String
        Public ProviderBasedScrap As Boolean
        Public EPC As String
        Public ItemNumber As String
        Public Id As Integer
    End Class

    Public Class HostControl
        Public Delegate Sub ConnectionStatusChangedDelegate(ByVal sender As HostControl, ByVal connected As Boolean)
        Public Delegate Sub TagObservationSentDelegate(ByVal sender As HostControl, ByVal observationId As Integer)
        Public Delegate Sub TagObservationStoredDelegate(ByVal sender As HostControl, ByVal observationId As Integer)

        Public Event OnConnectionStatusChanged As ConnectionStatusChangedDelegate
        Public Event OnTagObservationSentToHost As TagObservationSentDelegate
        Public Event OnTagObservationStored As TagObservationStoredDelegate

        Private ReadOnly _lock As New Object()
        Private ReadOnly _items As New Dictionary(Of String, RFIDItemBaseRecord)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly _observations As New List(Of TagObservation)
        Private ReadOnly _settings As New Dictionary(Of SettingNames, Object)
        Private _loaded As Boolean
        Private _connected As Boolean
        Private _loggingOn As Boolean
        Private _outputA As Boolean
        Private _outputB As Boolean
        Private _tagReadingOn As Boolean
        Private _readerConnected As Boolean
        Private _lastId As Integer

        Public ReadOnly HostAddress As String
        Public ReadOnly HostPort As Integer
        Public ReadOnly StationName As String

        Public Sub New(ByVal HostAddress As String, ByVal HostPort As Integer, ByVal StationName As String)
            Me.HostAddress = HostAddress
            Me.HostPort = HostPort
            Me.StationName = StationName
            _settings(SettingNames.LogOutOnDisconnect) = True
            _settings(SettingNames.LogLevel) = 0
        End Sub

        Public Shared ReadOnly Property ItemFilePath As String
            Get
                Return PathFromEnvironment("TAGINIT_HOST_ITEMS", "HostItems.csv")
            End Get
        End Property

        Public Shared ReadOnly Property ObservationLogPath As String
            Get
                Return PathFromEnvironment("TAGINIT_HOST_LOG", "observations.log")
            End Get
        End Property

        Private Shared Function PathFromEnvironment(ByVal variable As String, ByVal fileName As String) As String
            Dim value As String = Environment.GetEnvironmentVariable(variable)
            If Not String.IsNullOrEmpty(value) Then Return value
            Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, fileName)
        End Function

        ''' <summary>Loads the item data file and becomes connected. A missing or unreadable file leaves it disconnected.</summary>
        Public Sub Connect()
            Dim ok As Boolean = LoadItems()
            SyncLock _lock
                _connected = ok
            End SyncLock
            RaiseEvent OnConnectionStatusChanged(Me, ok)
        End Sub

        Public Sub Open()
            Connect()
        End Sub

        Public Sub Close(ByVal Timeout_ms As Integer)
            Dim wasConnected As Boolean
            SyncLock _lock
                wasConnected = _connected
                _connected = False
            End SyncLock
            If wasConnected Then RaiseEvent OnConnectionStatusChanged(Me, False)
        End Sub

        Public ReadOnly Property IsConnected As Boolean
            Get
                SyncLock _lock
                    Return _connected
                End SyncLock
            End Get
        End Property

        ''' <summary>The third output switches logging on; the first two are only kept.</summary>
        ''' <summary>Sets the outputs (c: logging on) and reports the control's state to its listeners.</summary>
        Public Sub SetOutputs(ByVal a As Boolean, ByVal b As Boolean, ByVal c As Boolean)
            Dim connected As Boolean
            SyncLock _lock
                _outputA = a
                _outputB = b
                _loggingOn = c
                connected = _connected
            End SyncLock
            RaiseEvent OnConnectionStatusChanged(Me, connected)
        End Sub

        Public Sub BeginControl(ByVal tagReadingOn As Boolean, ByVal b As Boolean, ByVal readerConnected As Boolean)
            SyncLock _lock
                _tagReadingOn = tagReadingOn
                _readerConnected = readerConnected
            End SyncLock
            HostLog.LogMessage(HostLog.LogLevel.Trace, "Host control: station {0}, tag reading {1}, reader connected {2}",
                               New Object() {StationName, tagReadingOn, readerConnected})
        End Sub

        Public ReadOnly Property Logging As Boolean
            Get
                SyncLock _lock
                    Return _connected AndAlso _loggingOn
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property LogLevel As Integer
            Get
                Return CInt(Setting(SettingNames.LogLevel))
            End Get
        End Property

        Public Function Setting(ByVal name As SettingNames) As Object
            SyncLock _lock
                Dim value As Object = Nothing
                _settings.TryGetValue(name, value)
                Return value
            End SyncLock
        End Function

        Public ReadOnly Property Observations As List(Of TagObservation)
            Get
                SyncLock _lock
                    Return New List(Of TagObservation)(_observations)
                End SyncLock
            End Get
        End Property

        Public Function GetItemRecord(ByVal ItemNumber As String, ByRef Record As RFIDItemBaseRecord, ByRef Status As Byte,
                                      ByRef Found As Boolean, ByRef LastRead As Date) As Boolean
            Record = FindItem(ItemNumber)
            Found = Record IsNot Nothing
            LastRead = Date.MinValue
            If Not Found Then Return False
            Status = Record.Status
            SyncLock _lock
                For Each obs As TagObservation In _observations
                    If String.Equals(obs.ItemNumber, Record.ItemNumber, StringComparison.OrdinalIgnoreCase) AndAlso obs.Timestamp > LastRead Then
                        LastRead = obs.Timestamp
                    End If
                Next
            End SyncLock
            Return True
        End Function

        ''' <summary>
        ''' The item of a tag: from the latest stored observation of that EPC (at or after since), else from the
        ''' item code the EPC carries, matched against the digits of the item numbers. b is not used here.
        ''' </summary>
        Public Function GetRfidItemBaseByTagEpc(ByVal Epc As String, ByRef Record As RFIDItemBaseRecord, ByVal b As Boolean,
                                                ByVal since As Date) As Boolean
            Record = Nothing
            If String.IsNullOrEmpty(Epc) Then Return False
            Epc = Epc.Trim()

            Dim itemNumber As String = Nothing
            SyncLock _lock
                For i As Integer = _observations.Count - 1 To 0 Step -1
                    Dim obs As TagObservation = _observations(i)
                    If String.Equals(obs.EPC, Epc, StringComparison.OrdinalIgnoreCase) AndAlso obs.Timestamp >= since AndAlso
                       Not String.IsNullOrEmpty(obs.ItemNumber) Then
                        itemNumber = obs.ItemNumber
                        Exit For
                    End If
                Next
            End SyncLock
            If itemNumber IsNot Nothing Then Record = FindItem(itemNumber)
            If Record Is Nothing Then Record = FindItemByEpcCode(Epc)
            Return Record IsNot Nothing
        End Function

        ''' <summary>The item whose item number's digits are the item code the EPC carries, or Nothing.</summary>
        Private Function FindItemByEpcCode(ByVal epc As String) As RFIDItemBaseRecord
            Dim code As UInteger
            If epc Is Nothing OrElse Not TryGetItemCode(epc.Trim(), code) Then Return Nothing
            EnsureLoaded()
            SyncLock _lock
                For Each rec As RFIDItemBaseRecord In _items.Values
                    Dim digits As UInteger
                    If UInteger.TryParse(New String(rec.ItemNumber.Where(AddressOf Char.IsDigit).ToArray()), digits) AndAlso digits = code Then
                        Return rec
                    End If
                Next
            End SyncLock
            Return Nothing
        End Function

        ''' <summary>Decodes 24 hex digits (six words, first word first) as a CALVENEX96 and gives its item code.</summary>
        Private Shared Function TryGetItemCode(ByVal epc As String, ByRef code As UInteger) As Boolean
            If epc.Length <> 24 Then Return False
            Dim words(5) As UShort
            For i As Integer = 0 To 5
                If Not UShort.TryParse(epc.Substring(i * 4, 4), NumberStyles.AllowHexSpecifier, CultureInfo.InvariantCulture, words(i)) Then Return False
            Next
            Try
                code = New CALVENEX96(words).ItemCode
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>Fills in the item from the EPC's item code when the caller left it empty, assigns the next id, keeps the observation and appends one line to the observation log.</summary>
        Public Sub LogTagObservation(ByVal obs As TagObservation)
            Dim id As Integer
            Dim connected As Boolean
            If String.IsNullOrEmpty(obs.ItemNumber) Then
                Dim item As RFIDItemBaseRecord = FindItemByEpcCode(obs.EPC)
                If item IsNot Nothing Then obs.ItemNumber = item.ItemNumber
            End If
            SyncLock _lock
                _lastId += 1
                id = _lastId
                obs.Id = id
                _observations.Add(obs)
                connected = _connected
            End SyncLock

            Dim fields As String() = {obs.Timestamp.ToString("yyyy-MM-dd HH:mm:ss.fff", CultureInfo.InvariantCulture),
                                      id.ToString(CultureInfo.InvariantCulture), obs.ObsType.ToString(), obs.StationName,
                                      obs.EPC, obs.ItemNumber, obs.ReaderId.ToString(CultureInfo.InvariantCulture),
                                      obs.Antenna.ToString(CultureInfo.InvariantCulture), obs.Comment}
            Dim line As String = String.Join(vbTab, fields.Select(Function(f) If(f, "").Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " ")))
            Try
                SyncLock _lock
                    File.AppendAllText(ObservationLogPath, line & Environment.NewLine)
                End SyncLock
            Catch ex As Exception
                HostLog.LogMessage(HostLog.LogLevel.Urgent, "Observation {0} could not be written to {1}: {2}",
                                   New Object() {id, ObservationLogPath, ex.Message})
                Return
            End Try

            RaiseEvent OnTagObservationStored(Me, id)
            If connected Then RaiseEvent OnTagObservationSentToHost(Me, id)
        End Sub

        Private Function FindItem(ByVal itemNumber As String) As RFIDItemBaseRecord
            If String.IsNullOrEmpty(itemNumber) Then Return Nothing
            EnsureLoaded()
            SyncLock _lock
                Dim rec As RFIDItemBaseRecord = Nothing
                _items.TryGetValue(itemNumber.Trim(), rec)
                Return rec
            End SyncLock
        End Function

        Private Sub EnsureLoaded()
            If Not _loaded Then LoadItems()
        End Sub

        ''' <summary>Reads "ItemNumber,Description,Status" lines after the header line.</summary>
        Private Function LoadItems() As Boolean
            Dim path As String = ItemFilePath
            Dim lines As String()
            Try
                lines = File.ReadAllLines(path)
            Catch ex As Exception
                HostLog.LogMessage(HostLog.LogLevel.Urgent, "Host item file {0} could not be read: {1}", New Object() {path, ex.Message})
                Return False
            End Try

            SyncLock _lock
                _items.Clear()
                For Each line As String In lines.Skip(1)
                    Dim parts As String() = line.Split(","c)
                    If parts.Length < 3 OrElse parts(0).Trim() = "" Then Continue For
                    Dim rec As New RFIDItemBaseRecord With {.ItemNumber = parts(0).Trim(), .Description = parts(1).Trim()}
                    Byte.TryParse(parts(2).Trim(), rec.Status)
                    _items(rec.ItemNumber) = rec
                Next
                _loaded = True
            End SyncLock
            Return True
        End Function
    End Class

    Public Class LordezoSupport
        Public Class CALVENEX
            ''' <summary>"ItemCode-SerialNo" (D7-D5) for a CALVENEX96, otherwise the tag's hex.</summary>
            Public Shared Function GetCodeFromEPC(ByVal tag As EPCEncoding) As String
                If tag Is Nothing Then Return ""
                Dim c As CALVENEX96 = TryCast(tag, CALVENEX96)
                If c Is Nothing Then Return tag.ToString()
                Return c.ItemCode.ToString("D7", CultureInfo.InvariantCulture) & "-" & c.SerialNo.ToString("D5", CultureInfo.InvariantCulture)
            End Function
        End Class
    End Class

    Public Class TagDataProvider
        ''' <summary>Puts the tag's EPC on the observation; the item number stays as the caller set it.</summary>
        Public Sub AddTagData(ByVal obs As TagObservation, ByVal tag As CALVENEX96)
            obs.EPC = If(tag Is Nothing, Nothing, tag.ToString())
        End Sub
    End Class

    Public Module TagDataProviders
        Private ReadOnly _provider As New TagDataProvider()

        Public ReadOnly Property providers As TagDataProvider
            Get
                Return _provider
            End Get
        End Property
    End Module

End Namespace
