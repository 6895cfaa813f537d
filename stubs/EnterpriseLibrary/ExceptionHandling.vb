' Stand-in for Enterprise Library's Exception Handling block: the one policy the code names,
' "Exception Policy", writes the error to the trace and asks the caller to rethrow it.
Namespace Microsoft.Practices.EnterpriseLibrary.ExceptionHandling
    Public NotInheritable Class ExceptionPolicy
        Private Sub New()
        End Sub

        Public Shared Function HandleException(exceptionToHandle As Exception, policyName As String) As Boolean
            Diagnostics.Trace.TraceError(policyName & ": " & exceptionToHandle.ToString())
            Return True
        End Function
    End Class
End Namespace
