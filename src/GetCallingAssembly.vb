Module GetCallingAssembly
    Public Function GetCallingMethod() As String
        Dim st As StackTrace = New StackTrace(True)
        'get the frame (the method call) one frame up the stack:
        Dim sf As StackFrame = st.GetFrame(1)

        Return sf.GetMethod().ToString ' this gets the method signature with return type and parameter types
    End Function


    Public Function TimeStamp() As String
        ' Date.Now is read twice, so the trailing hundredths can come from a later instant than
        ' the milliseconds before them.
        Dim strTimeStamp As String = Date.Now.ToString("yyyy-MM-dd-HHmmss-fff") & " " & Date.Now.ToString("ff")

        Return strTimeStamp
    End Function

End Module
