''' <summary>
''' Checks that the message list prints each text after a parseable time prefix and colours lines by
''' type, just as the start form does.
''' </summary>
Public Class MsgListTests

    <Fact>
    Sub PrintWritesTimedStyledLines()
        Using list As New MsgList()
            list.Print("eins")
            list.Print("zwei", MsgTyp.Alarm)
            list.Print("drei", MsgTyp.Ende)

            Dim texts = {"eins", "zwei", "drei"}
            For i = 0 To 2
                Dim parts = list.Lines(i).Split({":  "}, StringSplitOptions.None)
                ' Building the expected array from parts(0) also fails if the separator occurs
                ' more than once.
                Assert.Equal({parts(0), texts(i)}, parts)
                Assert.True(Date.TryParse(parts(0), Nothing))
            Next
            ' A fourth, empty line shows that every print ends with a line break.
            Assert.Equal("", list.Lines(3))
            BraneRioTests.AssertStyle(list, 0, Color.Black, False)
            BraneRioTests.AssertStyle(list, 1, Color.Red, True)
            BraneRioTests.AssertStyle(list, 2, Color.Blue, True)
        End Using
    End Sub

End Class
