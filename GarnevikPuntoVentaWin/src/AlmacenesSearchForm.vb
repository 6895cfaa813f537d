''' <summary>
''' Picks a warehouse from the warehouse catalog loaded at login.
''' </summary>
Public Class AlmacenesSearchForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Dim catalogo As DataTable = ControlApp.ControlApplication.Catalogos.GetCatalog(CatalogoEnum.Almacenes)
        Me.DataSource = catalogo.DataSet
        Me.DataMember = catalogo.TableName
        Me.mPrimaryKeyName = Library.Common.Catalogs.Almacenes.PrimaryKeyName
    End Sub

End Class
