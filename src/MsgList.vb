Imports System.Windows.Forms
Imports System.Drawing

Public Class MsgList
    Inherits RichTextBox

    ''' <summary>
    ''' Colour and font are set on the selection before appending, so the new line takes that style;
    ''' any other MsgTyp keeps the previous style.
    ''' </summary>
    Sub Print(ByVal txt As String, Optional ByVal typ As MsgTyp = MsgTyp.Standard)

        Dim font1 As System.Drawing.Font = Me.Font

        Select Case typ
            Case MsgTyp.Standard
                Me.SelectionColor = Color.Black
                Me.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Regular)
            Case MsgTyp.Alarm
                Me.SelectionColor = Color.Red
                Me.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
            Case MsgTyp.Ende
                Me.SelectionColor = Color.Blue
                Me.SelectionFont = New Font("Arial", 10, System.Drawing.FontStyle.Bold)
        End Select

        Me.AppendText(Date.Now.ToLongTimeString & ":  " & txt & vbCrLf)
        Me.ScrollToCaret()
        ' Repaints the box while the caller keeps the UI thread busy.
        Application.DoEvents()

    End Sub

End Class
