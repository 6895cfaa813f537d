' Enrolls a customer in the loyalty program (Alta) or renews their card (Renovacion), depending on
' LealtadMode. A customer is loaded either through the search form or through AsignaCliente.
' Loading pulls the record from the loyalty web service into the local store when it is missing,
' checks membership in Alta mode and fills the detail labels. On OK, OnAssignTarjetaCommand first
' checks card availability for the branch, then calls AltaCliente or RenovacionTarjeta, and when
' the service reports a positive result it posts an inventory issue through SalidaDiversaKNCFR.
' mLealtadMode and mClienteDataset are the shared state: in Alta mode a customer must be loaded
' before OK, because mClienteDataset is sent to AltaCliente.
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.Utilities
Imports Garnevik.PuntoVenta.Library.Logistics
Imports Garnevik.PuntoVenta.Library.Inventory
Imports ControlApp.ControlApplication

Public NotInheritable Class frmLealtad : Inherits System.Windows.Forms.Form

#Region "Source Code"
#Region "Declarations"
    ''' <summary>
    ''' Client data access built from the application settings; it is cast to ILealtad for the
    ''' loyalty calls, so the created object must implement both interfaces.
    ''' </summary>
    Dim ICliente As IDataClass = ClienteFactory.Create(My.Settings.OperationMode, _
                                                       My.Settings.Sucursal, My.Settings.WebServiceURL)
    ''' <summary>
    ''' Set LealtadMode before showing the form, because it picks the search location, the
    ''' membership check and which web call OK makes.
    ''' </summary>
    Private mLealtadMode As LealtadFormMode = LealtadFormMode.Alta

    ''' <summary>
    ''' Filled by cmdSearchCliente_Click or AsignaCliente and read again when labels are filled and
    ''' when AltaCliente is called.
    ''' </summary>
    Private mClienteDataset As DataSet
    ''' <summary>
    ''' Replaced with a fresh proxy on every OnAssignTarjetaCommand call.
    ''' </summary>
    Private wsLoyalty As policies.loyalty

#End Region 'Declarations
#Region "Properties"
    Public Property LealtadMode() As LealtadFormMode
        Get
            Return mLealtadMode
        End Get
        Set(ByVal Value As LealtadFormMode)
            mLealtadMode = Value
        End Set
    End Property

#End Region 'Properties
#Region "Methods"
#Region "Public Methods"
#End Region 'Public Methods
#Region "Private Methods"

    Private Sub cmdSearchCliente_Click(sender As Object, e As EventArgs) Handles cmdSearchCliente.Click
        Dim result As Boolean = True
        Dim frm As New ClientesSearchForm
        With frm
            Select Case mLealtadMode
                Case LealtadFormMode.Alta
                    ' Alta searches local clients and Renovacion searches remote ones.
                    .SearchLocation = SearchLocationEnum.Local
                Case LealtadFormMode.Renovacion
                    .SearchLocation = SearchLocationEnum.Remote
            End Select
            .CanAddNew = False
            .PrimaryKeyName = Library.Common.Logistics.Clientes.PrimaryKeyName
            ' A False result means no client was chosen, so nothing on the form changes.
            result = .Search("", "")
            If result Then
                Me.txtCliente.Text = .ResultKey
                Select Case mLealtadMode
                    Case LealtadFormMode.Alta
                        ' A client missing locally is fetched from the loyalty service and saved
                        ' locally only when the remote table has at least one row, so that the
                        ' GetRecord below can find it.
                        If Not CType(ICliente, ILealtad).RecordExists(.ResultKey) Then
                            Dim tmpWSLoyalty As New policies.loyalty
                            tmpWSLoyalty.Url = My.Settings.LoyaltyWebServiceURL
                            Dim nTmpWSLoyalty As DataSet = tmpWSLoyalty.GetRemoteClient(.ResultKey)
                            If nTmpWSLoyalty.Tables(Library.Common.Logistics.Clientes.TableName).Rows.Count > 0 Then
                                CType(ICliente, ILealtad).SaveLocalClient(.ResultKey, nTmpWSLoyalty)
                            End If
                        End If
                        mClienteDataset = ICliente.GetRecord(.ResultKey)
                        Dim rowDetallesCliente As DataRow = mClienteDataset.Tables(Library.Common.Logistics.Clientes.TableName).Rows(0)

                        Dim msg As String = String.Empty
                        ' ValidaMembresia fills msg with the reason on failure; the client box is
                        ' cleared, but the labels keep whatever they showed before.
                        If Not CType(ICliente, ILealtad).ValidaMembresia(.ResultKey, msg) Then
                            ControlApp.ControlApplication.BallonMsg(msg, , ToolTipIcon.Warning)
                            Me.txtCliente.Text = String.Empty
                            Exit Sub
                        End If
                    Case LealtadFormMode.Renovacion
                        If Not CType(ICliente, ILealtad).RecordExists(.ResultKey) Then
                            Dim tmpWSLoyalty As New policies.loyalty
                            tmpWSLoyalty.Url = My.Settings.LoyaltyWebServiceURL
                            Dim nTmpWSLoyalty As DataSet = tmpWSLoyalty.GetRemoteClient(.ResultKey)
                            If nTmpWSLoyalty.Tables(Library.Common.Logistics.Clientes.TableName).Rows.Count > 0 Then
                                CType(ICliente, ILealtad).SaveLocalClient(.ResultKey, nTmpWSLoyalty)
                            End If
                        End If
                        mClienteDataset = ICliente.GetRecord(.ResultKey)
                        ' In Renovacion an empty client table clears the box and stops before any
                        ' label is touched.
                        If mClienteDataset.Tables(Library.Common.Logistics.Clientes.TableName).Rows.Count = 0 Then
                            Me.txtCliente.Text = String.Empty
                            Exit Sub
                        End If
                End Select
                ' Both modes arrive here. Nullable columns go through doZeroStringIfDBNull, while
                ' Nombre and Estatus are cast directly and must hold strings.
                Dim rowDetallesCliente2 As DataRow = mClienteDataset.Tables(Library.Common.Logistics.Clientes.TableName).Rows(0)
                Me.lblNombre.Text = CType(rowDetallesCliente2("Nombre"), String)
                Me.lblRFC.Text = doZeroStringIfDBNull(rowDetallesCliente2("RFC"))
                Me.lblEstatus.Text = CType(rowDetallesCliente2("Estatus"), String)
                Me.lblCondicion.Text = doZeroStringIfDBNull(rowDetallesCliente2("Condicion"))
                Me.lblDescuento.Text = doZeroStringIfDBNull(rowDetallesCliente2("Descuento"))
                Me.lblCategoria.Text = doZeroStringIfDBNull(rowDetallesCliente2("Categoria"))
                Me.lblCURP.Text = doZeroStringIfDBNull(rowDetallesCliente2("CURP"))
                Me.lblEmail.Text = doZeroStringIfDBNull(rowDetallesCliente2("Email"))
                rowDetallesCliente2 = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs in two phases: an availability check, then the enrollment or renewal call. It returns
    ''' True only when the web call succeeds, and cmdOK_Click closes the form only then.
    ''' </summary>
    Private Function OnAssignTarjetaCommand() As Boolean
        Try
            Dim ws As New policies.loyalty
            ws.Url = My.Settings.LoyaltyWebServiceURL
            Dim result As Integer = 0
            ' result comes back from the service. For example, 3 requires both the client and the
            ' card, 0 requires only the client so the card may stay blank, and a negative value
            ' skips both checks.
            ws.ValidaDisponible(My.Settings.Sucursal, result)
            If result > 0 Then
                If (Me.txtCliente.Text.Trim() = String.Empty OrElse Me.txtTarjeta.Text.Trim() = String.Empty) Then
                    BallonMsg(AppResources.GetString("RequiredVIPCard"), , ToolTipIcon.Warning)
                    Return False
                End If
            ElseIf result = 0 Then
                If (Me.txtCliente.Text.Trim() = String.Empty) Then
                    BallonMsg(AppResources.GetString("RequiredVIPCard"), , ToolTipIcon.Warning)
                    Return False
                End If
            End If
        Catch ex As Exception
            ' Any exception in the first phase stops before anything is enrolled.
            BallonMsg(AppResources.GetString("VIPEnrollError") + vbNewLine + ex.Message, , ToolTipIcon.Error)
            Return False
        End Try

        Dim msgError As String = String.Empty
        Try
            wsLoyalty = New policies.loyalty
            wsLoyalty.Url = My.Settings.LoyaltyWebServiceURL
            Dim result As Integer = 0
            Select Case mLealtadMode
                Case LealtadFormMode.Alta
                    ' AltaCliente receives the loaded dataset along with the trimmed client and
                    ' card; msgError carries the failure text and result the count used below.
                    If wsLoyalty.AltaCliente(mClienteDataset, Me.txtCliente.Text.Trim(), Me.txtTarjeta.Text.Trim(), msgError, My.Settings.Sucursal, result) Then
                        If My.Settings.PosType = PosType.PistolAllLocalCash Then
                        End If
                        ' A positive result triggers the inventory issue, so 1 calls
                        ' SalidaDiversaKNCFR and 0 skips it.
                        If result > 0 Then
                            SalidaDiversaKNCFR(Me.txtCliente.Text)
                        End If

                        BallonMsg(AppResources.GetString("VIPEnrollSuccess"), , ToolTipIcon.Info)
                        ' Only the text boxes are cleared after success; the labels still show the
                        ' last client.
                        Me.txtCliente.Text = String.Empty
                        Me.txtTarjeta.Text = String.Empty
                    Else
                        BallonMsg(AppResources.GetString("VIPEnrollError") + vbNewLine + msgError, , ToolTipIcon.Error)
                        Return False
                    End If
                Case LealtadFormMode.Renovacion
                    ' Renovacion passes the client and card text untrimmed, unlike Alta.
                    If wsLoyalty.RenovacionTarjeta(Me.txtCliente.Text, Me.txtTarjeta.Text, msgError, My.Settings.Sucursal, result) Then
                        If My.Settings.PosType = PosType.PistolAllLocalCash Then
                        End If

                        If result > 0 Then
                            SalidaDiversaKNCFR(Me.txtCliente.Text)
                        End If

                        BallonMsg(AppResources.GetString("VIPRenewSuccess"), , ToolTipIcon.Info)
                        Me.txtCliente.Text = String.Empty
                        Me.txtTarjeta.Text = String.Empty
                    Else
                        ' Renewal failures reuse the enrollment error resource.
                        BallonMsg(AppResources.GetString("VIPEnrollError") + vbNewLine + msgError, , ToolTipIcon.Error)
                        Return False
                    End If
            End Select
        Catch ex As Exception
            ' Exceptions from the web call or from SalidaDiversaKNCFR's caller path end here and
            ' return False.
            BallonMsg(AppResources.GetString("VIPEnrollError") + vbNewLine + ex.Message, , ToolTipIcon.Error)
            Return False
        End Try
        Return True
    End Function

    Private Sub cmdOK_Click(sender As Object, e As System.EventArgs) Handles cmdOK.Click
        If OnAssignTarjetaCommand() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a modally shown form also closes it.
        Me.DialogResult = DialogResult.Cancel
    End Sub

#End Region

    ''' <summary>
    ''' Builds and processes a one-item "Salida Diversa" movement from the primary warehouse, with
    ''' the client key written to Observaciones. Errors are shown and not rethrown, so the caller
    ''' still reports enrollment success afterwards.
    ''' </summary>
    Private Sub SalidaDiversaKNCFR(Cliente As String)
        Dim Process As String = String.Empty
        ' The same ID of -1 is used for GetRecord, the new header row, SaveRecord and Process.
        Dim ID As Integer = -1
        Try

            Dim mInventario As IDataClass = InventarioFactory.Create(My.Settings.OperationMode, My.Settings.Sucursal, My.Settings.WebServiceURL)
            Dim mDataSet As DataSet = New DataSet
            ' The empty DataSet is replaced at once; the returned set must contain both the
            ' Inventarios and DetalleInventario tables used below.
            mDataSet = mInventario.GetRecord(ID)
            'Llenamos los datos de la salida

            Dim mRowMain As DataRow
            mRowMain = mDataSet.Tables(Library.Common.Inventory.Inventarios.TableName).NewRow()
            mRowMain("ID") = ID
            mRowMain("Mov") = "Salida Diversa"
            mRowMain("Almacen") = My.Settings.AlmacenPrimario
            mRowMain("AlmacenDestino") = String.Empty
            mRowMain("Observaciones") = Cliente
            mRowMain("Sucursal") = My.Settings.Sucursal
            mDataSet.Tables(Library.Common.Inventory.Inventarios.TableName).Rows.Add(mRowMain)

            'Llenamos los datos de sus partidas.
            Dim mRowDetalle As DataRow
            mRowDetalle = mDataSet.Tables(Library.Common.Inventory.DetalleInventario.TableName).NewRow()
            ' The detail row uses fixed values: quantity 1 of article "KN CFR".
            mRowDetalle("Renglon") = 2048
            mRowDetalle("RenglonID") = 1
            mRowDetalle("Cantidad") = 1
            mRowDetalle("Articulo") = "KN CFR"
            mDataSet.Tables(Library.Common.Inventory.DetalleInventario.TableName).Rows.Add(mRowDetalle)

            ' Process runs only after SaveRecord succeeds; the Process string is shown as the
            ' message when the result is Failed.
            If mInventario.SaveRecord(ID, mDataSet) Then
                Dim result As ProcessResult = CType(mInventario, IMovimiento).Process(ID, Process, False, False, "")
                If result = ProcessResult.Failed Then
                    BallonMsg(Process, AppResources.GetString("ErrorProcess"), ToolTipIcon.Error)
                    Return
                End If
            Else
                BallonMsg(AppResources.GetString("ErrorProcess"), , ToolTipIcon.Error)
            End If
        Catch ex As Exception
            ' Exceptions here use a message box instead of a balloon.
            MessageBox.Show(ex.Message, String.Empty, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Loads a client by key without the search form. In Alta mode it reads the record and returns
    ''' False when membership fails, leaving txtCliente filled. In Renovacion mode nothing is
    ''' loaded, so the labels come from the mClienteDataset already held.
    ''' </summary>
    Friend Function AsignaCliente(cliente As Object) As Boolean
        'Asigna Datos de cliente
        Try
            ' cliente is an Object and is converted implicitly when assigned to Text.
            Me.txtCliente.Text = cliente
            Select Case mLealtadMode
                Case LealtadFormMode.Alta
                    mClienteDataset = ICliente.GetRecord(cliente)
                    Dim rowDetallesCliente As DataRow = mClienteDataset.Tables(Library.Common.Logistics.Clientes.TableName).Rows(0)
                    Dim msg As String = String.Empty
                    If Not CType(ICliente, ILealtad).ValidaMembresia(cliente, msg) Then
                        BallonMsg(msg, , ToolTipIcon.Warning)
                        Return False
                    End If
                Case LealtadFormMode.Renovacion
            End Select
            ' Any missing table or row raises an exception that the Catch turns into a message and
            ' False.
            Dim rowDetallesCliente2 As DataRow = mClienteDataset.Tables(Library.Common.Logistics.Clientes.TableName).Rows(0)
            Me.lblNombre.Text = CType(rowDetallesCliente2("Nombre"), String)
            Me.lblRFC.Text = doZeroStringIfDBNull(rowDetallesCliente2("RFC"))
            Me.lblEstatus.Text = CType(rowDetallesCliente2("Estatus"), String)
            Me.lblCondicion.Text = doZeroStringIfDBNull(rowDetallesCliente2("Condicion"))
            Me.lblDescuento.Text = doZeroStringIfDBNull(rowDetallesCliente2("Descuento"))
            Me.lblCategoria.Text = doZeroStringIfDBNull(rowDetallesCliente2("Categoria"))
            Me.lblCURP.Text = doZeroStringIfDBNull(rowDetallesCliente2("CURP"))
            Me.lblEmail.Text = doZeroStringIfDBNull(rowDetallesCliente2("Email"))
            rowDetallesCliente2 = Nothing

            Return True
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return False
        End Try
    End Function

#End Region 'Methods
#End Region 'Source Code

End Class
