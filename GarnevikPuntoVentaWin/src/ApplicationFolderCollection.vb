''' <summary>
''' Typed list of child folders built on CollectionBase. Add appends a folder, and the three
''' indexers fetch one by position, by case-insensitive folder name, or by exact runtime type. The
''' name and type lookups return the first match, or Nothing when none matches.
''' </summary>
Public Class ApplicationFolderCollection
    Inherits System.Collections.CollectionBase
    Public Sub Add(ByVal folder As ApplicationFolder)
        Me.List.Add(folder)
    End Sub

    Default Overloads Public ReadOnly Property Item(ByVal index As Integer) As ApplicationFolder
        Get
            Return CType(List(index), ApplicationFolder)
        End Get
    End Property

    Default Overloads Public ReadOnly Property Item(ByVal folderName As String) As ApplicationFolder
        Get
            For Each fld As ApplicationFolder In List
                If String.Compare(fld.FolderName, folderName, True) = 0 Then Return fld
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Uses exact type equality, so an instance of a subclass of folderType is not matched.
    ''' </summary>
    Default Overloads Public ReadOnly Property Item(ByVal folderType As Type) As ApplicationFolder
        Get
            For Each fld As ApplicationFolder In List
                If fld.GetType.Equals(folderType) Then Return fld
            Next
            Return Nothing
        End Get
    End Property
End Class
