''' <summary>
''' Declares a public class that cannot be inherited, adding no members here.
''' </summary>
Public NotInheritable Class frmFacturaEmail

End Class
