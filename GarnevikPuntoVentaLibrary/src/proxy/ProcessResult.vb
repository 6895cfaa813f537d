Namespace proxy

  ''' <summary>
  ''' Result of the *Procesar web methods. The service sends the member name; the names and values
  ''' are those of Common.Utilities.ProcessResult, so whichever name of a value arrives reads back
  ''' as that value, and the R* adapters pass it on unchanged.
  ''' </summary>
  <System.Serializable(),
   System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"),
   System.Xml.Serialization.XmlType([Namespace]:="http://pos.example/sucursal")>
  Public Enum ProcessResult As Integer
    Correcto = 0
    Incorrecto = 1
    GeneroMovimiento = 2
    Exito = 0
    OK = 0
    Fail = 1
    Failed = 1
    Cancelado = 3
    CANCELED = 3
    ErrorDeOrigenDeDatos = 2
    Information = 5
  End Enum

End Namespace
