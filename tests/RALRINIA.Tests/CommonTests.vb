Imports RALRINIA

''' <summary>modRalriniaCommon: the texts of the parameter image (formBase CaseParamTarget).</summary>
Public Class CommonTests

    <Fact>
    Public Sub ConvertArrayToStringStopsAtTheFirstZero()
        Assert.Equal("V1.2", ConvertArrayToString(New Byte() {&H56, &H31, &H2E, &H32, 0, &H41, 0}))
        ' no terminator: the whole buffer, one character per byte (callers advance by Length + 1)
        Dim s As String = ConvertArrayToString(New Byte() {&H41, &HE8, &H42})
        Assert.Equal(3, s.Length)
        Assert.Equal("A", s.Substring(0, 1))
    End Sub
End Class
