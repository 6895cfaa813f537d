Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common.HumanResources
Imports Garnevik.PuntoVenta.Library.Common.Inventory
Imports Garnevik.PuntoVenta.Library.Common.Logistics
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.HumanResources
Imports Garnevik.PuntoVenta.Library.Inventory
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Garnevik.PuntoVenta.Win
Imports Janus.Windows.UI.CommandBars
Imports Settings = Garnevik.PuntoVenta.Win.My.MySettings

Namespace Win
    ''' <summary>Every screen of the program as a user reaches it after logging in as admin in local mode: a
    ''' folder's view in the main form, a data form from the ribbon's New or Edit or from a view's command, a
    ''' dialog from the command that opens it, or with the arguments its caller passes where the program reaches
    ''' it only through a device, a report or no caller. Each visible control lies inside its parent and over no
    ''' sibling.</summary>
    Public Class ScreensTests

        Public Shared Iterator Function Screens() As IEnumerable(Of Object())
            For Each s As String In {"LogisticsFolder", "PuntoVentaFolder", "ClientesFolder", "ComprasFolder", "InventoryFolder",
                                     "InventariosFolder", "InventariosFolder/Inventario cíclico", "InventariosFolder/Inventario físico",
                                     "ArticulosFolder", "SugeridoFolder", "CatalogsFolder", "AlmacenesFolder", "AgentesFolder",
                                     "IncidenciasFolder", "JornadasFolder", "ConfigurationFolder", "UsuariosFolder", "GruposUsuarioFolder",
                                     "AgentesDataForm", "ClientesDataForm", "IncidenciasDataForm", "UsuariosDataForm",
                                     "GruposUsuarioDataForm", "InventarioCiclicoDataForm", "JornadaDataForm", "VentasDataForm",
                                     "ComprasDataForm", "InventariosDataForm", "CobroDataForm", "frmAuthorize", "AlmacenesSearchForm",
                                     "ClientesSearchForm", "ArticulosSearchForm", "VentasSearchForm", "frmLealtad", "frmKardexVenta",
                                     "frmKardexInv", "frmReportWizard", "frmEnroll", "frmClienteEmail", "frmFacturaEmail", "frmDetail",
                                     "frmFilter", "frmKardexArticulo", "frmOpcionesProcesar", "frmPriceSelector",
                                     "frmProcessing", "frmReportPreview", "frmTradeIn", "frmVerifyFingerPrint"}
                Yield New Object() {s}
            Next
        End Function

        <Theory>
        <MemberData(NameOf(Screens))>
        Public Sub OpensAndLaysOut(screen As String)
            Ui.Run(Sub()
                       ' The station's settings (the program's App.config): local mode, its warehouses.
                       Settings.Default.OperationMode = OperationMode.Local
                       Settings.Default.AlmacenPrimario = "ALM01"
                       Settings.Default.AlmacenSecundario = "ALM02"
                       Dim main As frmMain = Ui.Start()
                       Dim seen As New List(Of Form), found As List(Of String) = Nothing, other As New List(Of String), late As Boolean
                       ' Each form the program shows is answered from the message loop, where the timer still ticks
                       ' for a dialog it opens: a form on the way opens the next one from it, the screen is checked
                       ' and closed as its user would.
                       Dim answer As Action(Of Form) =
                           Sub(f)
                               If f.GetType().Name = "MessageBoxForm" AndAlso (found IsNot Nothing OrElse late) Then
                                   ' A data form's save prompt on the way out (under Mono its Cancel closes the form
                                   ' before marking it committed): No leaves the record unsaved.
                                   All(f).OfType(Of Button)().First(Function(b) b.Text = "No").PerformClick()
                               ElseIf late Then
                                   LetGo(f)
                               ElseIf f.GetType().Name = screen Then
                                   found = Faults(f)
                                   Close(f)
                               ElseIf Not Steps(screen, f) Then
                                   other.Add(f.GetType().Name & " " & f.Text)
                                   f.Close()
                               End If
                           End Sub
                       Dim deadline As Date = Date.Now.AddSeconds(60)
                       Dim watch As New Timer With {.Interval = 100}
                       AddHandler watch.Tick, Sub()
                                                  If Not late AndAlso Date.Now > deadline Then
                                                      late = True
                                                      other.Add(screen & " not shown and closed in time")
                                                      seen.Clear()
                                                  End If
                                                  For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                      If f Is main OrElse Not f.Visible OrElse seen.Contains(f) OrElse f.GetType().Name = "BalloonWindow" Then Continue For
                                                      seen.Add(f)
                                                      Dim shown As Form = f
                                                      main.BeginInvoke(New Action(Sub() answer(shown)))
                                                  Next
                                              End Sub
                       Try
                           Ui.LogIn(DirectCast(main.CurrentContentView, LoginDashboardView), "admin", "admin")
                           watch.Start()
                           Open(main, screen)
                           If screen.Contains("Folder") Then found = Faults(main) Else Ui.WaitFor(Function() found IsNot Nothing OrElse late)
                           Assert.Empty(other)
                           Assert.Empty(found)
                       Finally
                           watch.Dispose()
                           main.Close()
                           Settings.Default.OperationMode = OperationMode.Remoto
                           Settings.Default.AlmacenPrimario = ""
                           Settings.Default.AlmacenSecundario = ""
                       End Try
                   End Sub)
        End Sub

        ''' <summary>A form on the way to the screen: opens the next one from it, then closes.</summary>
        Private Shared Function Steps(screen As String, f As Form) As Boolean
            Dim key As String = Nothing
            Select Case f.GetType().Name & ">" & screen
                Case "VentasDataForm>frmAuthorize" : key = "cmdAutorizar"
                Case "VentasDataForm>AlmacenesSearchForm" : key = "cmdAlmacenes"
                Case "VentasDataForm>ClientesSearchForm" : key = "cmdClientes"
                Case "ClientesDataForm>frmEnroll"
                    DirectCast(Find(f, "UiTabPage2"), Janus.Windows.UI.Tab.UITabPage).Selected = True
                    Find(f, "txtAsociado").Text = "Asociado de prueba"
                    DirectCast(Find(f, "cmdBiometrico"), Button).PerformClick()
                Case "ClientesDataForm>frmClienteEmail"
                    DirectCast(Find(f, "btnEmailCliente"), Button).PerformClick()
                Case Else
                    Return False
            End Select
            If key IsNot Nothing Then Command(f, key).PerformClick()
            Close(f)
            Return True
        End Function

        ''' <summary>Closes a form as its user would: a data form by its Cancel command, the price selector by OK.</summary>
        Private Shared Sub Close(f As Form)
            Dim cancel As ToolStripItem = Command(f, "cmdCancel")
            If TypeOf f Is frmPriceSelector Then
                DirectCast(f, frmPriceSelector).cmdOK.PerformClick()
            ElseIf TypeOf f Is DataForm AndAlso cancel IsNot Nothing Then
                Try
                    cancel.PerformClick()
                Catch ex As ArgumentNullException
                    ' The purchase form has no data behind it, so its Cancel fails: it closes as committed.
                    LetGo(f)
                End Try
            Else
                f.Close()
            End If
        End Sub

        ''' <summary>Closes a form without its save prompt.</summary>
        Private Shared Sub LetGo(f As Form)
            If TypeOf f Is DataForm Then GetType(DataForm).GetField("Commited", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(f, True)
            f.Close()
        End Sub

        ''' <summary>Opens the screen the way the program does.</summary>
        Private Shared Sub Open(main As frmMain, screen As String)
            Select Case screen
                Case "AgentesDataForm" : NewIn(main, "AgentesFolder")
                Case "ClientesDataForm", "frmClienteEmail" : NewIn(main, "ClientesFolder")
                Case "IncidenciasDataForm" : NewIn(main, "IncidenciasFolder")
                Case "UsuariosDataForm" : NewIn(main, "UsuariosFolder")
                Case "GruposUsuarioDataForm" : NewIn(main, "GruposUsuarioFolder")
                Case "InventarioCiclicoDataForm" : NewIn(main, "InventariosFolder/Inventario cíclico")
                Case "JornadaDataForm"
                    Go(main, "JornadasFolder")
                    Ui.Click(main, "cmdRecordsEdit")
                Case "frmEnroll"
                    ' a customer with associates
                    Search(main, "ClientesFolder", "txtCliente", "1001")
                    Ui.Click(main, "cmdRecordsEdit")
                Case "VentasDataForm", "frmAuthorize", "AlmacenesSearchForm", "ClientesSearchForm" : ViewCommand(main, "PuntoVentaFolder", "cmdNota")
                Case "ComprasDataForm" : ViewCommand(main, "ComprasFolder", "cmdOrdenCompra")
                Case "InventariosDataForm" : ViewCommand(main, "InventariosFolder", "cmdEntradaDiversa")
                Case "frmLealtad" : ViewCommand(main, "PuntoVentaFolder", "rcmdAltaLealtad")
                Case "ArticulosSearchForm" : ViewCommand(main, "PuntoVentaFolder", "cmdSearchProducto")
                Case "frmKardexVenta"
                    Logistics.VentaPrueba.Nueva(Settings.Default.ClienteDefault, {{"TAL-001", 1}})
                    Search(main, "PuntoVentaFolder", "txtCliente", Settings.Default.ClienteDefault)
                    ViewCommand(main, "PuntoVentaFolder", "cmdVentaKardex")
                Case "frmKardexInv"
                    ' a stock movement of the station's warehouse
                    Dim ds As DataSet = Inventarios.GetRecord(-1)
                    DetalleInventario.GetTableDataSet(ds, -1)
                    ds.Tables("Inventarios").Rows.Add(-1, "Entrada Diversa", Nothing, Nothing, Nothing, "ALM01", Nothing, "", Nothing, Nothing, 1)
                    ds.Tables("DetalleInventario").Rows.Add(Nothing, 2048, 1, 1, Nothing, "LIJ-001")
                    Assert.True(Inventarios.SaveRecord("-1", ds))
                    Go(main, "InventariosFolder")
                    DirectCast(Find(main.CurrentContentView, "cmbAlmacen"), Janus.Windows.GridEX.EditControls.MultiColumnCombo).Value = "ALM01"
                    Search(main, "InventariosFolder", "txtMovID", "")
                    ViewCommand(main, "InventariosFolder", "cmdKardexInv")
                Case "frmReportWizard"
                    ' a double click on the dashboard's report
                    Go(main, "LogisticsFolder")
                    Dim grid As Janus.Windows.GridEX.GridEX = DirectCast(main.CurrentContentView, LogisticsDashboardView).grdReportes
                    GetType(Control).GetMethod("OnDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {EventArgs.Empty})
                Case "CobroDataForm"
                    ' VentasDataControl.OnCobroCommand, for a saved sale
                    Dim cobro As New CobroDataForm With {.SaldoPuntos = 0}
                    cobro.Edit(CStr(Logistics.VentaPrueba.Nueva(Settings.Default.ClienteDefault, {{"TAL-001", 1}})), False, False, False, True)
                Case "VentasSearchForm"
                    ' CobroDataControl, paying with a credit note
                    Dim f As New VentasSearchForm With {.SearchMode = SearchModes.Incremental, .PrimaryKeyName = "MovID", .CanAddNew = False}
                    f.DataSource = DirectCast(VentaFactory.Create(OperationMode.Local, 1, 3, ""), ICobranza).GetNotasCredito(Settings.Default.ClienteDefault)
                    f.DataMember = Ventas.TableName
                    f.Search("", "")
                Case "frmFacturaEmail"
                    ' VentasDataControl.OnEmailCommand (the invoice's PDF comes before it, behind the barcode licence)
                    Dim f As New frmFacturaEmail
                    f.txtParaEmail.Text = "cliente@example.com"
                    f.txtCCEmail.Text = Settings.Default.SMTPCC
                    f.ShowDialog()
                Case "frmOpcionesProcesar"
                    ' VentasDataControl.CheckGeneraMovimiento, for a pending quote
                    Dim f As New frmOpcionesProcesar
                    f.SetPermissions()
                    f.ShowPedido = True
                    f.ShowDialog()
                Case "frmProcessing"
                    ' CobroDataControl, while the pin pad charges
                    Dim f As New frmProcessing With {.Caption = "Procesando forma de pago en PinPad..."}
                    f.ShowDialog()
                Case "frmReportPreview"
                    ' VentasDataControl.Print, in preview mode
                    Dim f As New frmReportPreview
                    f.ShowDialog("Nota")
                Case "frmVerifyFingerPrint"
                    ' CobroDataControl, redeeming points
                    Dim f As New frmVerifyFingerPrint With {.dsFingerPrint = PersonalFactory.Create(OperationMode.Local, "", 1).GetDataSet("1=1"),
                        .TipoTableName = Personal.TableName, .PrimaryKeyName = Personal.PrimaryKeyName}
                    f.ShowDialog()
                ' Forms the sale screen opens from its customer label and its line menu, with the arguments it passes.
                Case "frmDetail"
                    Dim f As New frmDetail With {.Data = "Detalle"}
                    f.ShowDialog(main)
                Case "frmKardexArticulo"
                    Dim f As New frmKardexArticulo With {.Articulo = "TAL-001", .Almacen = "ALM01", .Cantidad = 1}
                    f.ShowKardex()
                Case "frmPriceSelector"
                    ' The station's list is Precio4 and the article has no Precio4: OK gives its Precio3.
                    Dim articulo As DataRow = Articulos.GetRecord("TAL-001", "Usuario", ListaPrecios.Precio3, 1, "ALM01", 0).Tables("Articulos").Rows(0)
                    articulo("Precio4") = DBNull.Value
                    Dim lista As ListaPrecios = Settings.Default.ListaPrecios
                    Settings.Default.ListaPrecios = ListaPrecios.Precio4
                    Dim f As New frmPriceSelector With {.drArticulo = articulo}
                    Settings.Default.ListaPrecios = lista
                    f.ShowDialog()
                    Assert.Equal(1350.0, f.Precio)
                Case "frmTradeIn"
                    Dim f As New frmTradeIn With {.DataSource = DirectCast(ArticuloFactory.Create(OperationMode.Local, "ALM01", "3", "Usuario", 1, ""), ITradeIn).GetTradeIn("TAL-001", 1)}
                    f.ShowDialog()
                ' A form that nothing in the program opens, with the arguments it takes.
                Case "frmFilter"
                    Go(main, "ClientesFolder")
                    Call New frmFilter().ShowDialog(All(main.CurrentContentView).OfType(Of Janus.Windows.GridEX.GridEX)().First(), main)
                Case Else
                    Go(main, screen)
            End Select
        End Sub

        ''' <summary>The folder (and view) from the navigator.</summary>
        Private Shared Sub Go(main As frmMain, path As String)
            Dim parts As String() = path.Split("/"c)
            main.CurrentFolder = Folders(ControlApp.RootFolder).First(Function(f) f.GetType().Name = parts(0))
            If parts.Length > 1 Then
                All(main).OfType(Of RadioButton)().First(Function(o) TypeOf o.Tag Is FolderView AndAlso DirectCast(o.Tag, FolderView).ViewName = parts(1)).Checked = True
            End If
            Application.DoEvents()
        End Sub

        Private Shared Sub NewIn(main As frmMain, path As String)
            Go(main, path)
            Ui.Click(main, "cmdRecordsNew")
        End Sub

        ''' <summary>A search in the view's filter panel.</summary>
        Private Shared Sub Search(main As frmMain, path As String, field As String, value As String)
            Go(main, path)
            Find(main.CurrentContentView, field).Text = value
            DirectCast(Find(main.CurrentContentView, "cmdSearch"), Button).PerformClick()
            Application.DoEvents()
        End Sub

        ''' <summary>A command of the current view's ribbon, merged into the main one.</summary>
        Private Shared Sub ViewCommand(main As frmMain, path As String, command As String)
            Go(main, path)
            Dim view As ContentViewControl = main.CurrentContentView
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
            Dim cmd As Object = view.GetType().GetProperty(command, flags).GetValue(view)
            cmd.GetType().GetMethod("PerformClick", flags).Invoke(cmd, {GetType(GridEXView).GetProperty("ribbon1", flags).GetValue(view)})
        End Sub

        ''' <summary>A command of a form's command bars, as its toolbar button.</summary>
        Private Shared Function Command(f As Form, key As String) As ToolStripItem
            Return All(f).OfType(Of UICommandBar)().SelectMany(Function(b) b.Items.Cast(Of ToolStripItem)()) _
                .FirstOrDefault(Function(i) TypeOf i.Tag Is UICommand AndAlso DirectCast(i.Tag, UICommand).Key = key)
        End Function

        Private Shared Iterator Function Folders(folder As ApplicationFolder) As IEnumerable(Of ApplicationFolder)
            For Each f As ApplicationFolder In folder.Folders
                Yield f
                For Each c As ApplicationFolder In Folders(f)
                    Yield c
                Next
            Next
        End Function

        Private Shared Iterator Function All(c As Control) As IEnumerable(Of Control)
            For Each k As Control In c.Controls
                Yield k
                For Each d As Control In All(k)
                    Yield d
                Next
            Next
        End Function

        Private Shared Function Find(c As Control, name As String) As Control
            Return All(c).First(Function(k) k.Name = name)
        End Function

        ''' <summary>Visible named controls (the designers' own) outside their parent's area (its scrolled area
        ''' where it scrolls) or over a sibling.</summary>
        Friend Shared Function Faults(c As Control) As List(Of String)
            Dim found As New List(Of String)
            Dim kids As List(Of Control) = c.Controls.Cast(Of Control)().Where(Function(k) k.Visible).ToList()
            Dim area As Rectangle = c.ClientRectangle
            Dim scroll As ScrollableControl = TryCast(c, ScrollableControl)
            If scroll IsNot Nothing AndAlso scroll.AutoScroll Then area = Rectangle.Union(area, scroll.DisplayRectangle)
            For Each k As Control In kids.Where(Function(x) x.Name <> "")
                If Not area.Contains(k.Bounds) Then found.Add(k.Name & " outside " & c.Name)
                For Each o As Control In kids.Where(Function(x) x.Name <> "" AndAlso String.CompareOrdinal(x.Name, k.Name) > 0)
                    If o.Bounds.IntersectsWith(k.Bounds) Then found.Add(k.Name & " over " & o.Name)
                Next
            Next
            For Each k As Control In kids
                found.AddRange(Faults(k))
            Next
            Return found
        End Function

    End Class
End Namespace
