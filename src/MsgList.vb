Imports System.Windows.Forms
Imports System.Drawing

Public Class MsgList
    Inherits RichTextBox

    ''' <summary>
    ''' Colour and font are set on the selection before appending, so the new line takes that style;
    ''' any other MsgTyp keeps the previous style.
    ''' </summary>
    Sub Print(ByVal txt As String, Optional ByVal typ As MsgTyp = MsgTyp.Standard)

        Me._AppendText(Date.Now.ToLongTimeString & ":  " & txt & vbCrLf, typ)
        Me.ScrollToCaret()
        ' Repaints the box while the caller keeps the UI thread busy.
        Application.DoEvents()

    End Sub

End Class

Module RichTextBoxStyle

    ''' <summary>
    ''' Appends the text in the colour and font of its MsgTyp; a LNK that is not empty follows on a line of its own.
    ''' </summary>
    <Runtime.CompilerServices.Extension()>
    Sub _AppendText(ByVal box As RichTextBox, ByVal text As String, ByVal typ As MsgTyp, Optional ByVal LNK As String = "")

        Select Case typ
            Case MsgTyp.Standard
                box.SelectionColor = Color.Black
                box.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Regular)
            Case MsgTyp.Alarm
                box.SelectionColor = Color.Red
                box.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
            Case MsgTyp.Ende
                box.SelectionColor = Color.Blue
                box.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
        End Select

        box.AppendText(text)
        If LNK <> "" Then box.AppendText(LNK & vbNewLine)

    End Sub

End Module
