''' <summary>
''' Status strip messages for the host's logging state.
''' </summary>
Friend Module Data
    Public Const msgLogging As String = "Host logging: {0}"
    Public Const msgOnBracketed As String = "[On]"
    Public Const msgOffBracketed As String = "[Off]"
    Public Const msgLogAdditionalLevel As String = " (level {0})"
End Module
