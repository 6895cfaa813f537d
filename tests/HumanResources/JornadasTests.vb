Imports Garnevik.PuntoVenta.Library.Common.HumanResources

Namespace HumanResources
    Public Class JornadasTests

        ' As LJornadas: the shift with its detail, then a change saved (header, then detail) and read again.
        <Fact>
        Public Sub ShiftIsReadWithItsDetailAndAChangeSaved()
            ' The seeded catalog holds two shifts, and the personnel query filtered to MATUTINO is
            ' expected to give 1 in its first row's Personal column.
            Assert.Equal(2, Jornadas.GetTableDataSet("", "Jornada", True).Tables("Jornada").Rows.Count)
            Assert.Equal(1, CInt(Personal.GetTableDataSet(-1, "Jornada = 'MATUTINO'").Tables("Personal").Rows(0)("Personal")))

            Dim ds As DataSet = Jornadas.GetRecord("VESPERTINO", "Jornada", True)
            ' The detail is loaded into the same DataSet the header came in, so both tables travel
            ' together and each Save below takes its own table from it.
            DetalleJornada.GetTableDataSet(ds, "VESPERTINO", "DetalleJornada")
            Dim detalle As DataTable = ds.Tables("DetalleJornada")
            Assert.False(CBool(ds.Tables("Jornada").Rows(0)("Sabado")))
            Assert.Equal(5, detalle.Rows.Count)

            ds.Tables("Jornada").Rows(0)("Sabado") = True
            ds.Tables("Jornada").Rows(0)("HorasComida") = 2
            detalle.Rows(0)("Entrada") = "14:00"
            ' Delete marks the fifth line (day 5) for removal, so Save deletes it in the database
            ' instead of only dropping it from memory.
            detalle.Rows(4).Delete()
            detalle.Rows.Add("VESPERTINO", 6, "10:00", "14:00", False)
            Jornadas.Save(ds, "Jornada")
            DetalleJornada.Save(ds, "DetalleJornada")

            ds = Jornadas.GetRecord("VESPERTINO", "Jornada", True)
            DetalleJornada.GetTableDataSet(ds, "VESPERTINO", "DetalleJornada")
            Assert.True(CBool(ds.Tables("Jornada").Rows(0)("Sabado")))
            Assert.Equal(2, CInt(ds.Tables("Jornada").Rows(0)("HorasComida")))
            ' Row 0 now enters at 14:00, days 2 to 4 keep 13:00, day 5 is gone and the added day 6
            ' enters at 10:00, which gives the joined string below.
            Dim dias As String = String.Join(",", ds.Tables("DetalleJornada").Select().Select(Function(r) r("Dia") & " " & r("Entrada")))
            Assert.Equal("1 14:00,2 13:00,3 13:00,4 13:00,6 10:00", dias)
        End Sub
    End Class
End Namespace
