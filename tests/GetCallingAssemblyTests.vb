''' <summary>
''' Checks that the caller helper returns the signature of the method that called it, and that the
''' time stamp keeps a fixed layout.
''' </summary>
Public Class GetCallingAssemblyTests

    Private Function Caller(ByVal count As Integer) As String
        Return GetCallingMethod()
    End Function

    <Fact>
    Sub GetCallingMethodGivesCallerSignature()
        Assert.Equal("System.String Caller(Int32)", Caller(1))
    End Sub

    <Fact>
    Sub TimeStampHundredthsMatchMilliseconds()
        Assert.Matches("^\d{4}-\d\d-\d\d-\d{6}-\d{3} \d\d$", TimeStamp())
        ' Parts taken from two clock reads disagreed about once in 5,000 stamps.
        For i = 1 To 200000
            Dim stamp = TimeStamp()
            ' Positions 18 and 19 hold the first two millisecond digits and the last two
            ' characters hold hundredths, so "…-123 12" must agree, which needs one clock read.
            Assert.Equal(stamp.Substring(18, 2), stamp.Substring(22))
        Next
    End Sub

End Class
