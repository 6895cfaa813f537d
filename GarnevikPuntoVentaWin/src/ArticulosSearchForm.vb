Imports Garnevik.PuntoVenta.Library

''' <summary>
''' Searches the articles through ArticuloFactory: the typed text matches the code, bar code or
''' description, with the stock of Almacen and the prices of the configured list.
''' </summary>
Public Class ArticulosSearchForm

    Private mAlmacen As String = String.Empty

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.DataMember = Library.Common.Inventory.Articulos.TableName
        Me.mPrimaryKeyName = Library.Common.Inventory.Articulos.PrimaryKeyName
    End Sub

    ''' <summary>
    ''' The warehouse whose stock the results show.
    ''' </summary>
    Public Property Almacen() As String
        Get
            Return mAlmacen
        End Get
        Set(ByVal Value As String)
            mAlmacen = Value
        End Set
    End Property

    Protected Overrides Sub OnSearchCommand()
        Cursor.Current = Cursors.WaitCursor
        Dim IArticulo As IDataClass = Library.Inventory.ArticuloFactory.Create(My.Settings.OperationMode, mAlmacen, CStr(My.Settings.ListaPrecios), String.Empty, My.Settings.Sucursal, My.Settings.WebServiceURL)
        Me.DataSource = IArticulo.GetDataSet(Me.SearchString)
        OnBindingSearch()
        Cursor.Current = Cursors.Default
        MyBase.OnSearchCommand()
    End Sub

End Class
