Namespace Utilities
    ''' <summary>
    ''' Members take implicit values by position from 0, so UsoCFDI is 24. Inserting or reordering a
    ''' member shifts every later value. The Byte base limits values to 0-255.
    ''' </summary>
    Public Enum CatalogoEnum As Byte
        Almacenes
        Categorias
        CategoriasCliente
        Comisiones
        Conceptos
        ConceptosAsistencia
        Estados
        Estatus
        EstatusCliente
        EstatusProducto
        Fabricantes
        Familias
        FormasPago
        Lineas
        Sucursales
        TiposMovimiento
        DireccionesEntrega
        Anaqueles
        MarcasTradeIn
        Financiamiento
        TiposEtiqueta
        DepartamentosPersonal
        PaqueteriasEnvio
        PersonalReportaA
        UsoCFDI
        ' Names the program uses for the same catalogs (the table keeps the first name).
        Almacen = Almacenes
        Categoria = CategoriasCliente
        Comision = Comisiones
        FormaPago = FormasPago
        SucursalesMatriz = Sucursales
        TIPOS_MOVIMIENTO_INVENTARIOS = TiposMovimiento
        ConfAppNet = Financiamiento
    End Enum

    Public Enum CategoriaCliente As Byte
        Usuario
        Asociado
        VIP
    End Enum

    ''' <summary>
    ''' Values run by position from Nota 0 to Servicio 7, so new members belong at the end to keep
    ''' existing numbers.
    ''' </summary>
    Public Enum MovimientoVentas As Byte
        Nota
        Factura
        FacturaElectronica
        Pedido
        Cotizacion
        Devolucion
        DevolucionElectronica
        Servicio
        Tickets = Nota
        Venta = Nota
        Facturas = Factura
        FacturaManual = Factura
        FacturasElectronicas = FacturaElectronica
        Pedidos = Pedido
        Cotizaciones = Cotizacion
        Devoluciones = Devolucion
        DevolucionesElectronicas = DevolucionElectronica
        Servicios = Servicio
        DevolucionParcial = 8
        NotaCargo
        FacturaSaldo
        EntradaDevolucion
    End Enum

    Public Enum MovimientoInventarios As Byte
        OrdenTraspaso
        SalidaTraspaso
        Transito
        ReciboTraspaso
        Transferencia
        EntradaDiversa
        SalidaDiversa
        Garantia
        Pedido = OrdenTraspaso
        SalidaDeTraspaso = SalidaTraspaso
        TraspasoInterAlmacen = Transferencia
    End Enum

    Public Enum MovimientoCompras As Byte
        Orden
        Entrada
        Devolucion
        OrdenCompra = Orden
        Pedido = Orden
        EntradaCompra = Entrada
        DevolucionCompra = Devolucion
    End Enum

    ''' <summary>
    ''' Indica los estado en que puede terminar la modificacion de la password
    ''' </summary>
    Public Enum ChangePasswordResult
        ''' <summary>
        ''' Value 2 is not defined, so a result of 2 matches no member.
        ''' </summary>
        ChangeSucced = 0
        WrongPassword = 1
        ExceptionError = 3
        WebError = ExceptionError
    End Enum

    ''' <summary>
    ''' Indica los estado en que puede terminar la validacion de seguridad del usuario
    ''' </summary>
    Public Enum ValidateUserResult
        LoginSucceed
        IncorrectLogin
        IncorrectPassword
        ExceptionError
        NoPermission
        Succed = LoginSucceed
        Success = LoginSucceed
        ValidPassword = LoginSucceed
        InvalidLogin = IncorrectLogin
        InvalidPassword = IncorrectPassword
        WebError = ExceptionError
        WebServiceFailed = ExceptionError
        PasswordExpired = 5
    End Enum

    ''' <summary>
    ''' Indica los permisos definidos para los modulos de esta aplicacion
    ''' </summary>
    Public Enum ModulePermission
        View = 0
        Add = 1
        Delete = 2
        Modify = 3
        Print = 4
        None = View
        Accesar = View
        CanView = View
        Read = View
        AddNew = Add
        Update = Modify
    End Enum

    ''' <summary>
    ''' Administración de Centros Operativos -> Centro Comercial
    ''' Administracion de Centros Operativos -> Centro de Servicio
    ''' </summary>
    ''' <remarks>
    ''' TTR 3 Centro comercial
    ''' TTR 4 Centro de servicio
    ''' </remarks>
    Public Enum StoreType As Byte
        Tienda
        Mayoreo
        ''' <summary>
        ''' Value 2 is skipped. CentroServicio follows this one and so becomes 4.
        ''' </summary>
        CentroComercial = 3
        CentroServicio
    End Enum

    Public Enum PosType
        Sucursal
        Franquicia
        Branch = Sucursal
        Corporativo = Sucursal
        Mueble = Sucursal
        Cliente = Franquicia
        Evrara = 2
        MiniPu
        PistolAllLocalCash
    End Enum

    ''' <summary>
    ''' TipoFormaPago donde los dos primeros son para bancomer en  donde se pide la referncia
    ''' ya que al hacer un cargo en Bancomer el sistema de Bancomer da una.
    ''' </summary>
    Public Enum TipoFormaPago
        ''' <summary>
        ''' Numbering starts at 1, so the default value 0 of a new variable is not a named member.
        ''' </summary>
        Referencia = 1
        SinReferencia = 2
        Devolucion = 3
        TarjetaIntegrada = 4
        TarjetaNoIntegrada = 5
        Redencion = 6
        ChequePersonal = Referencia
        Transferencia = Referencia
        NotaCredito = Devolucion
        TarjetaDeCredito = TarjetaIntegrada
        Tarjeta_de_credito = TarjetaIntegrada
        Pinpad = TarjetaIntegrada
        Donativo = Redencion

    End Enum

    Public Enum TipoOperacion
        ''' <summary>
        ''' Numbering starts at 1, and 0 is not a member.
        ''' </summary>
        Cancelacion = 1
        Reimpresion = 2
        AutorizacionFlete = 3
        AutorizacionMovimiento = 4
        AutorizacionPermiso = 5
        CancelacionPermiso = 6
        Canelacion = Cancelacion
        CancelaTransaccion = Cancelacion
        Impresion = Reimpresion
        Flete = AutorizacionFlete
        AUTORIZAR = AutorizacionPermiso
        CANCELAR = CancelacionPermiso
        Otro = 7
        Venta_DescuentoLinea = 8
    End Enum

    Public Enum TipoIntegracion
        NoIntegrado = 0
        ''' <summary>
        ''' Follows NoIntegrado, so Bancomer is 1 and Verifone 2.
        ''' </summary>
        Bancomer
        Verifone
        FirstData = 3

    End Enum

    Public Enum ListaPrecios
        PrecioLista
        Precio3
        ''' <summary>
        ''' Precio5 is declared before Precio4, so Precio5 is 2 and Precio4 is 3.
        ''' </summary>
        Precio5
        Precio4
        PrecioFrontera

    End Enum

    Public Enum FormatoImpresion
        Paralelo
        Laser

    End Enum

    Public Enum TipoReporteInventario
        Auditor = 1
        PersonalTienda = 2

    End Enum

    Public Enum ProcessResult
        Correcto
        Incorrecto
        GeneroMovimiento
        Exito = Correcto
        OK = Correcto
        Fail = Incorrecto
        Failed = Incorrecto
        Cancelado = 3
        CANCELED = Cancelado
        ''' <summary>
        ''' The post generated another movement, which DataForm opens (GetFromOrigen).
        ''' </summary>
        ErrorDeOrigenDeDatos = GeneroMovimiento
        Information = 5
    End Enum

    Public Enum OperationMode
        Local
        Remoto
        LocalMode = Local
        Standalone = Local
        RemoteMode = Remoto
        Web = Remoto
        WebService = Remoto
    End Enum

    Public Enum SearchModes
        Filtered
        Incremental
    End Enum

End Namespace
