' Stand-in for the maker's RenleTro EPCglobal tag data library, written for this project from the program's calls.
Namespace RenleTro.RFID.EPCglobal.TDS

    Public MustInherit Class EPCEncoding
        Implements ICloneable

        Public MustOverride Function ToWordArray() As UShort()

        Public MustOverride Function Clone() As Object Implements ICloneable.Clone

        Public Overrides Function ToString() As String
            Return RenleTro.Utility.ArrayEx.AsString(ToWordArray(), "X4", "")
        End Function

        Public Overrides Function Equals(ByVal obj As Object) As Boolean
            Dim other As EPCEncoding = TryCast(obj, EPCEncoding)
            If other Is Nothing Then Return False
            Return ToWordArray().SequenceEqual(other.ToWordArray())
        End Function

        Public Overrides Function GetHashCode() As Integer
            Dim h As Integer = 17
            For Each w As UShort In ToWordArray()
                h = (h << 5) Xor (h >> 27) Xor w
            Next
            Return h
        End Function

        Public Shared Function Decode(ByVal Words As UShort()) As EPCEncoding
            If RenleTro.CabineTRACK.CALVENEX.CALVENEX96.IsCALVENEX96(Words) Then
                Return New RenleTro.CabineTRACK.CALVENEX.CALVENEX96(Words)
            End If
            Return New EPCMemory(Words)
        End Function
    End Class

    ' An EPC kept as the raw words of EPC memory.
    Public Class EPCMemory
        Inherits EPCEncoding

        Private ReadOnly mWords As UShort()

        Public Sub New(ByVal words As UShort())
            mWords = If(RenleTro.Utility.ArrayEx.Clone(words), New UShort() {})
        End Sub

        Public Overrides Function ToWordArray() As UShort()
            Return DirectCast(mWords.Clone(), UShort())
        End Function

        Public Overrides Function Clone() As Object
            Return New EPCMemory(mWords)
        End Function
    End Class

End Namespace
