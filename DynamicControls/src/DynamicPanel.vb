Imports System.Windows.Forms

''' <summary>
''' Panel que muestra controles que son generados dinámicamente.
''' </summary>
''' <remarks>La tabla de origen de datos debe tener las siguientes columnas:
''' - tipo_control: Tipo del control (Ej. System.Windows.Forms.TextBox)
''' - nombre_control: Nombre del control
''' - clase_inicializacion: Nombre de la clase que será usada para inicializar el control. Esta clase debe implementar la interface IReportParameter
''' - tag: valor para ser usado por la clase de inicialización
''' - label_control: Texto a ser asignado al label desplegado junto al control
''' - propiedad_retorno: Nombre de la propiedad a ser usada para obtener el valor ingresado o seleccionado en el control.
''' - clase_propiedad: Nombre de la clase que será usada para recuperar la propiedad. Esta clase debe implementar la intefaz IMultipleProperty. 
''' - nombre_parametro_sql: Nombre del parámetro SQL asociado
''' - tipo_parametro_sql: Tipo del parámetro SQL asociado. Leido como string y convertido a enumeración para su instanciación.
''' </remarks>
Public Class DynamicPanel
    ''' <summary>
    ''' Each setter only stores a column name, read again on every rebuild and every GetParameters
    ''' call.
    ''' </summary>
    Dim mParametersSource As DataTable
    Dim mControlTypeColumnName As String = "tipo_control"
    Dim mControlNameColumnName As String = "nombre_control"
    Dim mInitClassColumnName As String = "clase_inicializacion"
    Dim mTagColumnName As String = "tag"
    Dim mLabelTextColumnName As String = "label_control"
    Dim mReturnPropertyColumnName As String = "propiedad_retorno"
    Dim mSQLParameterNameColumnName As String = "nombre_parametro_sql"
    Dim mSQLParameterTypeColumnName As String = "tipo_parametro_sql"
    Dim mPropertyClassColumnName As String = "clase_propiedad"

    Sub New()
        InitializeComponent()
    End Sub


    ''' <summary>
    ''' Origen de datos para las propiedades de los Parámetros
    ''' </summary>
    WriteOnly Property ParametersSource() As DataTable
        Set(ByVal value As DataTable)
            mParametersSource = value
            ' Every assignment rebuilds all controls, so set the column-name properties before
            ' assigning the source.
            OnParametersSourceChange()
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el tipo de cada control <see cref="T:System.Windows.Forms.Control"/>
    ''' </summary>
    Property ControlTypeColumnName() As String
        Get
            Return mControlTypeColumnName
        End Get
        Set(ByVal Value As String)
            mControlTypeColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el nombre de cada control <see cref="P:System.Windows.Forms.Control.Name"/>
    ''' </summary>
    Property ControlNameColumnName() As String
        Get
            Return mControlNameColumnName
        End Get
        Set(ByVal Value As String)
            mControlNameColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el nombre de la clase a instanciar para inicializar el control.
    ''' La clase instanciada deberá implementar la interface <see cref="IReportParameter">IReportParameter</see>
    ''' </summary>
    Property InitClassColumnName() As String
        Get
            Return mInitClassColumnName
        End Get
        Set(ByVal Value As String)
            mInitClassColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene la propiedad tag a ser utilizado por la clase que inicializa el control
    ''' </summary>
    Property TagColumnName() As String
        Get
            Return mTagColumnName
        End Get
        Set(ByVal Value As String)
            mTagColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el texto para el label asociado al control instanciado
    ''' </summary>
    Property LabelTextColumnName() As String
        Get
            Return mLabelTextColumnName
        End Get
        Set(ByVal Value As String)
            mLabelTextColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene la propiedad del control a ser usada como valor del parámetro. Ej: Text para <see cref="T:System.Windows.Forms.TextBox"/>
    ''' </summary>
    ''' <remarks>Este valor será utilizado por recuperar el valor de la propiedad del control en el que el usuario puede ingresar texto</remarks>
    Property ReturnPropertyColumnName() As String
        Get
            Return mReturnPropertyColumnName
        End Get
        Set(ByVal Value As String)
            mReturnPropertyColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene Nombre del parámetro SQL
    ''' </summary>
    Property SQLParameterNameColumnName() As String
        Get
            Return mSQLParameterNameColumnName
        End Get
        Set(ByVal Value As String)
            mSQLParameterNameColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el tipo del parámetro SQL. Debe contener un valor válido dentro de la enumeración <see cref="T:System.Data.DbType"/> 
    ''' </summary>
    Property SQLParameterTypeColumnName() As String
        Get
            Return mSQLParameterTypeColumnName
        End Get
        Set(ByVal Value As String)
            mSQLParameterTypeColumnName = Value
        End Set
    End Property
    ''' <summary>
    ''' Nombre de la columna que contiene el nombre de la clase a instanciar para el formateo del valor a incluir en el valor del parámetro.
    ''' La clase instanciada deberá implementar la interface <see cref="IMultipleProperty">IMultipleProperty</see>
    ''' </summary>
    Property PropertyClassColumnName() As String
        Get
            Return mPropertyClassColumnName
        End Get
        Set(ByVal Value As String)
            mPropertyClassColumnName = Value
        End Set
    End Property

    Private Sub OnParametersSourceChange()
        For idx As Integer = TableControls.Controls.Count - 1 To 0 Step -1
            TableControls.Controls(idx).Dispose()
        Next
        TableControls.Controls.Clear()
        ' One row per parameter plus one more; five parameters give six rows.
        TableControls.RowCount = mParametersSource.Rows.Count + 1

        Dim i As Integer = 0
        Dim c As Control
        For Each dr As DataRow In mParametersSource.Rows
            ' Type and name cells are converted implicitly to String, so they must hold values.
            c = ControlBuilder.Create(dr.Item(mControlTypeColumnName), dr.Item(mControlNameColumnName))
            c.Dock = DockStyle.Fill
            ' The init class is optional; without it the control keeps its default setup.
            If Not IsDBNull(dr.Item(mInitClassColumnName)) Then
                Dim initClass As IReportParameter
                ' The created object must implement IReportParameter, and the tag cell must then
                ' hold a value for the String conversion.
                initClass = ObjectBuilder.Create(dr.Item(mInitClassColumnName))
                initClass.SetupControl(c, dr.Item(mTagColumnName))
            End If

            Dim l As New Label
            l.Text = dr.Item(mLabelTextColumnName)
            l.Dock = DockStyle.Fill
            l.TextAlign = ContentAlignment.MiddleCenter
            ' The label gets no explicit cell, so layout puts it in the first free cell; since
            ' each control claims column 1 of row i, labels end up in column 0 beside them.
            TableControls.Controls.Add(l)
            TableControls.Controls.Add(c, 1, i)
            i += 1
        Next

    End Sub

    ''' <summary>
    ''' Devuelve una colección de parámetros con los valores ingresados por el usuario
    ''' </summary>

    Function GetParameters() As List(Of MyDbParameter)
        ' The list follows the table's row order, not the on-screen order.
        Dim ret As New List(Of MyDbParameter)
        Dim t As Control
        Dim pValue As Object
        For Each dr As DataRow In mParametersSource.Rows
            ' Only direct children are searched and the first match is taken; a missing name makes
            ' the (0) index throw.
            t = TableControls.Controls.Find(dr.Item(mControlNameColumnName), False)(0)
            ' An unknown property or failing getter gives Nothing here, which later becomes
            ' DBNull.
            pValue = ControlBuilder.GetProperty(t, dr.Item(mReturnPropertyColumnName), Nothing)
            Dim parameter As New MyDbParameter
            parameter.param_name = dr.Item(mSQLParameterNameColumnName)
            ' parameter.type still holds its default value, used only to get DbType; the cell must
            ' name a DbType member, for example "String" or "Int32".
            parameter.type = [Enum].Parse(parameter.type.GetType, dr.Item(mSQLParameterTypeColumnName))
            If Not IsNothing(pValue) Then
                ' The formatter runs only when a value was read, and its String result replaces
                ' the raw value whatever DbType says.
                If Not IsDBNull(dr.Item(mPropertyClassColumnName)) Then
                    Dim m As IMultipleProperty
                    m = ObjectBuilder.Create(dr.Item(mPropertyClassColumnName))
                    parameter.value = m.RetrieveProperty(pValue, dr.Item(mTagColumnName))
                Else
                    parameter.value = pValue
                End If
            Else
                ' DBNull is the ADO.NET marker for SQL NULL.
                parameter.value = System.DBNull.Value
            End If
            ret.Add(parameter)
        Next

        Return ret
    End Function
End Class
