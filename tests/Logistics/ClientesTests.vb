Imports Garnevik.PuntoVenta.Library.Common.Logistics

Namespace Logistics
    Public Class ClientesTests

        <Fact>
        Public Sub CustomerWithAnAddressIsSavedReadSearchedAndItsRfcFoundTwice()
            ' As LCliente.GetRecord and ClientesDataControl build a new customer.
            Dim ds As DataSet = Clientes.GetRecord("-1", 1)
            ' Delivery addresses for key "-1" are loaded into the customer's DataSet so that
            ' SaveRecord stores both tables.
            DireccionesEntrega.GetTableDataSet(ds, "-1")
            ' A new GUID makes the name and RFC unique on every run. The RFC is "T" plus 12
            ' uppercase hex digits, 13 characters in all.
            Dim nombre As String = "Cliente " & Guid.NewGuid().ToString("N")
            Dim rfc As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 12).ToUpper()
            Dim cliente As DataRow = ds.Tables("Clientes").NewRow()
            ' "NEW" fills the key column; the stored key comes back in clave.
            cliente("Cliente") = "NEW"
            cliente("Nombre") = nombre
            cliente("RFC") = rfc
            cliente("Direccion") = "Calle 1"
            cliente("CodigoPostal") = "06000"
            cliente("PedirTono") = False
            cliente("PermissionBase") = True
            ds.Tables("Clientes").Rows.Add(cliente)
            Dim direccion As DataRow = ds.Tables("DireccionesEntrega").NewRow()
            direccion("ID") = 1
            direccion("Nombre") = "Bodega"
            direccion("Direccion") = "Calle 2"
            direccion("PedirTono") = False
            ds.Tables("DireccionesEntrega").Rows.Add(direccion)
            Dim mensaje As String = String.Empty
            ' Existe returns True when the RFC may be used for the given key. Here it is free;
            ' later it is refused for another customer, with the owner in mensaje, yet accepted
            ' for its own customer.
            Assert.True(Clientes.Existe(rfc, "-1", mensaje))
            Dim clave As String = "-1"
            ' SaveRecord replaces "-1" in clave with the stored key.
            Assert.True(Clientes.SaveRecord(clave, ds))

            Dim leido As DataSet = Clientes.GetRecord(clave, 1)
            DireccionesEntrega.GetTableDataSet(leido, clave)
            Assert.Equal(nombre, leido.Tables("Clientes").Rows(0)("Nombre"))
            Assert.Equal("Bodega", leido.Tables("DireccionesEntrega").Rows(0)("Nombre"))
            Assert.Equal(clave, Clientes.Search(1, nombre).Tables("Clientes").Rows(0)("Cliente"))
            ' The RFC is spliced into the filter. It holds only letters and digits, so no quote
            ' can break the expression.
            Assert.Equal(1, Clientes.GetTableDataSet(1, "RFC = '" & rfc & "'").Tables("Clientes").Rows.Count)

            ' Another customer with the same RFC is refused and told whose it is; the customer itself is not.
            Assert.False(Clientes.Existe(rfc, "-1", mensaje))
            Assert.Equal("El RFC " & rfc & " ya pertenece al cliente " & clave & " " & nombre, mensaje)
            Assert.True(Clientes.Existe(rfc, clave, String.Empty))

            Dim asociados As DataSet = Clientes.GetAsociado(clave)
            ' Values are positional: ID -1, the customer key, the name, "huella", 1 and the time.
            ' EnrolaAsociado returns 1.
            asociados.Tables("Asociados").Rows.Add(-1, clave, "Asociado", "huella", 1, Date.Now)
            Assert.Equal(1, Clientes.EnrolaAsociado(asociados))
            Assert.Equal("Asociado", Clientes.GetAsociado(clave).Tables("Asociados").Rows(0)("nombre"))
        End Sub

        <Fact>
        Public Sub LoyaltyMembershipIsValidatedSavedLocallyAndReactivated()
            Dim mensaje As String = String.Empty
            ' Customer 1001 already has an active membership and 2087 has none, so 2087 validates
            ' but cannot be reactivated.
            Assert.False(Clientes.ValidaMembresia("1001", mensaje))
            Assert.Equal("El cliente ya cuenta con una membresia activa", mensaje)
            Assert.True(Clientes.ValidaMembresia("2087", mensaje))
            Assert.False(Clientes.ReactivaMembresia("2087", "otro@example.com", mensaje))
            Assert.Equal("El cliente no tiene una membresia activa", mensaje)

            ' A member that the loyalty service knows is copied into this branch, then changes its e-mail.
            Dim clave As String = "8" & DateTime.Now.Ticks Mod 100000000
            Assert.False(Clientes.RecordExists(clave))
            ' The record of 1001 is saved under the new key, which then exists locally.
            Assert.True(Clientes.SaveLocalClient(clave, Clientes.GetRecord("1001", 1)))
            Assert.True(Clientes.RecordExists(clave))
            ' Reactivation stores the new e-mail with status PENDIENTE.
            Assert.True(Clientes.ReactivaMembresia(clave, "nuevo@example.com", mensaje))
            Dim cliente As DataRow = Clientes.GetRecord(clave, 1).Tables("Clientes").Rows(0)
            Assert.Equal("nuevo@example.com", cliente("Email"))
            Assert.Equal("PENDIENTE", cliente("EmailStatus"))
        End Sub

        <Fact>
        Public Sub AgentIsSavedAndChanged()
            Dim nombre As String = "Agente " & Guid.NewGuid().ToString("N")
            Dim ds As DataSet = Agentes.GetRecord("-1")
            Dim nuevo As DataRow = ds.Tables(Agentes.TableName).NewRow()
            ' On save, "NEW" is replaced by a key of A and three digits, which is read back
            ' through the unique name.
            nuevo("Agente") = "NEW"
            nuevo("Nombre") = nombre
            nuevo("Estatus") = "ALTA"
            nuevo("Sucursal") = 1
            ds.Tables(Agentes.TableName).Rows.Add(nuevo)
            Assert.Equal(1, Agentes.Save(ds))

            Dim lista As DataSet = Agentes.GetTableDataSet(1, "Nombre = '" & nombre & "'")
            Dim agente As DataRow = lista.Tables(Agentes.TableName).Rows(0)
            Assert.Matches("^A[0-9]{3}$", CStr(agente("Agente")))
            ' The row read from the list is changed, and that same DataSet is saved, one row.
            agente("Telefonos") = "5550001111"
            Assert.Equal(1, Agentes.Save(lista))
            Assert.Equal("5550001111", Agentes.GetRecord(CStr(agente("Agente"))).Tables(Agentes.TableName).Rows(0)("Telefonos"))
        End Sub
    End Class
End Namespace
