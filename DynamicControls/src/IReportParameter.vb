Imports System.Windows.Forms

''' <summary>
''' One new instance is created per row on each rebuild, through a public parameterless constructor.
''' </summary>
Public Interface IReportParameter
    ''' <summary>
    ''' Interface for initializing an user control that will serve to retrieve each report parameter
    ''' </summary>
    ''' <param name="ctrl">The object to be initialized</param>
    ''' <param name="tag">Tag value to be used for initializing the control</param>
    Sub SetupControl(ByVal ctrl As Control, ByVal tag As String)
End Interface
