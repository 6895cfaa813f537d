' Handles sales for one branch and price list. Reads, saves, validation, processing, cancellation,
' kardex, loyalty points, credit notes, freight checks and copying are all forwarded to the Ventas
' helper. Reads that return a whole sale or its report add detail lines through DetalleVenta into
' the same dataset, using the branch and price list kept from construction. Operations keyed by
' sale ID rely on that ID alone, not on the instance's state.
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Logistics
Public Class LVenta
    Implements IDataClass, IMovimiento, ICobranza, ILealtad, ICommand

    ''' <summary>
    ''' _sucursal and _ListaPrecios are fixed at construction. The sale list uses the branch, and
    ''' the detail step in GetRecord and GetReporte uses both.
    ''' </summary>
    Private _sucursal As Integer = 0
    Private _ListaPrecios As Integer

    Sub New(sucursal As Integer, ListaPrecios As Integer)
        _sucursal = sucursal
        _ListaPrecios = ListaPrecios
    End Sub

    Function GetDataSet(FilterCriteria As String) As System.Data.DataSet Implements Design.IDataClass.GetDataSet
        Return Ventas.GetTableDataSet(_sucursal, FilterCriteria, "Ventas", True)
    End Function

    Function GetRecord(PrimaryKey As String) As System.Data.DataSet Implements Design.IDataClass.GetRecord
        ' The header read gets no branch; only the detail step does. On New(2, 5), DetalleVenta
        ' loads the detail lines with price list 5 and branch 2 into this same ds.
        Dim ds As DataSet = Ventas.GetRecord(PrimaryKey, "Ventas", True)
        DetalleVenta.GetTableDataSet(ds, PrimaryKey, _ListaPrecios, _sucursal, "DetalleVenta")
        Return ds
    End Function

    Function SaveDataSet(ByRef ds As System.Data.DataSet) As Integer Implements Design.IDataClass.SaveDataSet
        Return Ventas.Save(ds, "Ventas")
    End Function

    Function SaveRecord(ByRef PrimaryKey As String, ByRef ds As DataSet) As Boolean Implements IDataClass.SaveRecord
        Return Ventas.SaveRecord(PrimaryKey, ds)
    End Function

    ''' <summary>
    ''' Only ID and Mensaje reach Ventas.Validate; the optional branch and user arguments are
    ''' ignored.
    ''' </summary>
    Function Validate(ID As Integer, ByRef Mensaje As String, Optional Sucursal As Integer = 0, Optional clv_usuario As Long = -1) As Boolean Implements IMovimiento.Validate
        Return Ventas.Validate(ID, Mensaje)
    End Function

    ''' <summary>
    ''' All five arguments go to Ventas.Procesar and its ProcessResult is returned. The ByRef
    ''' parameters let the caller read back the message, print flag and points flag when Procesar
    ''' sets them.
    ''' </summary>
    Function Process(ID As Integer, ByRef mensaje As String, ByRef HasToPrint As Boolean, Optional ByRef OtorgaPuntos As Boolean = False, Optional GeneraMov As String = "") As ProcessResult Implements IMovimiento.Process
        Return Ventas.Procesar(ID, mensaje, HasToPrint, OtorgaPuntos, GeneraMov)
    End Function

    Function GetFromOrigen(PrimaryKey As Integer) As Integer Implements IMovimiento.GetFromOrigen
        Return Ventas.GetFromOrigen(PrimaryKey)
    End Function

    Function GetReporte(PrimaryKey As Integer) As DataSet Implements IMovimiento.GetReporte
        ' Same two-step build as GetRecord: the report header comes first, then detail lines are
        ' added into that dataset with the instance's price list and branch, keyed here by an
        ' Integer.
        Dim ds As DataSet = Ventas.GetReporte(PrimaryKey)
        DetalleVenta.GetTableDataSet(ds, PrimaryKey, _ListaPrecios, _sucursal, "DetalleVenta")
        Return ds
    End Function

    ''' <summary>
    ''' The user key and reason travel through to Ventas.Cancelar, and mensaje is the caller's
    ''' channel for its text.
    ''' </summary>
    Function Cancel(ID As Integer, clv_usuario As Long, Motivo As String, ByRef mensaje As String) As Boolean Implements IMovimiento.Cancel
        Return Ventas.Cancelar(ID, clv_usuario, Motivo, mensaje)
    End Function

    Function GetKardex(PrimaryKey As Integer) As DataSet Implements IMovimiento.GetKardex
        Return Ventas.GetKardex(PrimaryKey)
    End Function

    ''' <summary>
    ''' Points are computed per sale ID by Ventas.CalculaPuntos and come back through the two ByRef
    ''' Doubles.
    ''' </summary>
    Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double) Implements ILealtad.CalculaPuntos
        Ventas.CalculaPuntos(ID, PuntosOtorgados, PuntosRedimidos)
    End Sub

    Sub RegistraLealtad(ID As Integer, PuntosOtorgados As Double, PuntosRedimidos As Double, Saldo As Double) Implements ILealtad.RegistraLealtad
        ' Sends granted points, redeemed points and balance for sale ID to Ventas.RegistraLealtad;
        ' nothing is returned to the caller.
        Ventas.RegistraLealtad(ID, PuntosOtorgados, PuntosRedimidos, Saldo)
    End Sub

    Function ValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean Implements ILealtad.ValidaMembresia
        Return False
    End Function

    Function RecordExists(PrimaryKey As String) As Boolean Implements ILealtad.RecordExists
        Return False
    End Function

    Function ReactivaMembresia(Cliente As String, NewEmail As String, ByRef strMessage As String) As Boolean Implements ILealtad.ReactivaMembresia
        Return False
    End Function

    Function GetRemoteClient(cliente As String) As DataSet Implements ILealtad.GetRemoteClient
        Return Nothing
    End Function

    Function SaveLocalClient(cliente As String, dataset As DataSet) As Boolean Implements ILealtad.SaveLocalClient
        Return False
    End Function

    ''' <summary>
    ''' Credit notes are looked up by customer key only, with no branch from this instance.
    ''' </summary>
    Function GetNotasCredito(Cliente As String) As DataSet Implements ICobranza.GetNotasCredito
        Return Ventas.GetNotasCredito(Cliente)
    End Function

    Function ValidaFlete(PrimaryKey As Integer) As DataSet Implements ICobranza.ValidaFlete
        ' Returns the freight-check dataset for the sale; AutorizaFlete then records the
        ' authorizer's name and reason against the same key.
        Return Ventas.ValidaFlete(PrimaryKey)
    End Function

    Sub AutorizaFlete(PrimaryKey As Integer, Nombre As String, Motivo As String) Implements ICobranza.AutorizaFlete
        Ventas.AutorizaFlete(PrimaryKey, Nombre, Motivo)
    End Sub

    ''' <summary>
    ''' NewID is ByRef so the key of the copied sale can come back alongside the success flag and
    ''' Mensaje.
    ''' </summary>
    Function Copiar(ID As Integer, ByRef Mensaje As String, ByRef NewID As Integer) As Boolean Implements ICommand.Copiar
        Return Ventas.Copiar(ID, Mensaje, NewID)
    End Function
End Class
End Namespace
