' Stand-in for MSScriptControl.ScriptControl, the Windows script engine reached through COM. That
' host is not rebuilt here: evaluating says so, and the caller shows the message.
Namespace MSScriptControl
    Public Class ScriptControl
        Public Property Language As String

        Public Function Eval(ByVal expression As String) As Object
            Throw New NotSupportedException(String.Format("The {0} script engine is not available on this system.", Language))
        End Function
    End Class
End Namespace
