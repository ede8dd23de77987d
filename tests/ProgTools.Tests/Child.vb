Public Module Child
    Public Function Main(ByVal args As String()) As Integer
        Return 0
    End Function
End Module
