' Stand-in for the maker's RenleTro FTDI USB library (and the reader's USB adapter), written for this project from the program's calls.
Namespace RenleTro.FTDI

    Public Class FTDI
        Public Enum Data_Bits As Byte
            Seven_Bits = 7
            Eight_Bits = 8
        End Enum

        Public Enum Parity As Byte
            None
            Odd
            Even
        End Enum

        Public Enum Stop_Bits As Byte
            One
            Two
        End Enum

        Public Enum StatusCode
            FT_OK
            FT_DEVICE_NOT_FOUND
        End Enum

        Public Class DeviceInfo
            Public Enum DeviceID
                FT232R_USB_UART
            End Enum

            Public ReadOnly ID As DeviceID
            Public ReadOnly SerialNumber As String
            Public ReadOnly Description As String

            Public Sub New(ByVal ID As DeviceID, ByVal SerialNumber As String, ByVal Description As String)
                Me.ID = ID
                Me.SerialNumber = SerialNumber
                Me.Description = Description
            End Sub
        End Class

        ' Lists the USB serial devices attached: the simulated reader while it is plugged in.
        Public Shared Function GetDevices(ByRef Devices As List(Of DeviceInfo), ByRef Status As StatusCode) As Boolean
            Devices = New List(Of DeviceInfo)
            If Not RenleTro.RFID.ThingMagic.SimulatedField.ReaderPresent Then
                Status = StatusCode.FT_DEVICE_NOT_FOUND
                Return False
            End If
            Devices.Add(New DeviceInfo(DeviceInfo.DeviceID.FT232R_USB_UART, RenleTro.RFID.ThingMagic.SimulatedField.SerialNumber, "M5e reader (simulated)"))
            Status = StatusCode.FT_OK
            Return True
        End Function
    End Class

    Public Class FTDIUSBConnection
        Private ReadOnly mSerialNumber As String
        Private ReadOnly mBaudRate As Integer
        Private ReadOnly mDataBits As FTDI.Data_Bits
        Private ReadOnly mParity As FTDI.Parity
        Private ReadOnly mStopBits As FTDI.Stop_Bits

        Public Sub New(ByVal SerialNumber As String, ByVal BaudRate As Integer, ByVal DataBits As FTDI.Data_Bits, _
                       ByVal Parity As FTDI.Parity, ByVal StopBits As FTDI.Stop_Bits)
            mSerialNumber = SerialNumber
            mBaudRate = BaudRate
            mDataBits = DataBits
            mParity = Parity
            mStopBits = StopBits
        End Sub

        Public ReadOnly Property SerialNumber As String
            Get
                Return mSerialNumber
            End Get
        End Property

        Public ReadOnly Property BaudRate As Integer
            Get
                Return mBaudRate
            End Get
        End Property

        Public ReadOnly Property DataBits As FTDI.Data_Bits
            Get
                Return mDataBits
            End Get
        End Property

        Public ReadOnly Property Parity As FTDI.Parity
            Get
                Return mParity
            End Get
        End Property

        Public ReadOnly Property StopBits As FTDI.Stop_Bits
            Get
                Return mStopBits
            End Get
        End Property
    End Class

End Namespace
