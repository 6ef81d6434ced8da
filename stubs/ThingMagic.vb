' Stand-in for the ThingMagic M5e reader's types (maker's RenleTro library), written for this project from the program's calls.
Namespace RenleTro.RFID.ThingMagic

    Public Enum Antennas As Byte
        Antenna_1 = 1
        Antenna_2
        Antenna_3
        Antenna_4
        Antenna_5
        Antenna_6
        Antenna_7
        Antenna_8
        Antenna_9
        Antenna_10
        Antenna_11
        Antenna_12
        Antenna_13
        Antenna_14
        Antenna_15
        Antenna_16
    End Enum

    Public Enum RegionCodes As Byte
        FCC = 1
        ETSI = 2
        Open = 255
    End Enum

    Public Enum ReaderConfigCode As Byte
        RECORD_HIGHEST_RSSI_VALUE
        TAG_READ_DATA_RECORD_OPTIONS
    End Enum

    Public Enum ProtocolValue As Byte
        Gen2DenseReaderMode
        Gen2TagEncoding
        Gen2Session
        Gen2Q
    End Enum

    Public Enum ProtocolID As Byte
        Gen2 = 5
    End Enum

    <Flags()> Public Enum MetaDataFlags As UShort
        CRC = 1
        PC = 2
        RSSI = 4
        EPCData = 8
        CRC_PC_RSSI_EPCData = CRC Or PC Or RSSI Or EPCData
    End Enum

    Public Enum ReaderCodeResponse
        SUCCESS = 0
        ERROR_NO_TAGS_FOUND
        ERROR_NO_TAGS_FOUND_ON_KILL
        ERROR_MULTIPLE_TAGS_FOUND
        ERROR_WRITE_FAILED
        ERROR_INVALID_PARAMETER
        ERROR_NOT_CONNECTED
    End Enum

    Public Enum AntennaSelection As Byte
        All
    End Enum

    Public Enum SelectContents As Byte
        EPC
        TID
    End Enum

    ' Selects the tags whose TID (or EPC, counted from the first EPC word after CRC and PC) holds
    ' Data's first BitLength bits at BitAddress.
    Public Class SelectFilter
        Public ReadOnly Contents As SelectContents
        Public ReadOnly Invert As Boolean
        Public ReadOnly Enabled As Boolean
        Public ReadOnly BitAddress As UInteger
        Public ReadOnly BitLength As UShort
        Public ReadOnly Data As Byte()

        Public Sub New(ByVal Contents As SelectContents, ByVal Invert As Boolean, ByVal Enabled As Boolean, _
                       ByVal BitAddress As UInteger, ByVal BitLength As UShort, ByVal Data As Byte())
            Me.Contents = Contents
            Me.Invert = Invert
            Me.Enabled = Enabled
            Me.BitAddress = BitAddress
            Me.BitLength = BitLength
            Me.Data = If(RenleTro.Utility.ArrayEx.Clone(Data), New Byte() {})
        End Sub

        Public Function Matches(ByVal tag As SimulatedTag) As Boolean
            If Not Enabled Then Return True
            Dim memory As UShort() = If(Contents = SelectContents.TID, tag.TID, tag.EPC)
            Dim same As Boolean = BitLength <= Data.Length * 8 AndAlso BitAddress + BitLength <= memory.Length * 16L
            Dim i As Integer = 0
            While same AndAlso i < BitLength
                Dim p As Long = BitAddress + i
                Dim memBit As Integer = (memory(CInt(p \ 16)) >> CInt(15 - p Mod 16)) And 1
                Dim dataBit As Integer = (Data(i \ 8) >> (7 - i Mod 8)) And 1
                same = memBit = dataBit
                i += 1
            End While
            Return same Xor Invert
        End Function
    End Class

    Public Class ReaderInformation
        Public SerialNumber As String
        Public Model As String
        Public Firmware As String
        Public Hardware As String
        Public BaudRate As Integer
        Public Region As RegionCodes
        Public TxPower_dBm As Double
        Public Antenna As Antennas
    End Class

End Namespace

Namespace RenleTro.RFID.ThingMagic.C1G2

    Public Enum Session As Byte
        S0
        S1
        S2
        S3
    End Enum

    Public Enum Target As Byte
        Target_A
        Target_B
        Target_AB
        Target_BA
    End Enum

    Public Enum TagEncoding As Byte
        FM0
        M2
        M4
        M8
    End Enum

    Public Enum AccessStatus
        None
        Success
        Failed
    End Enum

    Public Enum ErrorCodes
        NoError
        Other
        MemoryOverrun
        MemoryLocked
        InsufficientPower
        NonSpecific
    End Enum

    Public Enum WriteResult
        NotWritten
        Written
        Failed
    End Enum

    Public Enum MemoryBank As Byte
        Reserved = 0
        EPC = 1
        TID = 2
        User = 3
    End Enum

    ' One tag seen by an inventory: its EPC and the TID words read with it.
    Public Class RFIDTag
        Public EPCData As RenleTro.RFID.EPCglobal.TDS.EPCEncoding
        Public TagData As UShort()
        Public Antenna As Integer
        Public RSSI As SByte

        Public Sub New(ByVal EPCWords As UShort(), ByVal TagData As UShort(), ByVal Antenna As Integer, ByVal RSSI As SByte)
            Me.EPCData = RenleTro.RFID.EPCglobal.TDS.EPCEncoding.Decode(EPCWords)
            Me.TagData = RenleTro.Utility.ArrayEx.Clone(TagData)
            Me.Antenna = Antenna
            Me.RSSI = RSSI
        End Sub

        Public ReadOnly Property TIDString As String
            Get
                Return RenleTro.Utility.ArrayEx.AsString(TagData, "X4", "")
            End Get
        End Property
    End Class

End Namespace
