Namespace proxy

  ''' <summary>
  ''' One completion delegate per asynchronous web service operation, raised when that call
  ''' finishes.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub AgentesGetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As AgentesGetDataSetCompletedEventArgs)

  ''' <summary>
  ''' Raised when the Agentes GetRecord call ends. The sender arrives typed as Object, so a handler
  ''' has to cast it before calling anything on it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub AgentesGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As AgentesGetRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Agentes SaveDataSet. Any handler bound to this delegate must take exactly this
  ''' args type, so changing the signature breaks every bound handler at compile time.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub AgentesSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As AgentesSaveDataSetCompletedEventArgs)

  ''' <summary>
  ''' The Articulos operations cover IExistencias (GetExistencias, GetKardex), ITradeIn (GetTradeIn)
  ''' and the record reads.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ArticulosGetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ArticulosGetDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for Articulos GetExistencias. Each Articulos operation has its own delegate and
  ''' args type, so a handler sees only what that one call hands back.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ArticulosGetExistenciasCompletedEventHandler(ByVal sender As Object, ByVal e As ArticulosGetExistenciasCompletedEventArgs)

  ''' <summary>
  ''' Completion for Articulos GetKardex. The delegate is a Sub and returns nothing, so a handler
  ''' can pass nothing back to the code that raises it except through the args object.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ArticulosGetKardexCompletedEventHandler(ByVal sender As Object, ByVal e As ArticulosGetKardexCompletedEventArgs)

  ''' <summary>
  ''' Completion for Articulos GetRecord. It is separate from the Agentes and Clientes GetRecord
  ''' delegates because its args type is a different class.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ArticulosGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As ArticulosGetRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Articulos GetTradeIn. It follows the (sender, e) event shape, so it can back a
  ''' VB Event declaration and be used with Handles or AddHandler.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ArticulosGetTradeInCompletedEventHandler(ByVal sender As Object, ByVal e As ArticulosGetTradeInCompletedEventArgs)

  ''' <summary>
  ''' Completion for the Asociados GetRecord call, which the proxy binds to IAsociado.GetAsociado.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub AsociadosGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As AsociadosGetRecordCompletedEventArgs)

  ''' <summary>
  ''' AutorizaFlete is a Sub, so there is no typed result; handlers check e.Error and e.Cancelled
  ''' directly.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub AutorizaFleteCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

  ''' <summary>
  ''' CreateRecord, GetReporte and SaveDataSet mirror IPinpadIntegration; the second terminal set
  ''' below repeats the same three.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub BancomerCreateRecordCompletedEventHandler(ByVal sender As Object, ByVal e As BancomerCreateRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Bancomer GetReporte. Its args type belongs to this one operation, so a report
  ''' handler cannot be bound in place of a SaveDataSet handler.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub BancomerGetReporteCompletedEventHandler(ByVal sender As Object, ByVal e As BancomerGetReporteCompletedEventArgs)

  ''' <summary>
  ''' Completion for Bancomer SaveDataSet. A delegate runs on whichever thread invokes it, so any UI
  ''' work inside the handler may need marshalling.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub BancomerSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As BancomerSaveDataSetCompletedEventArgs)

  ''' <summary>
  ''' It has its own args type even though ILealtad.CalculaPuntos is a Sub, because its point values
  ''' are ByRef.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CalculaPuntosCompletedEventHandler(ByVal sender As Object, ByVal e As CalculaPuntosCompletedEventArgs)

  ''' <summary>
  ''' Pairs with the ChangePasswordResult enum returned by ISecurity.ChangePassword.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ChangePasswordCompletedEventHandler(ByVal sender As Object, ByVal e As ChangePasswordCompletedEventArgs)

  ''' <summary>
  ''' The Clientes operations span ISearchable (Exists, Search), IDataClass and ILealtad members.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesExistsCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesExistsCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes GetDataSet. When several handlers are combined into one delegate, they
  ''' run in the order in which they were added.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesGetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesGetDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes GetRecord. If a combined handler throws, the handlers after it in the
  ''' invocation list are not run.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesGetRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes ReactivaMembresia. The delegate is Public, so code outside this
  ''' assembly can declare handlers of this type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesReactivaMembresiaCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesReactivaMembresiaCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes RecordExists. The sender is passed through as Object, so one handler
  ''' can serve several proxy instances and tell them apart by sender.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesRecordExistsCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesRecordExistsCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes SaveDataSet. Changing the args type here also requires changing every
  ''' handler method signature bound to it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesSaveDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes SaveLocalClient. It has its own delegate type even though its
  ''' signature has the same shape as SaveRecord's.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesSaveLocalClientCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesSaveLocalClientCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes SaveRecord. A handler runs on the thread that raises the event, not
  ''' necessarily the one that started the call.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesSaveRecordCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesSaveRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes Search. Its args type is specific to Search, so a handler cannot be
  ''' reused for Exists.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesSearchCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesSearchCompletedEventArgs)

  ''' <summary>
  ''' Completion for Clientes ValidaMembresia. Removing a handler with RemoveHandler needs the same
  ''' method reference that was used to add it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub ClientesValidaMembresiaCompletedEventHandler(ByVal sender As Object, ByVal e As ClientesValidaMembresiaCompletedEventArgs)

  ''' <summary>
  ''' Aplicar and Cancelar match IPromociones; the rest are the usual record and search operations.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesAplicarCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesAplicarCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones Cancelar. It pairs with the Aplicar delegate above, but each has its
  ''' own args type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesCancelarCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesCancelarCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones GetDataSet. Handlers added more than once are invoked once for each
  ''' time they were added.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesGetDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesGetDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones GetRecord. Its signature mirrors the other modules' GetRecord
  ''' delegates, but the args class differs.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesGetRecordCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesGetRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones SaveDataSet. An exception thrown from the handler propagates to
  ''' whatever code invoked the delegate.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesSaveDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones SaveRecord. Renaming this delegate breaks every event declared with it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesSaveRecordCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesSaveRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for Cupones Search. The handler receives the sender as Object and the typed args as
  ''' e.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub CuponesSearchCompletedEventHandler(ByVal sender As Object, ByVal e As CuponesSearchCompletedEventArgs)

  ''' <summary>
  ''' Completion for FirstData CreateRecord. Separate delegate types keep each terminal group's
  ''' handlers bound to its own args classes.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub FirstDataCreateRecordCompletedEventHandler(ByVal sender As Object, ByVal e As FirstDataCreateRecordCompletedEventArgs)

  ''' <summary>
  ''' Completion for FirstData GetReporte. It has the same shape as the Bancomer GetReporte
  ''' delegate, but the two types are not interchangeable.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub FirstDataGetReporteCompletedEventHandler(ByVal sender As Object, ByVal e As FirstDataGetReporteCompletedEventArgs)

  ''' <summary>
  ''' Completion for FirstData SaveDataSet. It closes the second terminal group of three.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub FirstDataSaveDataSetCompletedEventHandler(ByVal sender As Object, ByVal e As FirstDataSaveDataSetCompletedEventArgs)

  ''' <summary>
  ''' Completion for IPostalCode.GetCodigoPostal.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "4.7.3190.0")>
  Public Delegate Sub GetCodigoPostalCompletedEventHandler(ByVal sender As Object, ByVal e As GetCodigoPostalCompletedEventArgs)

End Namespace
