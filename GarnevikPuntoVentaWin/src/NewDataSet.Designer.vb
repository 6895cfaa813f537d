Public Class NewDataSet
    Public Class AsistenciasDetalleDataTable
    End Class

    Public Class DetalleVentaDataTable
    End Class
End Class

Friend Class FormatoVacaciones
    Public Class FormatoVacacionesDataTable
    End Class
End Class

Friend Class InventarioCiclico
    Public Class InventariosCiclicoDataTable
    End Class
End Class

Friend Class PersonalVacaciones
    Public Class PersonalVacacionesDataTable
    End Class
End Class
