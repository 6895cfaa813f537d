<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKardexInv
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim grdEmbarque_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKardexInv))
        Me.OfficeFormAdorner1 = New Janus.Windows.Ribbon.OfficeFormAdorner(Me.components)
        Me.uigInv = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblAlmacenNombre = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblAlmacen = New System.Windows.Forms.Label()
        Me.lblAlmacenDestinoNombre = New System.Windows.Forms.Label()
        Me.lblAlmacenDestino = New System.Windows.Forms.Label()
        Me.lblEstatus = New System.Windows.Forms.Label()
        Me.lblFechaEmision = New System.Windows.Forms.Label()
        Me.lblMovID = New System.Windows.Forms.Label()
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab()
        Me.tabEmbarque = New Janus.Windows.UI.Tab.UITabPage()
        Me.grdEmbarque = New Janus.Windows.GridEX.GridEX()
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uigInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uigInv.SuspendLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTab1.SuspendLayout()
        Me.tabEmbarque.SuspendLayout()
        CType(Me.grdEmbarque, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OfficeFormAdorner1
        '
        Me.OfficeFormAdorner1.Form = Me
        Me.OfficeFormAdorner1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.OfficeFormAdorner1.Office2007CustomColor = System.Drawing.Color.Empty
        '
        'uigInv
        '
        resources.ApplyResources(Me.uigInv, "uigInv")
        Me.uigInv.Controls.Add(Me.lblAlmacenNombre)
        Me.uigInv.Controls.Add(Me.Label3)
        Me.uigInv.Controls.Add(Me.Label2)
        Me.uigInv.Controls.Add(Me.Label1)
        Me.uigInv.Controls.Add(Me.lblAlmacen)
        Me.uigInv.Controls.Add(Me.lblAlmacenDestinoNombre)
        Me.uigInv.Controls.Add(Me.lblAlmacenDestino)
        Me.uigInv.Controls.Add(Me.lblEstatus)
        Me.uigInv.Controls.Add(Me.lblFechaEmision)
        Me.uigInv.Controls.Add(Me.lblMovID)
        Me.uigInv.FrameStyle = Janus.Windows.EditControls.FrameStyle.Rounded
        Me.uigInv.Name = "uigInv"
        Me.uigInv.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.uigInv.VisualStyle = Janus.Windows.UI.Dock.PanelVisualStyle.Office2010
        '
        'lblAlmacenNombre
        '
        resources.ApplyResources(Me.lblAlmacenNombre, "lblAlmacenNombre")
        Me.lblAlmacenNombre.Name = "lblAlmacenNombre"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'lblAlmacen
        '
        resources.ApplyResources(Me.lblAlmacen, "lblAlmacen")
        Me.lblAlmacen.Name = "lblAlmacen"
        '
        'lblAlmacenDestinoNombre
        '
        resources.ApplyResources(Me.lblAlmacenDestinoNombre, "lblAlmacenDestinoNombre")
        Me.lblAlmacenDestinoNombre.Name = "lblAlmacenDestinoNombre"
        '
        'lblAlmacenDestino
        '
        resources.ApplyResources(Me.lblAlmacenDestino, "lblAlmacenDestino")
        Me.lblAlmacenDestino.Name = "lblAlmacenDestino"
        '
        'lblEstatus
        '
        resources.ApplyResources(Me.lblEstatus, "lblEstatus")
        Me.lblEstatus.Name = "lblEstatus"
        '
        'lblFechaEmision
        '
        resources.ApplyResources(Me.lblFechaEmision, "lblFechaEmision")
        Me.lblFechaEmision.Name = "lblFechaEmision"
        '
        'lblMovID
        '
        resources.ApplyResources(Me.lblMovID, "lblMovID")
        Me.lblMovID.Name = "lblMovID"
        '
        'UiTab1
        '
        resources.ApplyResources(Me.UiTab1, "UiTab1")
        Me.UiTab1.Name = "UiTab1"
        Me.UiTab1.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.UiTab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.tabEmbarque})
        Me.UiTab1.VisualStyle = Janus.Windows.UI.Tab.TabVisualStyle.Office2007
        '
        'tabEmbarque
        '
        Me.tabEmbarque.Controls.Add(Me.grdEmbarque)
        Me.tabEmbarque.Key = "tabEmbarque"
        resources.ApplyResources(Me.tabEmbarque, "tabEmbarque")
        Me.tabEmbarque.Name = "tabEmbarque"
        Me.tabEmbarque.TabStop = True
        '
        'grdEmbarque
        '
        Me.grdEmbarque.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.grdEmbarque.BorderStyle = Janus.Windows.GridEX.BorderStyle.None
        resources.ApplyResources(Me.grdEmbarque, "grdEmbarque")
        Me.grdEmbarque.CardInnerSpacing = 5
        Me.grdEmbarque.CardViewGridlines = Janus.Windows.GridEX.CardViewGridlines.FieldsOnly
        Me.grdEmbarque.CardWidth = 300
        resources.ApplyResources(grdEmbarque_DesignTimeLayout, "grdEmbarque_DesignTimeLayout")
        Me.grdEmbarque.DesignTimeLayout = grdEmbarque_DesignTimeLayout
        Me.grdEmbarque.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdEmbarque.GroupByBoxVisible = False
        Me.grdEmbarque.GroupRowVisualStyle = Janus.Windows.GridEX.GroupRowVisualStyle.Outlook2003
        Me.grdEmbarque.HeaderFormatStyle.FontBold = Janus.Windows.GridEX.TriState.[True]
        Me.grdEmbarque.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.grdEmbarque.HideColumnsWhenGrouped = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEmbarque.Name = "grdEmbarque"
        Me.grdEmbarque.Office2007ColorScheme = Janus.Windows.GridEX.Office2007ColorScheme.Black
        Me.grdEmbarque.RecordNavigator = True
        Me.grdEmbarque.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEmbarque.ScrollBarWidth = 17
        Me.grdEmbarque.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.grdEmbarque.TotalRow = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdEmbarque.TotalRowPosition = Janus.Windows.GridEX.TotalRowPosition.BottomFixed
        Me.grdEmbarque.View = Janus.Windows.GridEX.View.CardView
        Me.grdEmbarque.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2010
        '
        'frmKardexInv
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UiTab1)
        Me.Controls.Add(Me.uigInv)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKardexInv"
        Me.ShowInTaskbar = False
        CType(Me.OfficeFormAdorner1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uigInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uigInv.ResumeLayout(False)
        Me.uigInv.PerformLayout()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTab1.ResumeLayout(False)
        Me.tabEmbarque.ResumeLayout(False)
        CType(Me.grdEmbarque, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner
    Friend WithEvents uigInv As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
    Friend WithEvents tabEmbarque As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblMovID As System.Windows.Forms.Label
    Friend WithEvents lblEstatus As System.Windows.Forms.Label
    Friend WithEvents lblFechaEmision As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAlmacen As System.Windows.Forms.Label
    Friend WithEvents lblAlmacenDestinoNombre As System.Windows.Forms.Label
    Friend WithEvents lblAlmacenDestino As System.Windows.Forms.Label
    Friend WithEvents lblAlmacenNombre As System.Windows.Forms.Label
    Protected WithEvents grdEmbarque As Janus.Windows.GridEX.GridEX
End Class
