''' <summary>
''' Typed list of views; Contains matches by reference because FolderView does not override Equals.
''' </summary>
Public Class FolderViewCollection
    Inherits System.Collections.CollectionBase
    Public Sub Add(ByVal view As FolderView)
        Me.List.Add(view)
    End Sub

    Default Overloads Public ReadOnly Property Item(ByVal index As Integer) As FolderView
        Get
            Return CType(List(index), FolderView)
        End Get
    End Property

    Public Function Contains(ByVal view As FolderView) As Boolean
        Return List.Contains(view)
    End Function
End Class
