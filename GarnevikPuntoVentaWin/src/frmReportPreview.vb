' Shows a Crystal Reports document in a modal window whose ribbon commands drive paging, zoom, the
' group tree, export, text search, printing and closing. A caller sets ReportDocument and
' optionally Caption, then calls ShowDialog with an application name for the ribbon. On load the
' form registers itself with the main form's visual style manager.
Imports Base = Garnevik.PuntoVenta.Library
Imports ControlApp = Garnevik.PuntoVenta.Win.ControlApp

Public NotInheritable Class frmReportPreview
    Inherits System.Windows.Forms.Form

#Region " Event Handling "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ControlApp.MainForm.VisualStyleManager1.AddControl(Me, True)
    End Sub

#End Region

    Friend Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public Overloads Sub ShowDialog( _
      ByVal appName As String)
        Me.ribbon1.ApplicationName = appName
        Me.ShowInTaskbar = True

        ' This call blocks until the form closes, so Update runs only after the dialog has been
        ' dismissed.
        MyBase.ShowDialog()
        Me.Update()
    End Sub

    Private Sub ribbon1_CommandClick( _
      ByVal sender As System.Object, _
      ByVal e As Janus.Windows.Ribbon.CommandEventArgs) _
      Handles ribbon1.CommandClick

        Select Case e.Command.Key
            Case "rcmdPreviousPage"
                Me.crViewer.ShowPreviousPage()

            Case "rcmdNextPage"
                Me.crViewer.ShowNextPage()

            Case "rcmdActualSize"
                ' The two zoom commands act as exclusive toggles: choosing either one unchecks the
                ' other.
                Me.rcmdOnePage.Checked = False
                Me.crViewer.Zoom(100)

            Case "rcmdOnePage"
                Me.rcmdActualSize.Checked = False
                ' In the Crystal viewer, 2 means fit the whole page rather than a percentage,
                ' while 100 above is actual size.
                Me.crViewer.Zoom(2)

            Case Me.rcmdGroupTree.Key
                Me.crViewer.ShowGroupTree()

            Case Me.rcmdExport.Key
                Me.crViewer.ExportReport()

            Case Me.rcmdTextSearch.Key
                'busqueda de texto
                Me.crViewer.SearchForText( _
                  InputBox( _
                    ControlApp.ControlApplication.AppResources.GetString("SearchText"), _
                    ControlApp.ControlApplication.AppResources.GetString("Preview")))

            Case "rcmdPrint"
                Me.crViewer.PrintReport()
                ' Printing also closes the preview, whereas export and search leave it open.
                Me.Close()

            Case "rcmdClose"
                Me.Close()
        End Select
    End Sub


    Public WriteOnly Property ReportDocument() As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Set(ByVal Value As CrystalDecisions.CrystalReports.Engine.ReportDocument)
            Me.crViewer.ReportSource = Value
        End Set
    End Property


    Private mReportDocument As CrystalDecisions.CrystalReports.Engine.ReportDocument


    Public Property Caption() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            ' The getter returns the whole prefixed text, so "Sales" reads back as the localized
            ' viewer title plus " - Sales".
            MyBase.Text = ControlApp.ControlApplication.AppResources.GetString("ReportViewer") & " - " & Value
        End Set
    End Property
End Class
