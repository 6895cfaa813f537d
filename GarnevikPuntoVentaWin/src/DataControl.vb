' Base user control for data-bound editing panels, holding a DataSet, a data member name and the
' edit mode, with overridable hooks such as SetBinding, ValidateData, SaveData and Print that
' subclasses fill in. DataSet and DataMember must be set before AddBinding, CurrencyManager or
' DataRowView are used, because all of them build their paths from those two values. DeleteRow
' ties the pieces together: it switches to Delete mode, removes a row through the currency
' manager, then hands off to SaveData.
Imports System.Windows.Forms
Imports System.Drawing
Imports Garnevik.PuntoVenta.Library.Common
Imports Garnevik.PuntoVenta.Library.Common.BusinessEntities
Imports Garnevik.PuntoVenta.Library
Public Class DataControl

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
    End Sub

#End Region

#Region " Variables "

    Private mEditMode As DataFormEditMode
    Private mPrimaryKey As String
    Private mDataSet As DataSet
    ''' <summary>
    ''' Protected so subclasses can set it, while outside callers only read it through HasToPrint.
    ''' </summary>
    Protected mHasToPrint As Boolean = False
    Protected Loading As Boolean = False
    Private mDataMember As String
    Private mIsProcessing As Boolean = False
    Private mAllowEdit As Boolean = True
    Private mUseTabBackground As Boolean

#End Region

#Region " Properties "

    Public Property DataMember() As String
        Get

            Return mDataMember
        End Get
        Set(ByVal Value As String)

            mDataMember = Value
        End Set
    End Property

    Friend ReadOnly Property CurrencyManager() As CurrencyManager
        Get
            ' Bindings made by AddBinding use paths like "Orders.Total", which share the binding
            ' manager for "Orders", so moving this manager's position changes the row those
            ' controls show.
            Return CType(BindingContext(Me.DataSet, mDataMember), CurrencyManager)
        End Get
    End Property

    Friend ReadOnly Property DataRowView() As DataRowView
        Get
            ' Current throws when the bound list has no rows, so callers should check the count
            ' first.
            Dim ob As Object = CurrencyManager.Current
            If TypeOf (ob) Is DataRowView Then
                Return DirectCast(ob, DataRowView)
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Overridable Sub SetDataSource(ByVal PrimaryKey As String)

    End Sub

    Public Property DataSet() As DataSet
        Get
            Return mDataSet
        End Get
        Set(ByVal Value As DataSet)
            mDataSet = Value
        End Set
    End Property

    Public Property PrimaryKey() As String
        Get
            Return mPrimaryKey
        End Get
        Set(ByVal Value As String)
            mPrimaryKey = Value
        End Set
    End Property

    Public Property EditMode() As DataFormEditMode
        Get
            Return mEditMode
        End Get
        Set(ByVal Value As DataFormEditMode)
            mEditMode = Value
        End Set
    End Property

    Public Property IsProcessing() As Boolean
        Get
            Return mIsProcessing
        End Get
        Set(ByVal Value As Boolean)
            mIsProcessing = Value
        End Set
    End Property

    Public Overridable ReadOnly Property PreferredSize() As System.Drawing.Size
        Get
            Return Me.Size
        End Get
    End Property

#End Region

#Region " Functions "

    Public ReadOnly Property HasToPrint() As Boolean
        Get
            Return mHasToPrint
        End Get
    End Property

    Public Overridable ReadOnly Property FullSize() As Size
        Get
            Return Me.Size
        End Get
    End Property

    Public Property AllowEdit() As Boolean
        Get
            Return mAllowEdit
        End Get
        Set(ByVal Value As Boolean)
            ' The hook runs only on a real change, so assigning the same value again does nothing.
            If mAllowEdit <> Value Then
                mAllowEdit = Value
                OnAllowEditChanged()
            End If
        End Set
    End Property

    Protected Overridable Sub OnAllowEditChanged()
    End Sub

    Protected Overridable Sub LoadCombos()

    End Sub

    Public Overridable Sub SetBinding()

    End Sub

    ''' <summary>
    ''' Default passes validation, so a subclass that doesn't override it never blocks a save.
    ''' </summary>
    Public Overridable Function ValidateData() As Boolean
        Return True
    End Function

    Public Overridable Function SaveData() As Boolean

        Return True

    End Function

    ''' <summary>
    ''' Without an override, this returns the default value of ProcessResult.
    ''' </summary>
    Public Overridable Function ProcessData() As Utilities.ProcessResult

    End Function

    Public Overridable Function DeleteRow(ByRef strMessage As String) As Boolean
        Try
            ' Set before saving so an overriding SaveData can tell a delete from an add or edit.
            EditMode = DataFormEditMode.Delete
            ' Removes the item at list index 0, not necessarily the current position.
            CurrencyManager.RemoveAt(0)
            Return SaveData()
        Catch Ex As Exception
            strMessage = Ex.Message
            Return False
        End Try
    End Function

    Public Property UseTabBackground() As Boolean
        Get
            Return mUseTabBackground
        End Get
        Set(ByVal Value As Boolean)
            If mUseTabBackground <> Value Then
                mUseTabBackground = Value
                OnUseTabBackgroundChanged()
            End If
        End Set
    End Property

    Protected Overridable Sub OnUseTabBackgroundChanged()
    End Sub

    Public Overridable Sub Print(Optional ByVal PrintMode As PrintModeEnum = PrintModeEnum.Preview, Optional ByVal AutomaticPrinting As Boolean = False)
    End Sub

    Protected Sub AddBinding(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String, Optional ByVal formatString As String = "")
        ' Clearing first lets SetBinding run more than once, since adding a second binding for the
        ' same property would throw.
        control.DataBindings.Clear()
        If mDataSet Is Nothing Then
            control.Enabled = False
            Return
        End If
        ' For example, with mDataMember "Orders", dataMember "Total" and formatString "N2", this
        ' binds to "Orders.Total" with formatting on. OnPropertyChanged writes every edit straight
        ' to the row instead of waiting for validation.
        control.DataBindings.Add(propertyName, mDataSet, mDataMember & "." & dataMember, CBool(IIf(formatString = String.Empty, False, True)), System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged)
        If formatString <> String.Empty Then
            ' This Add overload can't take a format string, so it is set on the binding
            ' afterwards.
            control.DataBindings(propertyName).FormatString = formatString
        End If
    End Sub

    Protected Sub AddBinding(ByVal control As System.Windows.Forms.Control, ByVal b As System.Windows.Forms.Binding)
        ' Replaces every existing binding on the control with b alone, without checking whether a
        ' DataSet is set.
        control.DataBindings.Clear()
        control.DataBindings.Add(b)
    End Sub

    Public Overridable Function GetFromOrigen() As String
        Return String.Empty
    End Function

#End Region

End Class
