' Stand-in for the program's hidden-data holders. The real ConstantProvider, ResourceText and
' InstanceHolder classes look sizes, captions and names up by number in data that is not in this
' repository. Nothing here decodes or guesses those values: every number gets the same neutral
' value of its type, chosen only so that the designer code runs (a valid alignment, font unit and
' size under Mono), and every string is empty.

Namespace Global.App.Holders

    Friend NotInheritable Class ConstantProvider
        Private Const NeutralInt32 As Integer = 2
        Private Const NeutralSingle As Single = 9.0F

        Public Shared Function GetInt32(ByVal id As Integer) As Integer
            Return NeutralInt32
        End Function

        Public Shared Function GetSingle(ByVal id As Integer) As Single
            Return NeutralSingle
        End Function
    End Class

    Friend NotInheritable Class ResourceText
        Public Shared Function GetString(ByVal id As Integer) As String
            Return String.Empty
        End Function
    End Class

    Friend NotInheritable Class InstanceHolder048
        Public Shared Function Create() As Object
            Return Nothing
        End Function
    End Class

    Friend NotInheritable Class InstanceHolder1012
        Public Shared Sub Invoke(ByVal target As Object, ByVal value As Object)
        End Sub
    End Class

End Namespace
