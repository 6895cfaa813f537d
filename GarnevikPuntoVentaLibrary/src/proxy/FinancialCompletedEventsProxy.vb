' Declares the completion callback signature for asynchronous EnrolaAsociadio calls.
Namespace proxy

  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub EnrolaAsociadioCompletedEventHandler(ByVal sender As Object, ByVal e As EnrolaAsociadioCompletedEventArgs)
End Namespace
