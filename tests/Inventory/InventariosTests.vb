Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Inventory
    ''' <summary>Stock movements of article LIJ-001 (no other area's tests move it), built as the program does
    ''' (frmLealtad.SalidaDiversaKNCFR): the empty record -1 and its lines, saved through Inventarios.SaveRecord.</summary>
    Public Class InventariosTests

        ''' <summary>
        ''' Builds, in record -1, a movement of the given type out of ALM01 with one LIJ-001 line of
        ''' the given quantity, saves it and returns its stored ID. A refused save fails the calling
        ''' test at once.
        ''' </summary>
        Private Shared Function Nuevo(mov As String, cantidad As Double, Optional destino As String = "") As Integer
            Dim ds As DataSet = Inventarios.GetRecord(-1)
            DetalleInventario.GetTableDataSet(ds, -1)
            ' Header values are positional, in column order: ID -1, the movement type, ALM01 as
            ' origin, the destination (empty unless given) and 1.
            ds.Tables("Inventarios").Rows.Add(-1, mov, Nothing, Nothing, Nothing, "ALM01", Nothing, destino, Nothing, Nothing, 1)
            ds.Tables("DetalleInventario").Rows.Add(Nothing, 2048, 1, cantidad, Nothing, "LIJ-001")
            Dim id As String = "-1"
            ' SaveRecord replaces "-1" in id with the stored key.
            Assert.True(Inventarios.SaveRecord(id, ds))
            Return CInt(id)
        End Function

        Private Shared Function Existencia(almacen As String) As Double
            Return CDbl(Articulos.GetRecord("LIJ-001", "Usuario", ListaPrecios.Precio3, 1, almacen, 0).Tables("Articulos").Rows(0)("Disponible"))
        End Function

        Private Shared Function Procesar(id As Integer, ByRef mensaje As String) As ProcessResult
            ' Every posting in these tests passes False as the third argument.
            Return Inventarios.Procesar(id, mensaje, False)
        End Function

        ' Out of ALM01 into transit; the transit, posted, generates the receipt, which puts the stock in ALM02.
        <Fact>
        Public Sub TransferOutIsPostedCarriedAndReceived()
            ' The starting stocks are kept so that each check compares against them rather than
            ' against fixed numbers.
            Dim origen As Double = Existencia("ALM01"), destino As Double = Existencia("ALM02"), mensaje As String = ""
            Dim salida As Integer = Nuevo("Salida Traspaso", 2, "ALM02")
            Assert.True(Inventarios.Validate(salida, 1, 1, mensaje), mensaje)
            ' GeneroMovimiento means posting the exit took 2 out of ALM01 at once and created a
            ' transit movement. ALM02 does not change until the receipt is posted.
            Assert.Equal(ProcessResult.GeneroMovimiento, Procesar(salida, mensaje))
            Assert.Equal(origen - 2, Existencia("ALM01"))

            ' GetFromOrigen gives the ID of the movement created from the given one, and -1 when
            ' none was created, as for the receipt.
            Dim transito As Integer = Inventarios.GetFromOrigen(salida)
            Dim encabezado As DataRow = Inventarios.GetRecord(transito).Tables(0).Rows(0)
            Assert.Equal("Transito PENDIENTE", encabezado("Mov") & " " & encabezado("Estatus"))
            Assert.Equal(destino, Existencia("ALM02"))
            Assert.Equal(ProcessResult.GeneroMovimiento, Procesar(transito, mensaje))
            Dim recibo As Integer = Inventarios.GetFromOrigen(transito)
            ' The receipt carries the 2 pieces of the exit.
            Assert.Equal(2.0, CDbl(DetalleInventario.GetTableDataSet(recibo).Tables(0).Rows(0)("Cantidad")))
            Assert.Equal(ProcessResult.Correcto, Procesar(recibo, mensaje))
            Assert.Equal(destino + 2, Existencia("ALM02"))
            Assert.Equal(-1, Inventarios.GetFromOrigen(recibo))

            Dim kardex As DataSet = Inventarios.GetKardex(recibo)
            Assert.Equal("Recibo Traspaso", kardex.Tables("Inventarios").Rows(0)("Mov"))
            ' The kardex's Embarque table lists the whole chain in order: exit, transit, receipt.
            Assert.Equal({salida, transito, recibo}, kardex.Tables("Embarque").Select().Select(Function(r) CInt(r("ID"))).ToArray())
            Assert.Equal(1, Inventarios.GetTableDataSet(1, "Mov = 'Recibo Traspaso' AND Estatus = 'CONCLUIDO' AND ID = " & recibo).Tables("Inventarios").Rows.Count)
        End Sub

        ' A line over the stock is refused by the validation and by the posting, with the same reason.
        <Fact>
        Public Sub ExitOverTheStockIsRefused()
            Dim antes As Double = Existencia("ALM01"), mensaje As String = ""
            ' 1000 pieces is more than the stock, so the line is refused.
            Dim id As Integer = Nuevo("Salida Diversa", 1000)
            Assert.False(Inventarios.Validate(id, 1, 1, mensaje))
            Assert.Equal("Existencia insuficiente del articulo LIJ-001 en el almacen ALM01", mensaje)
            ' mensaje is cleared so the posting's own text is checked. That text wraps the same
            ' reason between "ERROR" and the movement's type and ID, one per line.
            mensaje = ""
            Assert.Equal(ProcessResult.Incorrecto, Procesar(id, mensaje))
            Assert.Equal("ERROR" & vbCrLf & "Existencia insuficiente del articulo LIJ-001 en el almacen ALM01" & vbCrLf & "Salida Diversa " & id, mensaje)
            Assert.Equal(antes, Existencia("ALM01"))
            ' A refused posting leaves both the stock and the SINAFECTAR status unchanged.
            Assert.Equal("SINAFECTAR", Inventarios.GetRecord(id).Tables("Inventarios").Rows(0)("Estatus"))
        End Sub

        ' Cancelling gives the stock back and records the user and the reason, and the product's kardex shows
        ' both; an unposted movement is deleted (Inventarios.Save, the one-parameter form), a posted one is not.
        <Fact>
        Public Sub PostedExitIsCancelledAndTheKardexShowsIt()
            Dim antes As Double = Existencia("ALM01"), mensaje As String = ""
            Dim id As Integer = Nuevo("Salida Diversa", 1)
            Assert.Equal(ProcessResult.Correcto, Procesar(id, mensaje))
            Assert.Equal(antes - 1, Existencia("ALM01"))
            ' With 2 as the last argument, the cancellation is refused as another branch's. With 1
            ' it goes through and gives the piece back.
            Assert.False(Inventarios.Cancelar(id, 1, "", mensaje, 2))
            Assert.Equal("El movimiento es de otra sucursal", mensaje)
            Assert.True(Inventarios.Cancelar(id, 1, "Dañado", mensaje, 1))
            Assert.Equal(antes, Existencia("ALM01"))
            ' the user and the reason are recorded with the cancellation
            Dim db = Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase()
            Dim cmd = db.GetStoredProcCommand("SELECT CONCAT(CanceladoPor, ' ', MotivoCancelacion) FROM Inventarios WHERE ID = @ID")
            cmd.CommandType = CommandType.Text
            db.AddInParameter(cmd, "@ID", DbType.Int32, id)
            Assert.Equal("1 Dañado", db.ExecuteScalar(cmd))
            ' Without the last argument, a second cancellation is refused because the movement is
            ' already cancelled.
            Assert.False(Inventarios.Cancelar(id, 1, "", mensaje))
            Assert.Equal("El movimiento ya esta cancelado", mensaje)

            Dim kardex As DataRow() = Articulos.GetKardex("LIJ-001", "ALM01").Tables("Kardex").Select("Modulo = 'INV' AND ModuloID = " & id)
            ' This movement has two kardex rows: the exit as AbonoU 1, then the cancellation as
            ' CargoU 1.
            Assert.Equal("0 1|1 0", String.Join("|", kardex.Select(Function(r) r("CargoU") & " " & r("AbonoU"))))

            Dim ds As DataSet = Inventarios.GetRecord(id)
            ' Delete marks the header row as deleted. Save with that DataSet throws for a posted
            ' movement, and for an unposted one it removes the record and returns 1.
            ds.Tables(0).Rows(0).Delete()
            Dim ex As Exception = Assert.ThrowsAny(Of Exception)(Sub() Inventarios.Save(ds))
            Assert.Equal("Solo se eliminan movimientos sin afectar", ex.Message)
            Dim borrado As Integer = Nuevo("Entrada Diversa", 1)
            ds = Inventarios.GetRecord(borrado)
            ds.Tables(0).Rows(0).Delete()
            Assert.Equal(1, Inventarios.Save(ds))
            Assert.Equal(0, Inventarios.GetRecord(borrado).Tables(0).Rows.Count)
        End Sub
    End Class
End Namespace
