''' <summary>
''' Checks that the start form shows its title and a 16 by 16 icon. Checks that its rich-text writer
''' appends each message as its own line, styled by message type, with a link written as a further
''' line. The style helper here is shared with the message list tests.
''' </summary>
Public Class BraneRioTests

    <Fact>
    Sub StartFormHasIconAndTitle()
        Using form As New BraneRio()
            Assert.Equal("BraneRio", form.Text)
            Assert.Equal(New Size(16, 16), form.Icon.Size)
        End Using
    End Sub

    <Fact>
    Sub WriteRTBAppendsStyledLinesAndLink()
        Using form As New BraneRio()
            form.WriteRTB("eins", MsgTyp.Standard)
            form.WriteRTB("zwei", MsgTyp.Alarm)
            form.WriteRTB("drei", MsgTyp.Ende, LNK:="http://localhost/log")
            Dim box As RichTextBox = form.RichTextBox1

            ' The trailing empty element shows that every write, the link included, ends with a
            ' line break.
            Assert.Equal({"eins", "zwei", "drei", "http://localhost/log", ""}, box.Lines)
            ' Standard lines stay black and regular, while alarm lines turn red and end lines
            ' blue, and both are bold.
            AssertStyle(box, 0, Color.Black, False)
            AssertStyle(box, 1, Color.Red, True)
            AssertStyle(box, 2, Color.Blue, True)
        End Using
    End Sub

    Friend Shared Sub AssertStyle(box As RichTextBox, line As Integer, colour As Color, bold As Boolean)
        ' Selecting one character at the start of the line makes SelectionColor and SelectionFont
        ' report that line's style.
        box.Select(box.GetFirstCharIndexFromLine(line), 1)
        Assert.Equal(colour.ToArgb(), box.SelectionColor.ToArgb())
        Assert.Equal(bold, box.SelectionFont.Bold)
    End Sub

End Class
