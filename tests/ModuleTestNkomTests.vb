''' <summary>
''' Checks Slice with a negative end, and ReplaceCC as a Regex evaluator filling a braced date
''' format.
''' </summary>
Public Class ModuleTestNkomTests

    <Fact>
    Public Sub ReplaceCC_FormatsTheDateBetweenTheDelimiters()
        Assert.Equal("bc", Slice("abcd", 1, -2))
        Dim txt As String = Text.RegularExpressions.Regex.Replace("Year {yyyy}", "\{[^}]*\}", AddressOf ReplaceCC)
        Assert.Equal("Year " & DateTime.Now.Year, txt)
    End Sub

End Class
