' Serves customer records for one branch by handing each interface call to the Clientes helpers in
' Common.Logistics. Each call adds a fixed table name ("Clientes" or "Asociados") and, for list
' and record reads, the branch number kept from construction. GetRecord and SaveDataSet also read
' or write delivery addresses through DireccionesEntrega, so a customer's dataset can carry two
' tables. Postal-code lookups go to the shared Utility helper rather than Clientes.
Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
Public Class LCliente
    Implements IDataClass, IPostalCode, IAsociado, ILealtad, ISearchable

    ''' <summary>
    ''' Branch number fixed at construction. GetDataSet and GetRecord send it; Search and Exists do
    ''' not.
    ''' </summary>
    Private _sucursal As Integer = 0

    Sub New(sucursal As Integer)
        _sucursal = sucursal
    End Sub

    ''' <summary>
    ''' For an instance built with New(3), GetDataSet("x") calls Clientes.GetTableDataSet(3, "x",
    ''' "Clientes", True).
    ''' </summary>
    Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return Clientes.GetTableDataSet(_sucursal, FilterCriteria, "Clientes", True)
    End Function

    Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        ' The customer dataset must exist first, because DireccionesEntrega adds its table into
        ' this same ds, keyed by the same PrimaryKey, instead of returning a new one.
        Dim ds As DataSet = Clientes.GetRecord(PrimaryKey, _sucursal, "Clientes", True)
        DireccionesEntrega.GetTableDataSet(ds, PrimaryKey, "DireccionesEntrega")
        Return ds
    End Function

    Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        ' Customers are saved before addresses. The returned count comes only from the Clientes
        ' save, so address rows never change it.
        Dim result As Integer = Clientes.Save(ds, "Clientes")
        ' The address table is optional: a dataset holding only the customer table saves without
        ' touching addresses.
        If (ds.Tables.Contains(DireccionesEntrega.TableName)) Then
            DireccionesEntrega.Save(ds, "DireccionesEntrega")
        End If
        Return result
    End Function

    Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
        Return Clientes.SaveRecord(PrimaryKey, ds)
    End Function

    Function GetCodigoPostal(CodigoPostal As String) As DataSet Implements IPostalCode.GetCodigoPostal
        Return Common.Utilities.Utility.GetCodigoPostal(CodigoPostal)
    End Function

    Function RecordExists(PrimaryKey As String) As Boolean Implements ILealtad.RecordExists
        Return Clientes.RecordExists(PrimaryKey)
    End Function

    Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double) Implements ILealtad.CalculaPuntos
    End Sub

    Sub RegistraLealtad(ID As Integer, PuntosOtorgados As Double, PuntosRedimidos As Double, Saldo As Double) Implements ILealtad.RegistraLealtad
    End Sub

    Function ValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean Implements ILealtad.ValidaMembresia
        Return Clientes.ValidaMembresia(Cliente, strMessage)
    End Function

    Function ReactivaMembresia(Cliente As String, NewEmail As String, ByRef strMessage As String) As Boolean Implements ILealtad.ReactivaMembresia
        Return Clientes.ReactivaMembresia(Cliente, NewEmail, strMessage)
    End Function

    Function GetRemoteClient(cliente As String) As DataSet Implements ILealtad.GetRemoteClient
        Return Clientes.GetRemoteClient(cliente)
    End Function

    Function SaveLocalClient(cliente As String, dataset As DataSet) As Boolean Implements ILealtad.SaveLocalClient
        Return Clientes.SaveLocalClient(cliente, dataset)
    End Function

    Function GetAsociado(PrimaryKey As String) As DataSet Implements IAsociado.GetAsociado
        Return Clientes.GetAsociado(PrimaryKey, "Asociados", False)
    End Function

    Function EnrolaAsociadio(ByRef ds As DataSet) As Integer Implements IAsociado.EnrolaAsociadio
        Return Clientes.EnrolaAsociado(ds, "Asociados")
    End Function

    ''' <summary>
    ''' Uses the Sucursal argument, not _sucursal. On an instance built with New(3), Search("x")
    ''' called without a branch passes 0.
    ''' </summary>
    Function Search(Criteria As String, Optional Sucursal As Integer = 0) As DataSet Implements ISearchable.Search
        Return Clientes.Search(Sucursal, Criteria, "Clientes", True)
    End Function

    ''' <summary>
    ''' Criteria, ID and Mensaje go to Clientes.Existe; the Sucursal argument is accepted but not
    ''' passed on.
    ''' </summary>
    Function Exists(Criteria As String, ByRef ID As String, ByRef Mensaje As String, Optional Sucursal As Integer = 0) As Boolean Implements ISearchable.Exists
        Return Clientes.Existe(Criteria, ID, Mensaje)
    End Function

End Class
End Namespace
