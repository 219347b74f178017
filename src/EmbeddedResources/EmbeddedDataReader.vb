'Stand-in for the program's hidden numeric data: the real one decodes values the code keeps
'hidden from a reader. No decoder is written here: every call gives zero.
Namespace Global.EmbeddedResources
Friend NotInheritable Class EmbeddedDataReader
    Friend Shared Function ReadInt32(ByVal posicion As Integer) As Integer
        Return 0
    End Function

    Friend Shared Function ReadDouble(ByVal posicion As Integer) As Double
        Return 0
    End Function

    Friend Shared Function ReadSingle(ByVal posicion As Integer) As Single
        Return 0
    End Function
End Class
End Namespace
