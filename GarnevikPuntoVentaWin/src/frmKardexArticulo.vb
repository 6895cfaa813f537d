''' <summary>
''' Shows one article's details in a modal dialog. Callers set Articulo, Almacen and Cantidad, then
''' call ShowKardex, which creates the data object, fills the labels from the article record, binds
''' the stock grid and opens the form. The kardex grid loads only when the user picks a warehouse
''' and clicks load, and each row gets a running balance from the row before it. The load button,
''' print preview and Excel export all rely on the object and data that ShowKardex sets up, so
''' ShowKardex must run first.
''' </summary>
Public NotInheritable Class frmKardexArticulo
  ''' <summary>
  ''' Created in ShowKardex and cast to Library.IExistencias for the stock and kardex queries, so
  ''' the factory's object must implement that interface.
  ''' </summary>
  Private IArticulo As Library.IDataClass
  Private mArticulo As String
  Private mAlmacen As String
  Private mCantidad As Integer

  Public WriteOnly Property Articulo() As String
    Set(ByVal Value As String)
      mArticulo = Value
    End Set
  End Property

  Public WriteOnly Property Almacen() As String
    Set(ByVal Value As String)
      mAlmacen = Value
    End Set
  End Property

  Public WriteOnly Property Cantidad() As Integer
    Set(ByVal Value As Integer)
      mCantidad = Value
    End Set
  End Property

  Private Sub LoadCombos()
    ' Lists only the warehouses whose Sucursal matches the configured branch.
    ControlApp.LoadCombo(cmbAlmacenes, ControlApp.ControlApplication.Catalogos.GetCatalog(Library.Common.Utilities.CatalogoEnum.Almacen, "Sucursal = " & My.Settings.Sucursal), Library.Common.Catalogs.Almacenes.ValueMember, Library.Common.Catalogs.Almacenes.DisplayMember)
  End Sub

  Public Function ShowKardex() As DialogResult
    ' Built with the preset warehouse, price list, the user category from resources, the branch
    ' and the service URL.
    IArticulo = Library.Inventory.ArticuloFactory.Create(My.Settings.OperationMode, mAlmacen, My.Settings.ListaPrecios, _
      ControlApp.ControlApplication.AppResources.GetString("UserCategory"), _
      My.Settings.Sucursal, My.Settings.WebServiceURL, 0)

    LoadCombos()
    Dim ds As DataSet = IArticulo.GetRecord(mArticulo)

    ' Reads only the first row of the article table, so an empty result throws here before the
    ' dialog opens.
    With ds.Tables(Library.Common.Inventory.Articulos.TableName).Rows(0)
      lblArticulo.Text = .Item(Library.Common.Inventory.Articulos.PrimaryKeyName)
      ' Only Codigo goes through the DBNull-to-zero-string helper; Descripcion and Familia are
      ' assigned directly.
      lblCodigo.Text = Library.Common.Utilities.SqlValidators.doZeroStringIfDBNull(.Item("Codigo"))
      lblDescripcion.Text = .Item("Descripcion")
      lblFamilia.Text = .Item("Familia")
      lnkArticulo.Links.Clear()
      ' The link data holds the url. An empty url gives a zero-length link that the click handler
      ' ignores.
      lnkArticulo.Links.Add(0, .Item("url").ToString.Length, .Item("url").ToString)
      ' Each price turns DBNull into zero and is formatted as currency, so a missing price shows
      ' as zero.
      Me.lblPrecioLista.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("PrecioLista")), "c")
      Me.lblPrecioUsuario.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("Precio3Neto")), "c")
      Me.lblPrecioAsociado.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("Precio5Neto")), "c")
      Me.lblPrecio4.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("Precio4Neto")), "c")
      Me.lblPrecio6.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("PrecioPromoUsuario")), "c")
      Me.lblPrecio7.Text = Format(Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("PrecioPromoAsociado")), "c")

      Me.lblPuntosUsuario.Text = Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("PuntosUsuario")) & " %"
      Me.lblPuntosAsociado.Text = Library.Common.Utilities.SqlValidators.doZeroIfDBNull(.Item("PuntosAsociado")) & " %"
    End With

    With grdExistencias
      ' Stock is queried for the configured branch and passes mCantidad through. DataMember picks
      ' the returned "Existencias" table.
      .DataSource = DirectCast(IArticulo, Library.IExistencias).GetExistencias(mArticulo, My.Settings.Sucursal, mCantidad)
      .DataMember = "Existencias"
    End With

    ' Preselects the preset warehouse. The kardex itself waits for the load button.
    cmbAlmacenes.Value = mAlmacen
    Return Me.ShowDialog
  End Function

  Private Sub lnkArticulo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkArticulo.LinkClicked
    If e.Link.LinkData.ToString <> String.Empty Then
      OpenURL(e.Link.LinkData.ToString)
    End If
  End Sub

  Private Sub grdKardex_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdKardex.FormattingRow
    Select Case e.Row.RowType
      Case Janus.Windows.GridEX.RowType.TotalRow
        ' In the total row, Saldo is total charges minus total credits, e.g. 10 − 4 = 6.
        e.Row.Cells("Saldo").Value = e.Row.Cells("CargoU").Value - e.Row.Cells("AbonoU").Value
    End Select
  End Sub

  Private Sub grdKardex_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles grdKardex.LoadingRow
    Dim dSaldo As Double = 0
    Try
      ' For the first row, Position − 1 may return Nothing or throw, and both cases leave the
      ' starting balance at 0.
      Dim previousRow As Janus.Windows.GridEX.GridEXRow = grdKardex.GetRow(e.Row.Position - 1)

      If Not previousRow Is Nothing Then
        ' Only a previous record row carries a balance forward; any other row type restarts from
        ' 0.
        If previousRow.RowType = Janus.Windows.GridEX.RowType.Record Then
          dSaldo = Library.Common.Utilities.SqlValidators.doZeroIfDBNull(previousRow.Cells("Saldo").Value)
        End If
      End If
    Catch ex As Exception
      dSaldo = 0
    End Try

    ' Running balance: with a previous Saldo of 5, CargoU 3 and AbonoU 1, this row shows 7.
    e.Row.Cells("Saldo").Value = (dSaldo + e.Row.Cells("CargoU").Value) - e.Row.Cells("AbonoU").Value
  End Sub

  Private Sub cmdLoadKardex_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLoadKardex.Click
    ' NotInList means the typed text matches no listed warehouse, so no kardex is requested.
    If cmbAlmacenes.NotInList Then
      ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("RequiredWarehouse"), _
        String.Empty, ToolTipIcon.Warning)
      cmbAlmacenes.Focus()
    Else
      Cursor.Current = Cursors.WaitCursor
      With grdKardex
        ' Loads the kardex for the chosen warehouse, which may differ from the preset one.
        .DataSource = DirectCast(IArticulo, Library.IExistencias).GetKardex(mArticulo, cmbAlmacenes.Value)
        .DataMember = "Kardex"
      End With
      Cursor.Current = Cursors.Default
    End If
  End Sub

  Private Sub frmArticuloKardex_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
    Select Case e.KeyCode
      ' Escape closes the dialog.
      Case Keys.Escape : Me.Close()
    End Select
  End Sub

  Private Sub CommandManager_CommandClick(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CommandManager.CommandClick
    Select Case e.Command.Key
      Case cmdPrint1.Key
        Try
          Dim Preview As New frmPrintPreview

          With GridEXPrintDocument1
            ' The title from resources plus the article key also becomes the page header. The
            ' footer stamps the print date and time.
            .DocumentName = ControlApp.ControlApplication.AppResources.GetString("ItemKardex") & Space(1) & mArticulo
            .PageHeaderCenter = .DocumentName
            .PageFooterRight = DateTime.Now.ToShortDateString & " " & DateTime.Now.ToShortTimeString
          End With

          Preview.Show(GridEXPrintDocument1, Me)
        Catch ex As Exception
          ' Preview errors are shown as a balloon instead of propagating.
          ControlApp.ControlApplication.BallonMsg(ex.Message, String.Empty, ToolTipIcon.Error)

        End Try

      Case cmdExportExcel.Key
        OnExportExcelCommand()
    End Select
  End Sub

  Private Sub OnExportExcelCommand()
    ' Suggests "Kardex <article>.xlsm" as the file name.
    SaveExcelFileDialog.FileName = "Kardex " & mArticulo & ".xlsm"

    If SaveExcelFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
      If SaveExcelFileDialog.FileName <> "" Then
        Dim objGridEXExporter As New Janus.Windows.GridEX.Export.GridEXExporter
        Dim objStream As System.IO.FileStream

        With objGridEXExporter
          .GridEX = grdKardex
          ' Export options come from user settings.
          .IncludeFormatStyle = My.Settings.ExcelIncludeFormat
          .IncludeCollapsedRows = My.Settings.ExcelIncludeCollapsed
          .IncludeChildTables = My.Settings.ExcelIncludeChild
          .IncludeHeaders = My.Settings.ExcelIncludeHeaders
        End With
        ' FileMode.Create overwrites an existing file with the same name.
        objStream = New System.IO.FileStream(SaveExcelFileDialog.FileName, IO.FileMode.Create)
        objGridEXExporter.Export(objStream)
        objStream.Close()

        ControlApp.ControlApplication.BallonMsg(ControlApp.ControlApplication.AppResources.GetString("ExportFile") & Space(1) & SaveExcelFileDialog.FileName, ControlApp.ControlApplication.AppResources.GetString("ExportComplete"), ToolTipIcon.Info)
      End If
    End If
  End Sub

End Class
