' Declares one save taking a DataSet ByRef and returning an Integer.
Namespace HumanResources

  Public Interface IVacaciones

    Function SaveVacaciones(ByRef ds As DataSet) As Integer
  End Interface
End Namespace
