Public Enum MsgTyp
    Standard = 0
    Alarm = 1
    Ende = 2
End Enum

Partial Public Class BraneRio

    Private _AutomatsicStart As Boolean = False

    Public Sub New(Optional ByVal AutomatsicStart As Boolean = False)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _AutomatsicStart = AutomatsicStart
    End Sub

    Public Shared Sub Main()
        Application.Run(New BraneRio())
    End Sub

    ''' <summary>
    ''' http://www.vbarchiv.net/tipps/details.php?id=1
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="MsgTyp"></param>
    Public Sub WriteRTB(ByVal text As String, ByVal MsgTyp As MsgTyp, Optional BasisKonsole As Boolean = False, Optional LNK As String = "")
        Dim writeto As RichTextBox = RichTextBox1

        ' Any failure while writing is swallowed, so logging never throws back into the caller.
        Try
            ' A line break is added to every message, so callers pass text without one.
            writeto._AppendText(text & vbNewLine, MsgTyp, LNK)
        Catch ex As System.Threading.ThreadAbortException
        Catch ex As Exception

        End Try
    End Sub

End Class
