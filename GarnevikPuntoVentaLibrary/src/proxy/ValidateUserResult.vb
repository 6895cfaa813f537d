Namespace proxy

  ''' <summary>
  ''' Result of ValidateLogin. The service sends the member name; the names and values are those of
  ''' Common.Utilities.ValidateUserResult, so RUsuario reads the value it converts to unchanged.
  ''' </summary>
  <System.Serializable(),
   System.CodeDom.Compiler.GeneratedCode("System.Xml", "4.7.3190.0"),
   System.Xml.Serialization.XmlType([Namespace]:="http://pos.example/sucursal")>
  Public Enum ValidateUserResult As Integer
    LoginSucceed = 0
    IncorrectLogin = 1
    IncorrectPassword = 2
    ExceptionError = 3
    NoPermission = 4
    Succed = 0
    Success = 0
    ValidPassword = 0
    InvalidLogin = 1
    InvalidPassword = 2
    WebError = 3
    WebServiceFailed = 3
    PasswordExpired = 5
  End Enum

End Namespace
