Module GetCallingAssembly
    Public Function GetCallingMethod() As String
        Dim st As StackTrace = New StackTrace(True)
        'get the frame (the method call) one frame up the stack:
        Dim sf As StackFrame = st.GetFrame(1)

        Return sf.GetMethod().ToString ' this gets the method signature with return type and parameter types
    End Function


    Public Function TimeStamp() As String
        Dim dtNow As Date = Date.Now
        Dim strTimeStamp As String = dtNow.ToString("yyyy-MM-dd-HHmmss-fff") & " " & dtNow.ToString("ff")

        Return strTimeStamp
    End Function

End Module
