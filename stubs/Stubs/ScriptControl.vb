' Stand-in for MSScriptControl.ScriptControl, the Windows script engine reached through COM. That
' host is not rebuilt here: running a script says so, and the caller shows the message.
Namespace MSScriptControl
    Public Class ScriptControl
        Public Property Language As String

        Public Sub AddCode(ByVal code As String)
            Throw New NotSupportedException(String.Format("The {0} script engine is not available on this system.", Language))
        End Sub
    End Class
End Namespace
