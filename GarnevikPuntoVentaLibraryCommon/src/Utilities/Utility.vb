Imports System.Data.SqlClient

Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json

Imports System.Runtime.Serialization
Imports System.Collections.Generic

Namespace Utilities
Public Class OpcionesAfectar

    Public GeneraCFD As Boolean = False
    Public Accion As String = ""
    Public Base As String = ""
    Public HasToPrint As Boolean = False
    Public OtorgaPuntos As Boolean = False
    Public GeneraMovimiento As Boolean = False
    Public GeneraMov As String = ""

End Class

''' <summary>
''' Value is typed Object, so only types the DataContract serializer knows survive the trip between
''' client and server.
''' </summary>
<System.Serializable()> <System.Runtime.Serialization.DataContract()> _
Public Class MyDbParameter
    <System.Runtime.Serialization.DataMember()> Public param_name As String
    <System.Runtime.Serialization.DataMember()> Public type As System.Data.DbType
    <System.Runtime.Serialization.DataMember()> Public value As Object
End Class

<System.Serializable()> <System.Runtime.Serialization.DataContract()> _
Public Class ReportInfo
    <System.Runtime.Serialization.DataMember()> Public sp_name As String
    <System.Runtime.Serialization.DataMember()> Public tablename As String
    <System.Runtime.Serialization.DataMember()> Public params As List(Of MyDbParameter)


End Class


''' <summary>
''' Contains common infrastructure functionality
''' </summary>
Public Class Utility

    ''' <summary>
    ''' Any failure returns False instead of throwing, so callers learn only success or failure.
    ''' MailFrom is only the display name. The sender address is fixed.
    ''' </summary>
    Public Shared Function SendEmail(ByVal MailTo As String, ByVal MailName As String, ByVal body As String, ByVal subject As String, Optional ByVal MailCC As String = "", Optional ByVal MailFrom As String = "GARNEVIK Notification Address") As Boolean
        Dim MySMTPMailClient As System.Net.Mail.SmtpClient = Nothing
        Dim oMsg As New System.Net.Mail.MailMessage

        Try

            With oMsg
                .From = New System.Net.Mail.MailAddress("notifications@pos-mailer.example", MailFrom)
                .To.Add(New System.Net.Mail.MailAddress(MailTo, MailName))
                ' An empty string means no copy. MailCC must hold one address, because a list
                ' fails parsing and the call returns False.
                If MailCC <> "" Then .CC.Add(New System.Net.Mail.MailAddress(MailCC))
                .Subject = subject
                .Body = body
                .IsBodyHtml = True
            End With

            'Initialize SMTP Client
            MySMTPMailClient = New System.Net.Mail.SmtpClient

            'Send mail
            MySMTPMailClient.Send(oMsg)
            Return True

        Catch ex As Exception
            Return False
        Finally
            oMsg.Dispose()
            If MySMTPMailClient IsNot Nothing Then MySMTPMailClient.Dispose()

        End Try
    End Function

    ''' <summary>
    ''' There is no exception handling here, so database errors reach the caller. The table name
    ''' matches Constants.CodigosPostalesTableName.
    ''' </summary>
    Public Shared Function GetCodigoPostal(ByVal CodigoPostal As String) As DataSet

        Dim db As Microsoft.Practices.EnterpriseLibrary.Data.Database = _
            Microsoft.Practices.EnterpriseLibrary.Data.DatabaseFactory.CreateDatabase()
        Dim commandWrapper As System.Data.Common.DbCommand = db.GetStoredProcCommand("POSSPCodigoPostalGet")

        'Set Input parameter
        db.AddInParameter(commandWrapper, "@CodigoPostal", DbType.String, CodigoPostal)

        Dim ds As New DataSet
        db.LoadDataSet(commandWrapper, ds, "CodigoPostal")

        Return CType(UnspecifyDataSet(ds), DataSet)
    End Function

    ''' <summary>
    ''' Changes the given DataSet and returns the same instance typed as Object, so callers cast.
    ''' Unspecified values are sent without an offset, so 10:00 stays 10:00 on a machine in another
    ''' zone. This works on filled tables because loaded columns default to UnspecifiedLocal, the
    ''' one mode that may switch to Unspecified once rows exist.
    ''' </summary>
    Public Shared Function UnspecifyDataSet(ByRef ds As DataSet)
        'This method helps to eliminate timezone issues transmitting a dataset between client and server
        Dim dt As DataTable
        For Each dt In ds.Tables
            Dim dc As DataColumn
            For Each dc In dt.Columns
                Select Case dc.DataType
                    Case GetType(System.DateTime), GetType(DateTime)
                        dc.DateTimeMode = DataSetDateTime.Unspecified
                End Select
            Next
        Next
        Return ds
    End Function
End Class

''' <summary>
''' Arguments are Object, so the comparisons below are late-bound and resolved at run time by the
''' value's actual type.
''' </summary>
Public Class SqlValidators

    ''' <summary>
    ''' Returns a 0 if expr is DBNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doZeroIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return 0
        Return expr
    End Function

    ''' <summary>
    ''' Returns a 1 if expr is DBNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doOneIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return 1
        Return expr
    End Function

    ''' <summary>
    ''' Returns a -1 if expr is DBNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doNegativeIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return -1
        Return expr
    End Function

    ''' <summary>
    ''' Returns a DBNull.Value if expr is zero, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfZero(ByVal expr As Object) As Object
        ' Unlike the functions below, this one does not test for DBNull before comparing.
        If expr = 0 Then Return DBNull.Value
        Return expr
    End Function

    ''' <summary>
    ''' Returns a DBNull.Value if expr is less than or equal to zero, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfLessOrEqualZero(ByVal expr As Object) As Object
        ' OrElse keeps DBNull away from the comparison. For example, -3 and 0 give DBNull, and 5
        ' is returned unchanged.
        If IsDBNull(expr) OrElse expr <= 0 Then Return DBNull.Value
        Return expr
    End Function


    ''' <summary>
    ''' Returns a DBNull.Value if expr is negative, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfNegative(ByVal expr As Object) As Object
        ' Only values of -1 or lower become DBNull. For example, -0.5 and 0 are returned
        ' unchanged.
        If IsDBNull(expr) OrElse expr <= -1 Then Return DBNull.Value
        Return expr
    End Function

    ''' <summary>
    ''' Returns a True if expr is DbNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doTrueIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return True
        Return expr
    End Function

    ''' <summary>
    ''' Returns a False if expr is DbNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doFalseIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return False
        Return expr
    End Function

    ''' <summary>
    ''' Returns a DBNull.Value if expr is False, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfFalse(ByVal expr As Object) As Object
        ' Both False and DBNull become DBNull, so only True is ever stored.
        If IsDBNull(expr) OrElse expr = False Then Return DBNull.Value
        Return expr
    End Function

    ''' <summary>
    ''' Returns a string.empty if expr is DbNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doZeroStringIfDBNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return String.Empty
        Return expr
    End Function

    ''' <summary>
    ''' Returns a DBNull.Value if expr is String.Empty, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfZeroString(ByVal expr As Object) As Object
        ' Only an exactly empty string becomes DBNull. A string of spaces is kept.
        If IsDBNull(expr) OrElse expr = String.Empty Then Return DBNull.Value
        Return expr
    End Function

    ''' <summary>
    ''' Returns a Date no date value
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetNoDate() As Date
        ' Nothing for a Date is the default date, the value that IsNoDate and the NoDate helpers
        ' test against.
        Return Nothing
    End Function

    ''' <summary>
    ''' Determines if expr is equal to no date value
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function IsNoDate(ByVal expr As Object) As Boolean
        ' Compares text in the current culture, so a string that prints like the default date also
        ' matches. Nothing throws NullReferenceException.
        Return expr.ToString = New Date().ToString
    End Function


    ''' <summary>
    ''' Returns DateTime.Now if expr is DbNull, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doNowIfDbNull(ByVal expr As Object) As Object
        ' The value is the local clock at conversion time, not when the row was written.
        If IsDBNull(expr) Then Return DateTime.Now
        Return expr
    End Function

    Public Shared Function doNowIfNoDate(ByVal expr As Object) As Object
        If expr.ToString = New Date().ToString Then Return DateTime.Now
        Return expr
    End Function

    ''' <summary>
    ''' Returns nodate if expr is DbNull, returns expr otherwise
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doNoDateIfDBNull(ByVal expr As Object) As DateTime
        ' Nothing becomes the default date, the same no-date value. Non-date input makes CType
        ' throw.
        If IsDBNull(expr) Then Return Nothing
        Return CType(expr, DateTime)
    End Function

    ''' <summary>
    ''' Returns a DBNull.Value if expr is nodate, otherwise returns expr
    ''' </summary>
    ''' <param name="expr"></param>
    ''' <returns></returns>
    Public Shared Function doDBNullIfNoDate(ByVal expr As Object) As Object
        If IsDBNull(expr) OrElse expr.ToString = New Date().ToString Then Return DBNull.Value
        Return expr
    End Function

    ''' <summary>
    ''' This function and DoNothingIfDbNull are inverses, mapping between Nothing in memory and
    ''' DBNull in the database.
    ''' </summary>
    Public Shared Function DoDbNullIfNothing(ByVal expr As Object) As Object
        If IsNothing(expr) Then Return DBNull.Value
        Return expr
    End Function

    Public Shared Function DoNothingIfDbNull(ByVal expr As Object) As Object
        If IsDBNull(expr) Then Return Nothing
        Return expr
    End Function

End Class

End Namespace
