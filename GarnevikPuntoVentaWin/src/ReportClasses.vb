' The strongly typed reports that the Cached* report sources (and cesar.vb) create. Their .rpt
' layouts are not in the project, so each class names its report and holds no sections.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' Each class is a Crystal Reports ReportClass subclass that identifies one report layout by name
''' and adds nothing else. Three overridden properties return fixed strings or True, and their
''' setters discard whatever is assigned. In every class, the class name, ResourceName without its
''' .rpt extension, and the last part of FullResourceName are the same text. The classes share no
''' state, and none needs its members called in any order.
''' </summary>
Public Class crAsistenciasDetalleen
    Inherits ReportClass

    ''' <summary>
    ''' ResourceName is the bare file name with no namespace. Its setter is empty, so an assignment
    ''' is silently dropped and the next read still returns this constant.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "crAsistenciasDetalleen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' This getter returns True on every read, and an assignment is discarded the same way as for
    ''' the names.
    ''' </summary>
    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' FullResourceName is the fixed prefix Garnevik.PuntoVenta.Win. followed by ResourceName. For
    ''' example, crAsistenciasDetalleen.rpt becomes
    ''' Garnevik.PuntoVenta.Win.crAsistenciasDetalleen.rpt. Renaming a report means changing both
    ''' getters, or the two names stop agreeing.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crAsistenciasDetalleen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crAsistenciasHorasExtra
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crAsistenciasHorasExtra.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The same rule applies here: the prefix plus crAsistenciasHorasExtra.rpt, character
            ' for character.
            Return "Garnevik.PuntoVenta.Win.crAsistenciasHorasExtra.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crAsociadosen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crAsociadosen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crAsociadosen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crCancelacionesen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crCancelacionesen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crCancelacionesen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crClientesSucursalen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crClientesSucursalen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crClientesSucursalen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crClientesVIPInactivosen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crClientesVIPInactivosen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crClientesVIPInactivosen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crConsumoen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crConsumoen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' Another worked case is crConsumoen.rpt with the prefix added. A typo in either
            ' string goes unnoticed by the compiler, because both are plain literals.
            Return "Garnevik.PuntoVenta.Win.crConsumoen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crCorteCajaen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crCorteCajaen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crCorteCajaen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crCorteCajaXAlmacenen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crCorteCajaXAlmacenen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crCorteCajaXAlmacenen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crCorteMensualen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crCorteMensualen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crCorteMensualen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crEstatusMetaen
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crEstatusMetaen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crEstatusMetaen.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crExistenciasOM
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crExistenciasOM.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            ' The prefix and file-name rule holds for this class too, even though its name does
            ' not end in en.
            Return "Garnevik.PuntoVenta.Win.crExistenciasOM.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crFormatoCotizacion
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crFormatoCotizacion.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crFormatoCotizacion.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crFormatoInventario
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crFormatoInventario.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crFormatoInventario.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crFormatoVenta
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crFormatoVenta.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crFormatoVenta.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crPagareTienda
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crPagareTienda.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crPagareTienda.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crVentaXDiaXSucursal
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crVentaXDiaXSucursal.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' The text after the prefix must stay identical to the ResourceName two getters above,
    ''' including the capital X letters.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crVentaXDiaXSucursal.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crVentasXAgentes
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crVentasXAgentes.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crVentasXAgentes.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class

Public Class crVentasXTickets
    Inherits ReportClass

    Public Overrides Property ResourceName() As String
        Get
            Return "crVentasXTickets.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property

    Public Overrides Property NewGenerator() As Boolean
        Get
            Return true
        End Get
        Set
            'Do nothing
        End Set
    End Property

    ''' <summary>
    ''' No field stands behind this value. The getter only returns a literal and the setter stores
    ''' nothing, so the name cannot be changed on an instance at run time.
    ''' </summary>
    Public Overrides Property FullResourceName() As String
        Get
            Return "Garnevik.PuntoVenta.Win.crVentasXTickets.rpt"
        End Get
        Set
            'Do nothing
        End Set
    End Property
End Class
