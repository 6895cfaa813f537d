Imports CrystalDecisions.CrystalReports.Engine
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Inventory

''' <summary>
''' A stock movement (transfer order, transfer out, in-house transfer, miscellaneous entry or exit,
''' warranty): its warehouses, remarks and lines, saved, posted and cancelled through
''' InventarioFactory.
''' </summary>
Public NotInheritable Class InventariosDataControl
    Inherits DataControl

#Region "Private Fields"

    Private IInventario As IDataClass = Library.Inventory.InventarioFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)

    ''' <summary>
    ''' The Mov text of each MovimientoInventarios value, in the order of the enum.
    ''' </summary>
    Private Shared ReadOnly cMovimientos As String() = {"Orden Traspaso", "Salida Traspaso", "Transito", "Recibo Traspaso", "Transferencia", "Entrada Diversa", "Salida Diversa", "Garantia"}

#End Region

#Region "Constructors"

    Public Sub New()
        InitializeComponent()
    End Sub

#End Region

#Region "Methods"

    Public Property TipoMovimiento As MovimientoInventarios

    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        MyBase.DataSet = IInventario.GetRecord(PrimaryKey)
        MyBase.PrimaryKey = PrimaryKey
    End Sub

    ''' <summary>
    ''' An unposted movement can be changed; a pending one only takes the quantities to apply
    ''' (CantidadA) before it generates the movement that follows it.
    ''' </summary>
    Public Overrides Sub SetBinding()
        Me.DataMember = Inventarios.TableName
        Me.AddBinding(txtObservaciones, "Text", "Observaciones", "")

        Select Case Me.EditMode
            Case DataFormEditMode.Edit
                Dim index As Integer = Array.IndexOf(cMovimientos, Convert.ToString(Me.DataRowView.Item("Mov")))
                If index >= 0 Then Me.TipoMovimiento = CType(index, MovimientoInventarios)
                Me.AllowEdit = (Convert.ToString(Me.DataRowView.Item("Estatus")) = "SINAFECTAR")

            Case DataFormEditMode.AddNew
                ' The key -1 makes the new row valid for the table's primary key; saving gives it
                ' its ID.
                Me.CurrencyManager.AddNew()
                Me.DataRowView.Item(Inventarios.PrimaryKeyName) = -1
                Me.DataRowView.Item("Mov") = cMovimientos(Me.TipoMovimiento)
                Me.DataRowView.Item("Sucursal") = My.Settings.Sucursal
                Me.SetAlmacen(Comun.TipoAlmacenEnum.Origen, My.Settings.AlmacenPrimario)
                Me.AllowEdit = True
        End Select

        With grdArticulos
            .DataSource = Me.DataSet
            .DataMember = DetalleInventario.TableName
            .RootTable.Columns(DetalleInventario.PrimaryKeyName).Visible = False
            .RootTable.Columns("Renglon").Visible = False
            .RootTable.Columns("RenglonID").Visible = False
            .RootTable.Columns("CantidadA").Visible = (Convert.ToString(Me.DataRowView.Item("Estatus")) = "PENDIENTE")
        End With
        SetColumns()
        ShowAlmacenes()
    End Sub

    Protected Overrides Sub OnAllowEditChanged()
        MyBase.OnAllowEditChanged()
        SetColumns()
    End Sub

    ''' <summary>
    ''' Only the quantities can be typed in the lines: Cantidad while the movement can be changed,
    ''' CantidadA while it is pending.
    ''' </summary>
    Private Sub SetColumns()
        txtObservaciones.ReadOnly = Not Me.AllowEdit
        With grdArticulos
            .AllowDelete = CType(IIf(Me.AllowEdit, InheritableBoolean.True, InheritableBoolean.False), InheritableBoolean)
            .RootTable.Columns("Articulo").EditType = EditType.NoEdit
            .RootTable.Columns("Descripcion").EditType = EditType.NoEdit
            .RootTable.Columns("Cantidad").EditType = CType(IIf(Me.AllowEdit, EditType.NumericEdit, EditType.NoEdit), EditType)
            .RootTable.Columns("CantidadA").EditType = EditType.NumericEdit
        End With
    End Sub

    Private Sub ShowAlmacenes()
        lblAlmacenOrigen.Text = (Convert.ToString(Me.DataRowView.Item("Almacen")) & " " & Convert.ToString(Me.DataRowView.Item("AlmacenNombre"))).Trim
        lblAlmacenDestino.Text = (Convert.ToString(Me.DataRowView.Item("AlmacenDestino")) & " " & Convert.ToString(Me.DataRowView.Item("AlmacenDestinoNombre"))).Trim
    End Sub

    Private Sub SetAlmacen(ByVal TipoAlmacen As Comun.TipoAlmacenEnum, ByVal Almacen As String)
        Dim columna As String = CStr(IIf(TipoAlmacen = Comun.TipoAlmacenEnum.Origen, "Almacen", "AlmacenDestino"))
        Dim fila As DataRow = ControlApp.ControlApplication.Catalogos.GetItem(CatalogoEnum.Almacenes, Almacen)
        Me.DataRowView.Item(columna) = Almacen
        Me.DataRowView.Item(columna & "Nombre") = If(fila Is Nothing, DBNull.Value, fila(Library.Common.Catalogs.Almacenes.DisplayMember))
        ShowAlmacenes()
    End Sub

    Friend Sub OnSearchWarehouseCommand(ByVal TipoAlmacen As Comun.TipoAlmacenEnum)
        If Me.AllowEdit = False Then Exit Sub

        Dim FrmSearch As New AlmacenesSearchForm
        With FrmSearch
            .SearchMode = SearchModes.Incremental
            .PrimaryKeyName = Library.Common.Catalogs.Almacenes.PrimaryKeyName
            .CanAddNew = False

            If .Search("", "") Then Me.SetAlmacen(TipoAlmacen, .ResultKey)
        End With
    End Sub

    ''' <summary>
    ''' The article picked is added as a new line of one piece; its stock is that of the origin
    ''' warehouse.
    ''' </summary>
    Friend Sub OnSearchArticuloCommand()
        If Me.AllowEdit = False Then Exit Sub

        Dim FrmSearch As New ArticulosSearchForm
        With FrmSearch
            .SearchMode = SearchModes.Filtered
            .CanAddNew = False
            .Almacen = Convert.ToString(Me.DataRowView.Item("Almacen"))
            .PrimaryKeyName = Articulos.PrimaryKeyName

            If .Search("", "") Then
                Dim filas() As DataRow = .DataSource.Tables(Articulos.TableName).Select(Articulos.PrimaryKeyName & " = '" & .ResultKey.Replace("'", "''") & "'")
                Dim detalle As DataTable = Me.DataSet.Tables(DetalleInventario.TableName)
                Dim fila As DataRow = detalle.NewRow()
                fila(DetalleInventario.PrimaryKeyName) = CInt(Me.PrimaryKey)
                fila("Renglon") = CDbl(doZeroIfDBNull(detalle.Compute("MAX(Renglon)", ""))) + 1
                fila("RenglonID") = CInt(fila("Renglon"))
                fila("Articulo") = .ResultKey
                If filas.Length > 0 Then fila("Descripcion") = filas(0)(Articulos.DisplayMember)
                fila("Cantidad") = 1
                detalle.Rows.Add(fila)
                grdArticulos.MoveLast()
            End If
        End With
    End Sub

    Public Overrides Function ValidateData() As Boolean
        Try
            ' Pushes pending edits from the controls and the lines into the data first.
            Me.ValidateChildren()
            grdArticulos.UpdateData()

            If Convert.ToString(Me.DataRowView.Item("Almacen")).Trim = String.Empty Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredWarehouse"), ControlApp.ControlApplication.AppResources.GetString("RequiredField"), ToolTipIcon.Warning)
                Return False
            End If

            If Me.DataRowView.Item("Almacen").Equals(Me.DataRowView.Item("AlmacenDestino")) Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("SameWarehouse"), "", ToolTipIcon.Warning)
                Return False
            End If

            ' Select gives the lines that are not deleted.
            If Me.DataSet.Tables(DetalleInventario.TableName).Select().Length = 0 Then
                ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationNoItems"), "", ToolTipIcon.Warning)
                Return False
            End If

            Return True
        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ValidationError") & Space(1) & ex.Message, "", ToolTipIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves while the movement can be changed, or while it is pending and shows CantidadA.
    ''' Otherwise nothing is written and True lets the caller go on.
    ''' </summary>
    Public Overrides Function SaveData() As Boolean
        If Me.AllowEdit OrElse grdArticulos.RootTable.Columns("CantidadA").Visible Then
            Me.CurrencyManager.EndCurrentEdit()
            Return IInventario.SaveRecord(Me.PrimaryKey, Me.DataSet)
        End If
        Return True
    End Function

    ''' <summary>
    ''' Posts an unposted movement, or generates the one that follows a pending one. A failed check
    ''' or posting shows its message and leaves the form open.
    ''' </summary>
    Public Overrides Function ProcessData() As ProcessResult
        Dim strMessage As String = String.Empty

        If Not CType(IInventario, IMovimiento).Validate(CInt(Me.PrimaryKey), strMessage, 0, -1L) Then
            ControlApp.ControlApplication.BallonMsg(strMessage, "", ToolTipIcon.Warning)
            Return ProcessResult.Information
        End If

        If CType(IInventario, IMovimiento).Process(CInt(Me.PrimaryKey), strMessage, Me.mHasToPrint) = ProcessResult.Incorrecto Then
            ControlApp.ControlApplication.BallonMsg(strMessage, ControlApp.ControlApplication.AppResources.GetString("ErrorProcess"), ToolTipIcon.Error)
            Return ProcessResult.Information
        End If

        Return ProcessResult.OK
    End Function

    ''' <summary>
    ''' Cancels the movement once a user authorizes it; Cancel refuses while the movement it
    ''' generated is not cancelled.
    ''' </summary>
    Public Overrides Function DeleteRow(ByRef strMessage As String) As Boolean
        Dim frm As New frmAuthorize
        With frm
            .Autorizacion = ControlApp.ControlApplication.AppResources.GetString("AuthorizationRequiredCancel")
            .TipoAutorizacion = TipoOperacion.Cancelacion
            .id = CLng(Me.PrimaryKey)
            If .ShowDialog() <> DialogResult.OK Then Return False
        End With

        Return CType(IInventario, IMovimiento).Cancel(CInt(Me.PrimaryKey), frm.Usuario.clv_usuario, frm.Motivo, strMessage)
    End Function

    Public Overrides Sub Print(Optional ByVal PrintMode As PrintModeEnum = PrintModeEnum.Preview, Optional ByVal AutomaticPrinting As Boolean = False)
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim cr As New ReportDocument
            cr.Load(IO.Path.Combine(My.Settings.ReportsPath, Inventarios.ReportName))
            cr.SetDataSource(CType(IInventario, IMovimiento).GetReporte(CInt(Me.PrimaryKey)))
            ' The cursor is reset before the preview opens so the modal dialog does not keep the
            ' wait cursor.
            Cursor.Current = Cursors.Default

            Select Case PrintMode
                Case PrintModeEnum.Preview
                    Dim frm As New frmReportPreview
                    frm.crViewer.ReportSource = cr
                    frm.ShowDialog(Me.DataRowView.Item("Mov") & Space(1) & Me.DataRowView.Item("MovID"))
                Case PrintModeEnum.ToPrinter
                    cr.PrintToPrinter(1, False, 0, 0)
            End Select
        Catch ex As Exception
            ControlApp.ControlApplication.BallonMsg(ex.Message, "", ToolTipIcon.Error)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
