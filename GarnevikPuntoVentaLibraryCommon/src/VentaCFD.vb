' Builds and records an electronic invoice document for one sale ID by calling stored procedures
' through the Enterprise Library data block. Each helper opens the default database on its own,
' and none shares state with another. The XML text from GeneraXML, once loaded into an
' XmlDocument, and the XSL path from ObtenParametros feed GeneraCadenaOriginal. Its result, with
' the certificate number from ObtenParametros, is what InsertaCFD stores.
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Xml.Xsl
Imports System.IO
Imports System.Math
Imports System.Data.Common
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports System.Security.Cryptography

Public Class VentaCFD

    ''' <summary>
    ''' Runs the procedure for the sale ID and returns nothing, so any number it assigns is visible
    ''' only in the database.
    ''' </summary>
    Private Shared Sub AsignaConsecutivo(ByVal ID As Integer)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim command As DbCommand = db.GetStoredProcCommand("POSSPVentaCFDAsignaConsecutivo")

        db.AddInParameter(command, "@ID", DbType.Int32, ID)
        db.ExecuteNonQuery(command)
    End Sub

    Private Shared Function GeneraXML(ByVal ID As Integer) As String
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim command As DbCommand = db.GetStoredProcCommand("POSSPVentaCFDGenerarXML")
        db.AddInParameter(command, "@ID", DbType.Int32, ID)
        Using strXML As IDataReader = db.ExecuteReader(command)
            Dim XML As New StringBuilder

            ' Appends the first column of every row in every result set, in order, so XML split
            ' across several rows or result sets is joined back into one string; a reader with no
            ' rows yields an empty string.
            Do
                While strXML.Read
                    XML.Append(strXML(0))
                End While
            Loop While strXML.NextResult

            Return XML.ToString()
        End Using
    End Function

    Private Shared Function GeneraCadenaOriginal(ByVal strXML As XmlDocument, ByVal XSLPath As String) As String
        Dim xslCadena As New XslCompiledTransform
        Dim sw As New StringWriter

        ' Loads the stylesheet from the stored path on every call, so a change to the file takes
        ' effect on the next document.
        xslCadena.Load(XSLPath)
        xslCadena.Transform(strXML, Nothing, sw)

        Return sw.ToString()
    End Function

    ''' <summary>
    ''' All seven values are ByRef outputs and come from the first row of the "Certificado" table
    ''' only.
    ''' </summary>
    Private Shared Sub ObtenParametros(ByRef Key As String, ByRef Clave As String, ByRef DllPassword As String, _
                                ByRef noCertificado As String, ByRef Certificado As String, _
                                ByRef certificadoBase64 As String, ByRef XSLPath As String)

        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim command As DbCommand = db.GetStoredProcCommand("POSSPVentaCFDParametros")
        Dim ds As New DataSet
        db.LoadDataSet(command, ds, "Certificado")
        Dim tbl As DataTable = ds.Tables("Certificado")
        ' With no rows, Rows(0) throws; a DBNull in any column makes CStr throw.
        Key = CStr(tbl.Rows(0)("Llave"))
        Clave = CStr(tbl.Rows(0)("ContrasenaSello"))
        DllPassword = CStr(tbl.Rows(0)("DllPassword"))
        noCertificado = CStr(tbl.Rows(0)("noCertificado"))
        Certificado = CStr(tbl.Rows(0)("Certificado"))
        certificadoBase64 = CStr(tbl.Rows(0)("CertificadoBase64"))
        XSLPath = CStr(tbl.Rows(0)("XSL"))
        tbl = Nothing

    End Sub

    ''' <summary>
    ''' Passes every value unchanged to the procedure, which receives one row of values per call.
    ''' </summary>
    Private Shared Sub InsertaCFD(ByVal ID As Integer, ByVal Sello As String, ByVal CadenaOriginal As String, _
                                    ByVal Documento As String, ByVal noCertificado As String)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim command As DbCommand = db.GetStoredProcCommand("POSSPVentaCFDInsert")

        db.AddInParameter(command, "@ID", DbType.Int32, ID)
        db.AddInParameter(command, "@Sello", DbType.String, Sello)
        db.AddInParameter(command, "@CadenaOriginal", DbType.String, CadenaOriginal)
        db.AddInParameter(command, "@Documento", DbType.String, Documento)
        db.AddInParameter(command, "@noCertificado", DbType.String, noCertificado)

        db.ExecuteNonQuery(command)

    End Sub

    Private Shared Sub AlmacenaCFD(ByVal ID As Integer)
        Dim db As Database = DatabaseFactory.CreateDatabase()
        Dim command As DbCommand = db.GetStoredProcCommand("POSSPVentaCFDAlmacenar")

        db.AddInParameter(command, "@ID", DbType.Int32, ID)
        db.ExecuteNonQuery(command)
    End Sub

End Class
