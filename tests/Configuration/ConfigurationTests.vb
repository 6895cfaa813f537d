Imports Garnevik.PuntoVenta.Library.Common.Configuration
Imports Garnevik.PuntoVenta.Library.Common.Utilities

' Users, groups and their permissions and reports through the 002 Configuration classes, against the seed of
' db/10_configuration.sql (administrator 1 'admin'/'admin' in group 1, report 1). The log-in and a report's
' definition and data: tests/Library/ConfigurationFactoryTests.vb (LUsuario and LReportes forward to these classes).
Public Class ConfigurationTests

    ' A new user in group 1 as the user form leaves it: the record plus the permission and report grids.
    Private Shared Function NewUser(login As String) As DataSet
        ' "-1" asks for the empty record of a new user; loading both grids for key -1 already
        ' fills them with rows to tick, since the save test picks module 15 and report 1 from them
        ' before anything is saved.
        Dim ds As DataSet = Usuarios.GetRecord("-1")
        PermisosXUsuario.GetTableDataSet(ds, -1)
        ReportesXUsuario.GetTableDataSet(ds, -1)
        Dim row As DataRow = ds.Tables(Usuarios.TableName).NewRow()
        ' The key -1 marks the row as new; SaveRecord receives the key variable and writes the new
        ' user's key back into it, which the callers then use to read the user back.
        row("clv_usuario") = -1
        row("nombre") = "Prueba " & login
        row("login") = login
        ' The password goes in as plain text; the save test shows the stored value equals
        ' EncryptPassword of it.
        row("password") = "secreto"
        row("clv_grupousuario") = 1
        row("habilitado") = True
        ds.Tables(Usuarios.TableName).Rows.Add(row)
        Return ds
    End Function

    <Fact>
    Public Sub ChangePasswordNeedsTheOldOne()
        Dim clv As Long = -1
        Usuarios.SaveRecord(clv, NewUser("prueba_clave"))
        ' ChangePassword compares already-encrypted values, so both passwords are passed through
        ' EncryptPassword; a wrong old one returns WrongPassword, and only then does the right one
        ' succeed.
        Assert.Equal(ChangePasswordResult.WrongPassword, Usuarios.ChangePassword(clv, Usuarios.EncryptPassword("mala"), Usuarios.EncryptPassword("nueva")))
        Assert.Equal(ChangePasswordResult.ChangeSucced, Usuarios.ChangePassword(clv, Usuarios.EncryptPassword("secreto"), Usuarios.EncryptPassword("nueva")))
        ' ValidateLogin takes the plain new password, proving the change was stored.
        Assert.Equal(ValidateUserResult.LoginSucceed, Usuarios.ValidateLogin("prueba_clave", "nueva", clv))
    End Sub

    <Fact>
    Public Sub AuthorisationIsGivenByAnEnabledUserOnly()
        Dim msg As String = ""
        ' User 1 authorises the cancellation; an unknown user key is refused and the message
        ' explains it.
        Assert.True(Usuarios.Autorizacion(1, 10, TipoOperacion.Cancelacion, "1", "prueba", msg))
        Assert.False(Usuarios.Autorizacion(999999, 10, TipoOperacion.Cancelacion, "1", "prueba", msg))
        Assert.Contains("autorizar", msg)
    End Sub

    <Fact>
    Public Sub SaveUserWithPermissionsAndReportsThenReadAndList()
        Dim ds As DataSet = NewUser("prueba_alta")
        ' Select returns an array, so (0) throws if the grid has no row for module 15.
        Dim permiso As DataRow = ds.Tables(PermisosXUsuario.TableName).Select("clv_modulo = 15")(0)
        permiso("permiso") = True
        permiso("agregar") = True
        ds.Tables(ReportesXUsuario.TableName).Select("clv_reporte = 1")(0)("permiso") = True
        Dim clv As Long = -1
        Assert.True(Usuarios.SaveRecord(clv, ds))

        Dim back As DataSet = Usuarios.GetRecord(CStr(clv))
        PermisosXUsuario.GetTableDataSet(back, clv)
        ReportesXUsuario.GetTableDataSet(back, clv)
        Assert.Equal(Usuarios.EncryptPassword("secreto"), back.Tables(Usuarios.TableName).Rows(0)("password"))
        Dim granted As DataRow() = back.Tables(PermisosXUsuario.TableName).Select("permiso = true")
        ' Assert.Single fails on zero or several rows and returns the only one; 15L matches the
        ' Long type of clv_modulo.
        Assert.Equal(15L, Assert.Single(granted)("clv_modulo"))
        Assert.True(granted(0)("agregar"))
        Assert.Single(back.Tables(ReportesXUsuario.TableName).Select("permiso = true"))
        ' GetTableDataSet takes a filter expression; it must match exactly this one user among the
        ' group-1 users.
        Assert.Single(Usuarios.GetTableDataSet("clv_grupousuario = 1 AND nombre LIKE '%alta%'").Tables(Usuarios.TableName).Rows)

        ' Unticking a permission removes it; the password, unchanged, is not hashed again.
        granted(0)("permiso") = False
        ' Saving with the existing key updates the same user instead of adding one.
        Assert.True(Usuarios.SaveRecord(clv, back))
        back = Usuarios.GetRecord(CStr(clv))
        PermisosXUsuario.GetTableDataSet(back, clv)
        Assert.Empty(back.Tables(PermisosXUsuario.TableName).Select("permiso = true"))
        Assert.Equal(Usuarios.EncryptPassword("secreto"), back.Tables(Usuarios.TableName).Rows(0)("password"))
    End Sub

    <Fact>
    Public Sub SaveGroupWithPermissionsThenReadIt()
        Dim ds As DataSet = GruposUsuario.GetRecord("-1")
        PermisosXGrupoUsuario.GetTableDataSet(ds, -1)
        ReportesXGrupoUsuario.GetTableDataSet(ds, -1)
        Dim row As DataRow = ds.Tables(GruposUsuario.TableName).NewRow()
        row("clv_grupousuario") = -1
        row("grupousuario") = "Cajeros"
        ds.Tables(GruposUsuario.TableName).Rows.Add(row)
        ' As with users, the grid of a new group already holds a row for module 5 to tick.
        ds.Tables(PermisosXGrupoUsuario.TableName).Select("clv_modulo = 5")(0)("permiso") = True
        Dim clv As Long = -1
        Assert.True(GruposUsuario.SaveRecord(clv, ds))

        Dim back As DataSet = GruposUsuario.GetRecord(CStr(clv))
        PermisosXGrupoUsuario.GetTableDataSet(back, clv)
        Assert.Equal("Cajeros", back.Tables(GruposUsuario.TableName).Rows(0)("grupousuario"))
        ' Only module 5 is granted, read back as a Long.
        Assert.Equal(5L, Assert.Single(back.Tables(PermisosXGrupoUsuario.TableName).Select("permiso = true"))("clv_modulo"))
        ' The filter must find two groups: the seeded administrators and the one just saved.
        Assert.Equal(2, GruposUsuario.GetTableDataSet("grupousuario IN ('Administradores', 'Cajeros')").Tables(GruposUsuario.TableName).Rows.Count)
    End Sub

End Class
