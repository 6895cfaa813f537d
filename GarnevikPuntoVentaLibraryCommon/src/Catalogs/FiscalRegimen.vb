' Loads the fiscal regime catalog from the stored procedure POSSPFiscalRegimenGet into a DataSet
' table and marks its FiscalRegimen column as that table's primary key. The function overload
' creates an empty DataSet, fills it through the Sub overload, and returns it after passing it
' through Utility.UnspecifyDataSet. The shared properties expose the column and table names so
' callers can bind to or look up rows without repeating the literals.
Option Explicit On
Option Strict On

'-------------------------------------------------------------------------------------------------
' Summary:  
'  * Data Object class to use database access
'-------------------------------------------------------------------------------------------------

Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common
Imports Microsoft.VisualBasic
Imports Microsoft.Practices.EnterpriseLibrary.Data

Imports Garnevik.PuntoVenta.Library.Common.Utilities

Namespace Catalogs

    Public Class FiscalRegimen
#Region "Declarations"
        ''' <summary>
        ''' The value member and the primary key are the same column, so a value taken from a bound
        ''' control can be used directly as the key for a row lookup.
        ''' </summary>
        Private Const cValueMember As String = "FiscalRegimen"
        Private Const cDisplayMember As String = "Descripcion"
        Private Const cTableName As String = "FiscalRegimen"
        Private Const cPrimaryKey As String = "FiscalRegimen"
#End Region
        Public Shared ReadOnly Property DisplayMember() As String
            Get
                Return cDisplayMember
            End Get
        End Property

        Public Shared ReadOnly Property ValueMember() As String
            Get
                Return cValueMember
            End Get
        End Property

        Public Shared ReadOnly Property TableName() As String
            Get
                Return cTableName
            End Get
        End Property

        Public Shared ReadOnly Property PrimaryKeyName() As String
            Get
                Return cPrimaryKey
            End Get
        End Property

        '---------------------------------------------------------------------------------------------
        ' Summary: Method to retrieve the catalog records
        '---------------------------------------------------------------------------------------------
        Public Overloads Shared Function GetTableDataSet(Optional criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True) As DataSet
            Dim ds As New DataSet()
            ' The Sub overload receives the same table name and key flag, so a caller-supplied
            ' tableName names the table both here and in the returned DataSet.
            GetTableDataSet(ds, criteria, tableName, blnPrimaryKey)
            Return CType(Utility.UnspecifyDataSet(ds), DataSet)
        End Function
        Public Overloads Shared Sub GetTableDataSet(ByRef ds As DataSet, Optional criteria As String = "", Optional ByVal tableName As String = cTableName, Optional ByVal blnPrimaryKey As Boolean = True)
            Dim db As Database = New DatabaseProviderFactory().CreateDefault()
            Dim cmd As DbCommand = db.GetStoredProcCommand("POSSPFiscalRegimenGet")
            db.LoadDataSet(cmd, ds, tableName)
            ' A caller can reuse the same DataSet across calls, so the constraint is added only
            ' when its name is absent, because adding a second constraint named pkFiscalRegimen
            ' would throw. The True argument makes it the primary key, and that fails if the
            ' loaded rows hold duplicate or null values in the FiscalRegimen column.
            If (blnPrimaryKey AndAlso (Not ds.Tables(tableName).Constraints.Contains("pkFiscalRegimen"))) Then ds.Tables(tableName).Constraints.Add("pkFiscalRegimen", ds.Tables(tableName).Columns(cPrimaryKey), True)
        End Sub

    End Class

End Namespace
