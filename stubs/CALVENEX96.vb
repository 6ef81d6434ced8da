' Stand-in for the maker's RenleTro CabineTRACK CALVENEX96 encoding, written for this project from the program's calls.
Namespace RenleTro.CabineTRACK.CALVENEX

    ' 96-bit EPC, most significant bit first: Header 8 (&HCA), FilterValue 3, MfrCode 5, PlantCode 8,
    ' StationId 8, ProcCode 4, ShiftNum 2, ArmourCase 1, PressureSensor 1, ItemCode 24, SerialNo 16,
    ' MadeYear 7 (years since 2000), MadeMonth 4, MadeDay 5.
    Public Class CALVENEX96
        Inherits RenleTro.RFID.EPCglobal.TDS.EPCEncoding

        Public Const Header As Byte = &HCA

        Public Enum FilterValues
            all_others = 0
            item = 1
            case_ = 2
            pallet = 3
            load = 4
            unit = 5
            bank_select_active = 6
            reserved = 7
        End Enum

        Public Class TagIdentity
            Public ID As ULong
        End Class

        Private mFilterValue As FilterValues
        Private mMfrCode, mPlantCode, mStationId, mProcCode, mShiftNum As Byte
        Private mArmourCase, mPressureSensor As Boolean
        Private mItemCode As UInteger
        Private mSerialNo As UShort
        Private mMadeYear, mMadeMonth, mMadeDay As Byte

        Public Sub New()
        End Sub

        Public Sub New(ByVal words As UShort())
            If Not IsCALVENEX96(words) Then Throw New ArgumentException("Not a CALVENEX96 EPC.", "words")
            Dim pos As Integer = 8
            mFilterValue = CType(GetBits(words, pos, 3), FilterValues)
            mMfrCode = CByte(GetBits(words, pos, 5))
            mPlantCode = CByte(GetBits(words, pos, 8))
            mStationId = CByte(GetBits(words, pos, 8))
            mProcCode = CByte(GetBits(words, pos, 4))
            mShiftNum = CByte(GetBits(words, pos, 2))
            mArmourCase = GetBits(words, pos, 1) = 1
            mPressureSensor = GetBits(words, pos, 1) = 1
            mItemCode = CUInt(GetBits(words, pos, 24))
            mSerialNo = CUShort(GetBits(words, pos, 16))
            mMadeYear = CByte(GetBits(words, pos, 7))
            mMadeMonth = CByte(GetBits(words, pos, 4))
            mMadeDay = CByte(GetBits(words, pos, 5))
        End Sub

        Public Shared Function IsCALVENEX96(ByVal words As UShort()) As Boolean
            Return words IsNot Nothing AndAlso words.Length = 6 AndAlso (words(0) >> 8) = Header
        End Function

        Public Overrides Function ToWordArray() As UShort()
            Dim words(5) As UShort
            Dim pos As Integer = 0
            PutBits(words, pos, 8, Header)
            PutBits(words, pos, 3, CULng(mFilterValue))
            PutBits(words, pos, 5, mMfrCode)
            PutBits(words, pos, 8, mPlantCode)
            PutBits(words, pos, 8, mStationId)
            PutBits(words, pos, 4, mProcCode)
            PutBits(words, pos, 2, mShiftNum)
            PutBits(words, pos, 1, If(mArmourCase, 1UL, 0UL))
            PutBits(words, pos, 1, If(mPressureSensor, 1UL, 0UL))
            PutBits(words, pos, 24, mItemCode)
            PutBits(words, pos, 16, mSerialNo)
            PutBits(words, pos, 7, mMadeYear)
            PutBits(words, pos, 4, mMadeMonth)
            PutBits(words, pos, 5, mMadeDay)
            Return words
        End Function

        Public Overrides Function Clone() As Object
            Return MemberwiseClone()
        End Function

        Public ReadOnly Property ID As TagIdentity
            Get
                Dim w As UShort() = ToWordArray()
                Dim pos As Integer = 32
                Return New TagIdentity With {.ID = GetBits(w, pos, 64)}
            End Get
        End Property

        Public Property FilterValue As FilterValues
            Get
                Return mFilterValue
            End Get
            Set(ByVal value As FilterValues)
                mFilterValue = CType(Check(CLng(value), 3, "FilterValue"), FilterValues)
            End Set
        End Property

        Public Property MfrCode As Byte
            Get
                Return mMfrCode
            End Get
            Set(ByVal value As Byte)
                mMfrCode = CByte(Check(value, 5, "MfrCode"))
            End Set
        End Property

        Public Property PlantCode As Byte
            Get
                Return mPlantCode
            End Get
            Set(ByVal value As Byte)
                mPlantCode = value
            End Set
        End Property

        Public Property StationId As Byte
            Get
                Return mStationId
            End Get
            Set(ByVal value As Byte)
                mStationId = value
            End Set
        End Property

        Public Property ProcCode As Byte
            Get
                Return mProcCode
            End Get
            Set(ByVal value As Byte)
                mProcCode = CByte(Check(value, 4, "ProcCode"))
            End Set
        End Property

        Public Property ShiftNum As Byte
            Get
                Return mShiftNum
            End Get
            Set(ByVal value As Byte)
                mShiftNum = CByte(Check(value, 2, "ShiftNum"))
            End Set
        End Property

        Public Property ArmourCase As Boolean
            Get
                Return mArmourCase
            End Get
            Set(ByVal value As Boolean)
                mArmourCase = value
            End Set
        End Property

        Public Property PressureSensor As Boolean
            Get
                Return mPressureSensor
            End Get
            Set(ByVal value As Boolean)
                mPressureSensor = value
            End Set
        End Property

        Public Property ItemCode As UInteger
            Get
                Return mItemCode
            End Get
            Set(ByVal value As UInteger)
                mItemCode = CUInt(Check(value, 24, "ItemCode"))
            End Set
        End Property

        Public Property SerialNo As UShort
            Get
                Return mSerialNo
            End Get
            Set(ByVal value As UShort)
                mSerialNo = value
            End Set
        End Property

        Public Property MadeYear As Byte
            Get
                Return mMadeYear
            End Get
            Set(ByVal value As Byte)
                mMadeYear = CByte(Check(value, 7, "MadeYear"))
            End Set
        End Property

        Public Property MadeMonth As Byte
            Get
                Return mMadeMonth
            End Get
            Set(ByVal value As Byte)
                mMadeMonth = CByte(Check(value, 4, "MadeMonth"))
            End Set
        End Property

        Public Property MadeDay As Byte
            Get
                Return mMadeDay
            End Get
            Set(ByVal value As Byte)
                mMadeDay = CByte(Check(value, 5, "MadeDay"))
            End Set
        End Property

        Private Shared Function Check(ByVal value As Long, ByVal bits As Integer, ByVal name As String) As Long
            If value < 0 OrElse value >= (1L << bits) Then
                Throw New ArgumentOutOfRangeException(name, value, "Does not fit in " & bits & " bits.")
            End If
            Return value
        End Function

        Private Shared Function GetBits(ByVal words As UShort(), ByRef pos As Integer, ByVal count As Integer) As ULong
            Dim v As ULong = 0
            For i As Integer = 0 To count - 1
                Dim bit As Integer = (words((pos + i) \ 16) >> (15 - (pos + i) Mod 16)) And 1
                v = (v << 1) Or CULng(bit)
            Next
            pos += count
            Return v
        End Function

        Private Shared Sub PutBits(ByVal words As UShort(), ByRef pos As Integer, ByVal count As Integer, ByVal value As ULong)
            For i As Integer = 0 To count - 1
                If ((value >> (count - 1 - i)) And 1UL) = 1UL Then
                    Dim p As Integer = pos + i
                    words(p \ 16) = words(p \ 16) Or CUShort(1 << (15 - p Mod 16))
                End If
            Next
            pos += count
        End Sub
    End Class

End Namespace
