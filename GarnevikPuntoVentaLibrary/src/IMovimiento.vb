' Declares an ID-keyed lifecycle: Validate; Process, which returns a ProcessResult with a ByRef
' message and print flag; and Cancel. It also declares the GetFromOrigen, GetReporte and GetKardex
' lookups.
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Public Interface IMovimiento

  ''' <summary>
  ''' Same signature and defaults as IValidation.Validate: Sucursal is 0 and clv_usuario is -1 when
  ''' omitted.
  ''' </summary>
  Function Validate(ID As Integer, ByRef Mensaje As String, Optional Sucursal As Integer = 0, Optional clv_usuario As Long = -1) As Boolean

  Function Process(ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean,
                   Optional ByRef OtorgaPuntos As Boolean = False, Optional GeneraMov As String = "") As ProcessResult

  Function Cancel(ByVal ID As Integer, ByVal clv_usuario As Long, Motivo As String, ByRef mensaje As String) As Boolean

  Function GetFromOrigen(PrimaryKey As Integer) As Integer

  Function GetReporte(PrimaryKey As Integer) As DataSet
  Function GetKardex(PrimaryKey As Integer) As DataSet

End Interface
