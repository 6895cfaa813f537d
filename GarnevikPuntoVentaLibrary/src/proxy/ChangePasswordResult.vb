' Three password-change outcomes, marked Serializable and mapped to an XML type for serialization.
Namespace proxy

  <System.Serializable(),
   System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"),
   System.Xml.Serialization.XmlType([Namespace]:="http://pos.example/sucursal")>
  Public Enum ChangePasswordResult As Integer
    ChangeSucced = 0
    WrongPassword = 1
    ExceptionError = 2
  End Enum

End Namespace
