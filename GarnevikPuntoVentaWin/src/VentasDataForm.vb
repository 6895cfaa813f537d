' Hosts the edit form for a sales movement and hands data binding and most commands to its
' embedded VentasDataControl1. The form exposes that control's TipoMovimiento as its own property.
' StartEdition makes the control the form's DataControl, binds it to the current PrimaryKey, and
' sets the caption and command states from EditMode and movement type. OnOtherCommandClick
' forwards toolbar keys to the control, except the points command. That command first gets an
' authorizing user through frmAuthorize, then calls the loyalty web service with the record key
' and that user.
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Common
Imports System.Windows.Forms


Public NotInheritable Class VentasDataForm 
    Inherits Win.DataForm
    

    ' <Summary>
    ' Valida la huella dactilar del personal
    ' para brindar accesos
    ' </Summary>
    Private Function OnAutorizaAplicacionPuntos(ByRef strMensaje As String, ByVal clv_usuario As Integer) As Boolean

        ' Returns True only when a Personal row exists for clv_usuario and frmVerifyFingerPrint
        ' closes with OK. On each False path strMensaje is set by reference so the caller can show
        ' the reason. The catalog is built from the operation mode, web service URL and branch
        ' held in settings.
        Dim dc As Library.IDataCatalog = Garnevik.PuntoVenta.Library.HumanResources.PersonalFactory.Create(My.Settings.OperationMode, _
                        My.Settings.WebServiceURL, My.Settings.Sucursal)
        Dim ds As DataSet
        Dim t As DataTable


        ' The filter is built by concatenation, so clv_usuario 15 gives the string "Personal=15".
        ds = dc.GetDataSet("Personal=" & clv_usuario)


        t = ds.Tables(HumanResources.Personal.TableName)
        ' An empty Personal table is reported as not enrolled, and no dialog opens.
        If Not (t.Rows.Count > 0) Then
            strMensaje = "Personal sin Enrolar"
            Return False

        Else
            Dim frm As New Win.frmVerifyFingerPrint
            With frm
                ' The whole DataSet goes to the dialog, together with the table and key names it
                ' should read from it.
                .dsFingerPrint = ds
                .TipoTableName = Library.Common.HumanResources.Personal.TableName
                .PrimaryKeyName = Library.Common.HumanResources.Personal.PrimaryKeyName
                .lblNombre.Text = _
                "Utilice el lector biometrico para capturar la huella del Personal que reliza la Redención"

            End With
            ' Any result other than OK, including closing the dialog, counts as a failed identity
            ' check.
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Return True
            Else
                strMensaje = "No se pudo validar la identidad del Personal correspondiente."
                Return False
            End If

        End If
    End Function

    Public Property TipoMovimiento() As Library.Common.Utilities.MovimientoVentas
        Get
            ' There is no backing field, so reads and writes go straight to the control's own
            ' value.
            Return VentasDataControl1.TipoMovimiento
        End Get
        Set(ByVal value As Library.Common.Utilities.MovimientoVentas)
            VentasDataControl1.TipoMovimiento = value
        End Set
    End Property

    
    Protected Overrides Sub StartEdition()
        ' DataControl must point at the embedded control before binding so the base form's actions
        ' reach it.
        Me.DataControl = Me.VentasDataControl1

        With Me.VentasDataControl1
            ' The data source is loaded for PrimaryKey and the edit mode is copied before
            ' SetBinding, so bindings attach in the right mode.
            .SetDataSource(Me.PrimaryKey)
            .EditMode = Me.EditMode

            .SetBinding()

            ' A new record first gets a generic caption, which is replaced by the movement-type
            ' name; a type not listed keeps the generic text. A not-processed suffix is then
            ' always added, printing is hidden and authorization is disabled.
            If EditMode = DataFormEditMode.AddNew Then
                Me.Text = ControlApp.ControlApplication.AppResources.GetString("NewOperation")
                Select Case TipoMovimiento
                    Case MovimientoVentas.Tickets
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("Ticket")
                    Case MovimientoVentas.Facturas
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("Invoice")
                    Case MovimientoVentas.FacturasElectronicas
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("ElectronicInvoice")
                    Case MovimientoVentas.Pedidos
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("Order")
                    Case MovimientoVentas.Cotizaciones
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("Quote")
                    Case MovimientoVentas.Devoluciones
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("SalesReturn")
                    Case MovimientoVentas.DevolucionesElectronicas
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("ElectronicReturn")
                    Case MovimientoVentas.Servicios
                        Me.Text = ControlApp.ControlApplication.AppResources.GetString("Service")
                End Select
                Me.Text &= " -  " & ControlApp.ControlApplication.AppResources.GetString("NoProcessed")
                Me.cmdPrint.Visible = Janus.Windows.UI.InheritableBoolean.False

                Me.cmdAutorizar.IsEnabled = False
            Else
                ' An existing record moves to the first bound row so the caption reads from it:
                ' MovDesc, one space, MovID, three spaces, then EstatusDesc in parentheses.
                .CurrencyManager.Position = 0
                Me.Text = .DataRowView("MovDesc") & Space(1) & .DataRowView("MovID") & Space(3) & "(" & .DataRowView("EstatusDesc") & ")"
                Me.cmdAutorizar.IsEnabled = True
            End If

            ' The second detail section stays open only for service movements.
            .detail2.Closed = TipoMovimiento <> MovimientoVentas.Servicios


            ' Focus ends on the article box so entry can start there.
            .Select()
            .txtArticulo.Select()
            .txtArticulo.Focus()
        End With
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ' <Summary>
    ' Maneja los comandos de la interfaz
    ' </Summary>
    Protected Overrides Sub OnOtherCommandClick(ByVal key As String)
        ' Keys not matched here do nothing.
        Select Case key
            Case Me.cmdClientes.Key
                VentasDataControl1.OnSearchCustomerCommand()
            Case Me.cmdAlmacenes.Key
                VentasDataControl1.OnSearchWarehouseCommand()
            Case Me.cmdArticulos.Key
                VentasDataControl1.OnSearchArticuloCommand()
            Case Me.cmdAutorizar.Key
                VentasDataControl1.OnAuthorizeCommand()
            Case Me.cmdEmail.Key
                VentasDataControl1.OnEmailCommand()

            Case Me.cmdAfiliacion.Key
                VentasDataControl1.Afiliacion()
            Case Me.cmdAplicaPuntos.Key
                Try
                    'Ese codigo sirve para autoizar el movimiento

                    Dim usuario As Integer = 0

                    ' The dialog receives the record key. Cancelling it shows a warning, disposes
                    ' the dialog and leaves before the service is called.
                    Dim f As New frmAuthorize
                    With f
                        .Autorizacion = "Dede de autorizar la operación para aplicar los puntos generados por el movimiento"
                        .TipoAutorizacion = TipoOperacion.Canelacion
                        .id = Me.PrimaryKey
                    End With
                    If f.ShowDialog() <> DialogResult.Cancel Then

                    Else
                        ControlApp.ControlApplication.BallonMsg("La aplicación de puntos fue cancelada por el usuario", , ToolTipIcon.Warning)
                        f.Dispose()
                        Exit Sub
                    End If
                    ' The authorizing user's key is read from the dialog before it is disposed.
                    usuario = CType(f.Usuario.clv_usuario, Integer)
                    f.Dispose()
                    f = Nothing

                    ' The service URL comes from settings. A non-empty message returned through
                    ' msj is shown as an error, and an empty one shows nothing.
                    Dim servicioLoyalty As New policies.loyalty() With {.Url = My.Settings.LoyaltyWebServiceURL}
                    Me.Cursor = Cursors.WaitCursor
                    Dim msj As String = String.Empty
                    servicioLoyalty.AplicacionPuntosValidacion(Me.PrimaryKey, usuario, msj)
                    If msj <> String.Empty Then
                        ControlApp.ControlApplication.BallonMsg(msj, , ToolTipIcon.Error)
                    End If


                Catch ex As Exception
                    ' Any exception from the dialog or the service is shown as an error balloon.
                    ControlApp.ControlApplication.BallonMsg(ex.Message, , ToolTipIcon.Error)
                Finally
                    ' Finally restores the cursor on every path, including the early Exit Sub.
                    Me.Cursor = Cursors.Default

                End Try
        End Select
    End Sub

End Class
