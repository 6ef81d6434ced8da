Imports RenleTro.RFID.EPCglobal
Imports RenleTro.RFID.ThingMagic
''' <summary>
''' Unvalidated public fields; unset strings stay Nothing.
''' </summary>
Public Class ItemRecord
    Public ItemNumber As String
    Public Description As String
    ''' <summary>
    ''' As a Byte, the process code ranges 0 to 255.
    ''' </summary>
    Public ProcessCode As Byte
End Class
