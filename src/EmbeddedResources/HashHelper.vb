Imports Gastos
Namespace Global.EmbeddedResources
Friend NotInheritable Class HashHelper
#Region "Funciones genéricas"
    'funcion que devuelve el codigo hash de un string para no insertar en bd datos en texto plano
    Friend Shared Function ComputeHash(ByVal cadena As String) As UInteger
        Dim hash As UInteger = CUInt(EmbeddedDataReader.ReadInt32(35068) And &HFFFFFFFFL)
        If Not cadena Is Nothing Then
            Dim indice As Integer = EmbeddedDataReader.ReadInt32(35072)
            While indice < cadena.Length
                hash = CUInt(((CULng(AscW(cadena(indice))) Xor hash) * CULng(EmbeddedDataReader.ReadInt32(35076) And &HFFFFFFFFL)) And &HFFFFFFFFUL)
                indice += EmbeddedDataReader.ReadInt32(35080)
            End While
        End If
        Return hash
    End Function
#End Region

End Class
End Namespace
