'Stand-in for the program's hidden string table: the real one decodes text the code keeps
'hidden from a reader. No decoder is written here: every call gives an empty string.
Namespace Global.EmbeddedResources
Friend NotInheritable Class StringTable
    Friend Shared Function GetString(ByVal indice As Integer) As String
        Return ""
    End Function

    Friend Shared Function msg(ByVal indice As Integer) As String
        Return ""
    End Function

    Friend Shared Function TextoModulo(ByVal indice As Integer) As String
        Return ""
    End Function
End Class
End Namespace
