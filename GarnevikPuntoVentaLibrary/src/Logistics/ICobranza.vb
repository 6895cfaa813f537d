' Declares GetNotasCredito by Cliente, plus ValidaFlete and AutorizaFlete on the same PrimaryKey;
' AutorizaFlete also takes Nombre and Motivo.
Namespace Logistics

  Public Interface ICobranza
    Function GetNotasCredito(ByVal Cliente As String) As DataSet
    Function ValidaFlete(ByVal PrimaryKey As Integer) As DataSet
    Sub AutorizaFlete(ByVal PrimaryKey As Integer, ByVal Nombre As String, ByVal Motivo As String)
  End Interface

End Namespace
