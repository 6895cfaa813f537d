''' <summary>
''' Base preview control that holds a DataSet and a numeric key. Subclasses override SetDataSource,
''' SetBinding and the size properties, which here do nothing or return the control's current Size.
''' </summary>
Public Class PreviewControl
  Private mPrimaryKey As Long
  Private mDataSet As DataSet

  Public Overridable Sub SetDataSource(ByVal PrimaryKey As Long)

  End Sub

  Public Property DataSource() As DataSet
    Get
      Return Me.mDataSet
    End Get
    Set(ByVal value As DataSet)
      Me.mDataSet = value
    End Set
  End Property

  Public Property PrimaryKey As Long
    Get
      Return Me.mPrimaryKey
    End Get
    Set(ByVal value As Long)
      Me.mPrimaryKey = value
    End Set
  End Property

  ''' <summary>
  ''' Until overridden, PreferredSize and FullSize both equal the current Size.
  ''' </summary>
  Public Overridable ReadOnly Property PreferredSize As Drawing.Size
    Get
      Return Me.Size
    End Get
  End Property

  Public Overridable ReadOnly Property FullSize As Drawing.Size
    Get
      Return Me.Size
    End Get
  End Property
  Public Overridable Sub SetBinding()

  End Sub

End Class
