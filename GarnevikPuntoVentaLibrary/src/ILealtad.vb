''' <summary>
''' CalculaPuntos fills granted and redeemed points through ByRef Doubles for an ID, and these match
''' the first values RegistraLealtad takes along with a Saldo. Membership checks report through
''' ByRef messages, and GetRemoteClient and SaveLocalClient move client data as a DataSet.
''' </summary>
Public Interface ILealtad

    Sub CalculaPuntos(ID As Integer, ByRef PuntosOtorgados As Double, ByRef PuntosRedimidos As Double)

    Sub RegistraLealtad(ByVal ID As Integer, ByVal PuntosOtorgados As Double, ByVal PuntosRedimidos As Double, ByVal Saldo As Double)
    Function ValidaMembresia(Cliente As String, ByRef strMessage As String) As Boolean
    Function RecordExists(ByVal PrimaryKey As String) As Boolean

    Function ReactivaMembresia(Cliente As String, NewEmail As String,
                               ByRef strMessage As String) As Boolean
    Function GetRemoteClient(cliente As String) As DataSet
    Function SaveLocalClient(cliente As String, dataset As DataSet) As Boolean
End Interface
