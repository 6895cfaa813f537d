Imports System.Reflection
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Inventory
Imports Garnevik.PuntoVenta.Win
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Inventory
    ''' <summary>Cyclic counts of ALM02 as InventarioCiclicoDataControl makes them: the record -1 with the lines the
    ''' warehouse offers, of which only SIE-001 is kept (no other test moves it in ALM02).</summary>
    Public Class InventariosCiclicosTests

        ''' <summary>
        ''' Builds the count in memory only. The detail is loaded into the record's DataSet before
        ''' the header row is added, and nothing is saved here, so each test gets its own record
        ''' from SaveRecord.
        ''' </summary>
        Private Shared Function Nuevo() As DataSet
            Dim ds As DataSet = InventariosCiclicos.GetRecord(-1)
            DetalleInventarioCiclico.GetTableDataSet(ds, -1, 1, "ALM02")
            ' Header values are positional, in column order: ID -1, warehouse ALM02, "Semana" and
            ' 1, with the other columns left empty.
            ds.Tables(InventariosCiclicos.TableName).Rows.Add(-1, Nothing, Nothing, "ALM02", Nothing, "Semana", 1)
            ' Select returns an array, so rows can be removed from the table inside this loop.
            ' Rows.Remove detaches them, so the other articles' unsaved lines never reach
            ' SaveRecord as deletions.
            For Each linea As DataRow In ds.Tables("DetalleInventarioCiclico").Select("Articulo <> 'SIE-001'")
                ds.Tables("DetalleInventarioCiclico").Rows.Remove(linea)
            Next
            Return ds
        End Function

        ''' <summary>
        ''' This Disponible figure for ALM02 is the stock the count is compared with before and
        ''' after processing.
        ''' </summary>
        Private Shared Function Existencia() As Double
            Return CDbl(Articulos.GetRecord("SIE-001", "Usuario", ListaPrecios.Precio3, 1, "ALM02", 0).Tables("Articulos").Rows(0)("Disponible"))
        End Function

        ' Saved without its count it is refused; counted, saved again and processed, the count is the stock.
        <Fact>
        Public Sub CountIsSavedCountedAndProcessedIntoTheStock()
            ' id is passed to SaveRecord as a String variable and holds the stored key after the
            ' first save, which is why each later call converts it with CInt.
            Dim ds As DataSet = Nuevo(), id As String = "-1", mensaje As String = ""
            Dim linea As DataRow = ds.Tables("DetalleInventarioCiclico").Rows(0)
            Assert.Equal(Existencia(), CDbl(linea("Existencia")))
            ' A count without its figure can still be saved; only Validate refuses it, and the
            ' message names the article.
            Assert.True(InventariosCiclicos.SaveRecord(id, ds))
            Assert.False(InventariosCiclicos.Validate(CInt(id), mensaje))
            Assert.Equal("Falta el conteo del articulo SIE-001", mensaje)

            ' Reading the record again by its stored key gives the saved line, so the count below
            ' updates that line instead of adding a second one.
            ds = InventariosCiclicos.GetRecord(CInt(id))
            DetalleInventarioCiclico.GetTableDataSet(ds, CInt(id), 1, "ALM02")
            ' Counting two pieces more than the stock leaves a surplus of two.
            Dim conteo As Double = Existencia() + 2
            ds.Tables("DetalleInventarioCiclico").Rows(0)("Conteo") = conteo
            Assert.True(InventariosCiclicos.SaveRecord(id, ds))
            Assert.True(InventariosCiclicos.Validate(CInt(id), mensaje), mensaje)
            ' The list row shows one line (Partidas), and that line differs from the stock
            ' (PartidasError).
            Dim lista As DataRow = InventariosCiclicos.GetTableDataSet(1, "ID = " & id).Tables(InventariosCiclicos.TableName).Rows(0)
            Assert.Equal("1 1", lista("Partidas") & " " & lista("PartidasError"))

            mensaje = ""
            ' Processing writes the count into the stock and marks the record CONCLUIDO. A second
            ' attempt is refused, with the status in the message.
            Assert.Equal(ProcessResult.Correcto, InventariosCiclicos.IncidenciaProcesar(CInt(id), mensaje))
            Assert.Equal("", mensaje)
            Assert.Equal(conteo, Existencia())
            Assert.Equal("CONCLUIDO", InventariosCiclicos.GetRecord(CInt(id)).Tables(0).Rows(0)("Estatus"))
            Assert.Equal(ProcessResult.Incorrecto, InventariosCiclicos.IncidenciaProcesar(CInt(id), mensaje))
            Assert.Equal("El inventario esta CONCLUIDO", mensaje)

            ' The report shows two surplus pieces, none short and one line in error. valorSobrante
            ' 4800 is 2 pieces × 2400, the price of SIE-001.
            Dim reporte As DataRow = InventariosCiclicos.GetReporte(CInt(id)).Tables(InventariosCiclicos.TableName).Rows(0)
            Assert.Equal("Matriz 2 0 1 4800", String.Join(" ", reporte("SucursalNombre"), reporte("Sobrantes"), reporte("Faltantes"), reporte("PartidaError"), reporte("valorSobrante")))
        End Sub

        ' A count not processed is cancelled once; then it can be neither processed nor cancelled again.
        <Fact>
        Public Sub CountIsCancelled()
            Dim ds As DataSet = Nuevo(), id As String = "-1", mensaje As String = ""
            Assert.True(InventariosCiclicos.SaveRecord(id, ds))
            ' Cancelling a saved, unprocessed count succeeds. After that, both Validate and a
            ' second Cancelar fail with the status in mensaje.
            Assert.True(InventariosCiclicos.Cancelar(CInt(id), mensaje))
            Assert.Equal("CANCELADO", InventariosCiclicos.GetRecord(CInt(id)).Tables(0).Rows(0)("Estatus"))
            Assert.False(InventariosCiclicos.Validate(CInt(id), mensaje))
            Assert.Equal("El inventario esta CANCELADO", mensaje)
            Assert.False(InventariosCiclicos.Cancelar(CInt(id), mensaje))
            Assert.Equal("No se cancela un inventario CANCELADO", mensaje)
        End Sub

        ' A new count from the folder's New (InventariosFolder.AddNew): with its warehouse cleared the form refuses the
        ' save itself (the record does not go to the database, whose error would show); with a warehouse, the remark
        ' typed is saved with it.
        <Fact>
        Public Sub RemarkOfANewCountIsSaved()
            Win.Ui.Run(Sub()
                           ' These settings are shared program state. Local mode and ALM01 are set
                           ' before the main window starts, and the Finally block restores remote
                           ' mode and an empty warehouse even when an assertion fails.
                           Settings.Default.OperationMode = OperationMode.Local
                           Settings.Default.AlmacenPrimario = "ALM01"
                           Dim main As frmMain = Win.Ui.Start()
                           Try
                               Win.Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                               Dim id As String = Nothing, sinAlmacen As String() = Nothing
                               ' The handler saves twice. The first save runs with the warehouse
                               ' cleared and keeps the form's key and the value of Balloon(). The
                               ' second runs with ALM01 and the remark and keeps the key that save
                               ' assigned.
                               Win.Ui.Answer(Of InventarioCiclicoDataForm)(Sub(f)
                                                                               ' The first warehouse of the list, chosen and cleared (under Mono a list combo clears from its first item only).
                                                                               f.InventarioCiclicoDataControl1.cmbAlmacen.Value = "01"
                                                                               ' SelectedIndex -1 leaves the combo with no
                                                                               ' warehouse after it has been given one.
                                                                               f.InventarioCiclicoDataControl1.cmbAlmacen.SelectedIndex = -1
                                                                               Win.Ui.Command(f, "commandManager", "cmdSave")
                                                                               sinAlmacen = {f.InventarioCiclicoDataControl1.PrimaryKey, Win.Ui.Balloon()}
                                                                               f.InventarioCiclicoDataControl1.cmbAlmacen.Value = "ALM01"
                                                                               f.InventarioCiclicoDataControl1.txtObservaciones.Text = "Pasillo 3"
                                                                               Win.Ui.Command(f, "commandManager", "cmdSave")
                                                                               id = f.InventarioCiclicoDataControl1.PrimaryKey
                                                                           End Sub)
                               ' Call is needed because a Visual Basic statement cannot begin with
                               ' New. The empty key opens the form for a new count, and the
                               ' asserts below read what the handler captured.
                               Call New InventarioCiclicoDataForm().Edit(String.Empty, True, True, True, True)
                               ' A key still at "-1" means the first save stored nothing, and
                               ' Balloon() returned an empty string.
                               Assert.Equal({"-1", ""}, sinAlmacen)
                               Assert.Equal("Pasillo 3", InventariosCiclicos.GetRecord(CInt(id)).Tables(0).Rows(0)("Observaciones"))
                           Finally
                               main.Close()
                               Settings.Default.OperationMode = OperationMode.Remoto
                               Settings.Default.AlmacenPrimario = ""
                           End Try
                       End Sub)
        End Sub

        ' Processed with a piece short: the month's bonus row counts it and values it (SIE-001 at 2400) against the
        ' branch's minimum; the mail's body (remote mode) holds its figures and its empty remark.
        <Fact>
        Public Sub ProcessedCountIsInTheDashboardAndItsMail()
            ' The dashboard row is read before processing so that the checks below compare
            ' increases rather than totals, which other counts of the month also feed.
            Dim antes As DataRow = Ventas.GetDefaultChartDataSource(Date.Today, 1).Tables(Ventas.DashboardTable).Rows(0)
            Dim ds As DataSet = Nuevo(), id As String = "-1", mensaje As String = ""
            ' Observaciones is set to DBNull so the mail shows an empty remark.
            ds.Tables(InventariosCiclicos.TableName).Rows(0)("Observaciones") = DBNull.Value
            ds.Tables("DetalleInventarioCiclico").Rows(0)("Conteo") = Existencia() - 1
            Assert.True(InventariosCiclicos.SaveRecord(id, ds))
            Assert.Equal(ProcessResult.Correcto, InventariosCiclicos.IncidenciaProcesar(CInt(id), mensaje))

            Dim bonos As DataRow = Ventas.GetDefaultChartDataSource(Date.Today, 1).Tables(Ventas.DashboardTable).Rows(0)
            ' The expected increases are one count, 2400 short and 2400 of difference (one SIE-001
            ' piece at 2400). MinimoInventarios is compared as it stands, at 2.
            Dim cifras As Double() = {bonos("InventariosCiclicos") - antes("InventariosCiclicos"), bonos("Faltantes") - antes("Faltantes"),
                                      bonos("Diferencias") - antes("Diferencias"), bonos("MinimoInventarios")}
            Assert.Equal({1.0, 2400.0, 2400.0, 2.0}, cifras)
            ' Each per-agent figure must equal its total divided by Agentes.
            Assert.Equal({bonos("Faltantes") / bonos("Agentes"), bonos("Diferencias") / bonos("Agentes")}, {bonos("FaltantesXAgente"), bonos("DiferenciasXAgente")})

            Win.Ui.Run(Sub()
                           ' The report is fetched through the remote-mode factory for branch 1
                           ' and ALM02, cast to IMovimiento to reach GetReporte.
                           Dim reporte As DataSet = CType(InventariosCiclicosFactory.Create(OperationMode.Remoto, Win.Ui.ServerUrl(), 1, "ALM02"), IMovimiento).GetReporte(CInt(id))
                           ' GetBody is a non-public instance method, so it is reached by
                           ' reflection on a new control. If it is renamed, GetMethod returns
                           ' Nothing and Invoke throws.
                           Dim body As String = GetType(InventarioCiclicoDataControl).GetMethod("GetBody", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(New InventarioCiclicoDataControl(), {reporte})
                           ' Each expected text ends with "<", so the value must end right there;
                           ' for example, "Piezas faltantes: 1<" would not match a body showing
                           ' 10.
                           Assert.Contains("Folio: " & id & "<", body)
                           Assert.Contains("Piezas faltantes: 1<", body)
                           Assert.Contains("Valor faltante: $ 2,400.00<", body)
                           Assert.Contains("Observaciones: <", body)
                       End Sub)
        End Sub
    End Class
End Namespace
