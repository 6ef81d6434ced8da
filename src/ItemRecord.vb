' Custom Required Classes

Public Class ItemRecord

    ''' <summary>
    ''' Item Number of the item description record
    ''' </summary>
    Public ItemNumber As String

    ''' <summary>
    ''' Item description of the item record
    ''' </summary>
    Public Description As String

    ''' <summary>
    ''' Code(s) to be processed
    ''' </summary>
    Public ProcessCode As Byte

End Class
