Namespace My.Resources

    ''' <summary>
    ''' Messages of the options dialog's checks.
    ''' </summary>
    Friend Module Resources
        ''' <summary>
        ''' Each message here is a constant string, so a caller gets the text as written, with no
        ''' lookup and no translation.
        ''' </summary>
        Friend Const pnlBasicOptions_MessageBox_InvalidHostAddress_Caption As String = "Host Address"
        Friend Const pnlBasicOptions_MessageBox_InvalidHostAddress_Text As String = "Enter the host's address."
        Friend Const pnlBasicOptions_MessageBox_InvalidSetting_Caption As String = "Invalid Setting"
        ''' <summary>
        ''' The range 0 to 255 matches the Byte that CALVENEX96_StationId is held in, so this text
        ''' must follow any change to that type.
        ''' </summary>
        Friend Const pnlBasicOptions_MessageBox_InvalidStationId_Text As String = "The station id must be a number from 0 to 255."
        ''' <summary>
        ''' The chosen value is later cast to CALVENEX96.FilterValues when a tag is made.
        ''' </summary>
        Friend Const pnlBasicOptions_MessageBox_InvalidFilterValue_Text As String = "Choose a filter value for the tags."
        ''' <summary>
        ''' This text and the next are worded as questions, while the others state what to enter.
        ''' </summary>
        Friend Const pnlBasicOptions_MessageBox_EmptyConnectionString_Text As String = "The host database connection string is empty. Enter it now?"
        Friend Const pnlBasicOptions_MessageBox_UntestedConnectionString_Text As String = "The host database connection string has changed and has not been tested. Go back to test it?"
        Friend Const pnlBasicOptions_MessageBox_InvalidNumber_Text As String = "Enter a number in the allowed range."
    End Module

End Namespace
