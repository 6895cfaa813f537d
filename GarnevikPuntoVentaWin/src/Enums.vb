''' <summary>
''' The kind of content control a folder view shows; ApplicationFolder.GetTypeOfView maps each one
''' to a control type, and ConfigDataSet.FolderViews stores it as an integer.
''' </summary>
Public Enum ContentViewType
    DashBoard
    GridView
    GridView2
    ScheduleView
    TimelineView
End Enum

''' <summary>
''' What a DataForm and its DataControl are doing with the record.
''' </summary>
Public Enum DataFormEditMode
    AddNew
    Edit
    Edition = Edit
    Delete
End Enum

''' <summary>
''' Features a folder offers; tested with ApplicationFolder.Supports.
''' </summary>
<Flags()> _
Public Enum FolderFeatures
    None = 0
    NewItem = 1
    MultipleViews = 2
    ReadingPane = 4
End Enum

''' <summary>
''' When a folder releases its content control: Always keeps it loaded between visits.
''' </summary>
Public Enum FolderLoadMode
    Always
    CurrentFolder
    Never
End Enum

''' <summary>
''' Where the preview of the current item is shown; ConfigDataSet.FolderViews stores it as an integer.
''' </summary>
Public Enum ReadingPaneLocation
    Off
    Right
    Bottom
End Enum

Public Enum PrintModeEnum
    Preview
    ToPrinter
End Enum

''' <summary>
''' The document frmOpcionesProcesar chooses to generate from a sale.
''' </summary>
Public Enum GenerarResult
    Cancelar
    Nota
    Factura
    FacturaElectronica
End Enum

Public Enum LealtadFormMode
    Alta
    Renovacion
End Enum

''' <summary>
''' Whether a search form reads this branch's records or the central ones.
''' </summary>
Public Enum SearchLocationEnum
    Local
    Remote
End Enum

Public Enum TipoOperacionPinPad
    Venta
    Devolucion
End Enum

''' <summary>
''' The charts ChartInitializer styles, by the report id (clv_reporte) that frmReportWizard passes.
''' </summary>
Public Enum ChartType As Long
    TicketsXHora
    TransitosXMes
End Enum

Namespace Comun

    ''' <summary>
    ''' Which warehouse of a stock movement a search fills.
    ''' </summary>
    Public Enum TipoAlmacenEnum
        Origen
        Destino
    End Enum

End Namespace
