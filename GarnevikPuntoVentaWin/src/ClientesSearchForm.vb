Imports Garnevik.PuntoVenta.Library

''' <summary>
''' Searches the customers through ClienteFactory: the typed text matches the key, name, RFC, card,
''' phone or e-mail. Local reads where the station works; Remote reads the central service.
''' </summary>
Public Class ClientesSearchForm

    Private mSearchLocation As SearchLocationEnum = SearchLocationEnum.Local

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DataMember = Library.Common.Logistics.Clientes.TableName
        Me.mPrimaryKeyName = Library.Common.Logistics.Clientes.PrimaryKeyName
    End Sub

    Public Property SearchLocation() As SearchLocationEnum
        Get
            Return mSearchLocation
        End Get
        Set(ByVal Value As SearchLocationEnum)
            mSearchLocation = Value
        End Set
    End Property

    Protected Overrides Sub OnSearchCommand()
        Cursor.Current = Cursors.WaitCursor
        Dim mode As OperationMode = My.Settings.OperationMode
        If mSearchLocation = SearchLocationEnum.Remote Then mode = OperationMode.RemoteMode
        Dim ICliente As IDataClass = Library.Logistics.ClienteFactory.Create(mode, My.Settings.Sucursal, My.Settings.WebServiceURL)
        Me.DataSource = CType(ICliente, ISearchable).Search(Me.SearchString, My.Settings.Sucursal)
        OnBindingSearch()
        Cursor.Current = Cursors.Default
        MyBase.OnSearchCommand()
    End Sub

    ''' <summary>
    ''' A customer added here is saved through its own form; the search runs again so it can be
    ''' picked from the results.
    ''' </summary>
    Protected Overrides Function OnAddNewCommand() As String
        Dim frm As New ClientesDataForm
        If frm.Edit(String.Empty, True, False, False, True) AndAlso Me.SearchString <> String.Empty Then OnSearchCommand()
        Return String.Empty
    End Function

End Class
