' Makes the partial Asociados proxy satisfy IAsociado.
Imports System.Data.SqlClient

Namespace proxy


    Partial Public Class Asociados

        Implements IAsociado

        ''' <summary>
        ''' GetAsociado is fulfilled by this GetRecord, which just forwards to the base class.
        ''' </summary>
        Public Overridable Shadows Function GetRecord(PrimaryKey As String) As DataSet Implements IAsociado.GetAsociado
            Return MyBase.GetRecord(PrimaryKey)
        End Function


    End Class

End Namespace
