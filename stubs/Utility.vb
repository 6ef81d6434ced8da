' Stand-in for the maker's RenleTro utility library, written for this project from the program's calls.
Namespace RenleTro.Utility

    ' A bounded queue that is also a wait handle, signalled while it holds items.
    Public Class BlockingQueue(Of T)
        Inherits System.Threading.WaitHandle

        Private ReadOnly mItems As New Queue(Of T)
        Private ReadOnly mCapacity As Integer
        Private ReadOnly mHasItems As New System.Threading.ManualResetEvent(False)

        Public Sub New(ByVal capacity As Integer)
            If capacity < 1 Then Throw New ArgumentOutOfRangeException("capacity")
            mCapacity = capacity
            Me.SafeWaitHandle = mHasItems.SafeWaitHandle
        End Sub

        Public Sub Enqueue(ByVal item As T)
            SyncLock mItems
                While mItems.Count >= mCapacity
                    System.Threading.Monitor.Wait(mItems)
                End While
                mItems.Enqueue(item)
                mHasItems.Set()
                System.Threading.Monitor.PulseAll(mItems)
            End SyncLock
        End Sub

        Public Function Dequeue() As T
            SyncLock mItems
                While mItems.Count = 0
                    System.Threading.Monitor.Wait(mItems)
                End While
                Dim item As T = mItems.Dequeue()
                If mItems.Count = 0 Then mHasItems.Reset()
                System.Threading.Monitor.PulseAll(mItems)
                Return item
            End SyncLock
        End Function

        Public ReadOnly Property IsEmpty As Boolean
            Get
                SyncLock mItems
                    Return mItems.Count = 0
                End SyncLock
            End Get
        End Property
    End Class

    Public Class ObjectEx
        Public Shared Function Clone(Of T)(ByVal obj As T) As T
            If obj Is Nothing Then Return Nothing
            Dim c As ICloneable = TryCast(obj, ICloneable)
            If c Is Nothing Then Return obj
            Return DirectCast(c.Clone(), T)
        End Function

        Public Overloads Shared Function ToString(ByVal obj As Object) As String
            If obj Is Nothing Then Return "Nothing"
            If TypeOf obj Is String Then Return DirectCast(obj, String)
            Dim seq As System.Collections.IEnumerable = TryCast(obj, System.Collections.IEnumerable)
            If seq IsNot Nothing Then
                Dim parts As New List(Of String)
                For Each o As Object In seq
                    parts.Add(ToString(o))
                Next
                Return "[" & String.Join(", ", parts) & "]"
            End If
            Return obj.ToString()
        End Function
    End Class

    Public Class ArrayEx
        Public Shared Function Clone(Of T)(ByVal arr As T()) As T()
            If arr Is Nothing Then Return Nothing
            Return DirectCast(arr.Clone(), T())
        End Function

        ' An empty format prints whole numbers as zero-padded hex of their width ("X4" for UShort).
        Public Shared Function AsString(Of T)(ByVal arr As T(), ByVal format As String, ByVal separator As String) As String
            If arr Is Nothing Then Return Nothing
            If String.IsNullOrEmpty(format) Then format = HexFormat(GetType(T))
            Dim parts As New List(Of String)
            For Each item As T In arr
                Dim f As IFormattable = TryCast(item, IFormattable)
                If f IsNot Nothing AndAlso format IsNot Nothing Then
                    parts.Add(f.ToString(format, Globalization.CultureInfo.InvariantCulture))
                Else
                    parts.Add(ObjectEx.ToString(item))
                End If
            Next
            Return String.Join(If(separator, ""), parts)
        End Function

        Private Shared Function HexFormat(ByVal t As Type) As String
            If t Is GetType(Byte) OrElse t Is GetType(SByte) Then Return "X2"
            If t Is GetType(UShort) OrElse t Is GetType(Short) Then Return "X4"
            If t Is GetType(UInteger) OrElse t Is GetType(Integer) Then Return "X8"
            If t Is GetType(ULong) OrElse t Is GetType(Long) Then Return "X16"
            Return Nothing
        End Function

        Public Shared Function HasData(Of T)(ByVal arr As T()) As Boolean
            Return arr IsNot Nothing AndAlso arr.Length > 0
        End Function
    End Class

    Public Class ByteWriter
        Private ReadOnly mBytes As New List(Of Byte)

        Public Sub WriteBigEndianWords(ByVal words As UShort())
            If words Is Nothing Then Return
            For Each w As UShort In words
                mBytes.Add(CByte(w >> 8))
                mBytes.Add(CByte(w And &HFF))
            Next
        End Sub

        Public ReadOnly Property Bytes As Byte()
            Get
                Return mBytes.ToArray()
            End Get
        End Property
    End Class

End Namespace
