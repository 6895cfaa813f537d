Partial Class ScheduleView
    Inherits ContentViewControl


    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If

        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents Schedule As Janus.Windows.Schedule.Schedule
    Protected printDocument As Janus.Windows.Schedule.SchedulePrintDocument
    Public WithEvents commandManager As Janus.Windows.UI.CommandBars.UICommandManager
    Protected TopRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected BottomRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected LeftRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Protected RightRebar1 As Janus.Windows.UI.CommandBars.UIRebar
    Private ScheduleImageList As System.Windows.Forms.ImageList
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScheduleView))
        Me.Schedule = New Janus.Windows.Schedule.Schedule()
        Me.ScheduleImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.printDocument = New Janus.Windows.Schedule.SchedulePrintDocument()
        Me.commandManager = New Janus.Windows.UI.CommandBars.UICommandManager(Me.components)
        Me.BottomRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.LeftRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.RightRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.TopRebar1 = New Janus.Windows.UI.CommandBars.UIRebar()
        Me.ribbon1 = New Janus.Windows.Ribbon.Ribbon()
        CType(Me.Schedule, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uisLegend
        '
        resources.ApplyResources(Me.uisLegend, "uisLegend")
        Me.uisLegend.SuperTipComponent.AutoPopDelay = 2000
        Me.uisLegend.SuperTipComponent.ImageList = Nothing
        '
        'Schedule
        '
        Me.Schedule.BorderStyle = Janus.Windows.Schedule.BorderStyle.None
        resources.ApplyResources(Me.Schedule, "Schedule")
        Me.Schedule.ImageList = Me.ScheduleImageList
        Me.Schedule.Name = "Schedule"
        Me.Schedule.Office2007ColorScheme = Janus.Windows.Schedule.Office2007ColorScheme.Black
        Me.Schedule.VerticalScrollPosition = 16
        Me.Schedule.VisualStyle = Janus.Windows.Schedule.VisualStyle.Office2007
        '
        'ScheduleImageList
        '
        Me.ScheduleImageList.ImageStream = CType(resources.GetObject("ScheduleImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ScheduleImageList.TransparentColor = System.Drawing.Color.Magenta
        Me.ScheduleImageList.Images.SetKeyName(0, "")
        Me.ScheduleImageList.Images.SetKeyName(1, "")
        Me.ScheduleImageList.Images.SetKeyName(2, "")
        Me.ScheduleImageList.Images.SetKeyName(3, "")
        Me.ScheduleImageList.Images.SetKeyName(4, "")
        '
        'printDocument
        '
        resources.ApplyResources(Me.printDocument, "printDocument")
        Me.printDocument.GrayShading = False
        Me.printDocument.Schedule = Me.Schedule
        '
        'commandManager
        '
        Me.commandManager.BottomRebar = Me.BottomRebar1
        Me.commandManager.ContainerControl = Me
        Me.commandManager.EditContextMenu.SetUseJanusEditMenu(Me.Schedule, True)
        Me.commandManager.Id = New System.Guid("bc1a341a-e76d-4313-bb83-02c0ef44ec01")
        Me.commandManager.LeftRebar = Me.LeftRebar1
        Me.commandManager.Office2007ColorScheme = Janus.Windows.UI.Office2007ColorScheme.Black
        Me.commandManager.RightRebar = Me.RightRebar1
        Me.commandManager.TopRebar = Me.TopRebar1
        Me.commandManager.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BottomRebar1
        '
        Me.BottomRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.BottomRebar1, "BottomRebar1")
        Me.BottomRebar1.Name = "BottomRebar1"
        '
        'LeftRebar1
        '
        Me.LeftRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.LeftRebar1, "LeftRebar1")
        Me.LeftRebar1.Name = "LeftRebar1"
        '
        'RightRebar1
        '
        Me.RightRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.RightRebar1, "RightRebar1")
        Me.RightRebar1.Name = "RightRebar1"
        '
        'TopRebar1
        '
        Me.TopRebar1.CommandManager = Me.commandManager
        resources.ApplyResources(Me.TopRebar1, "TopRebar1")
        Me.TopRebar1.Name = "TopRebar1"
        '
        'ribbon1
        '
        Me.ribbon1.ControlBoxMenu.SuperTipSettings.ImageListProvider = CType(Me.ribbon1.ControlBoxMenu, Janus.Windows.Common.IImageListProvider)
        Me.ribbon1.HandlesTitleBar = False
        resources.ApplyResources(Me.ribbon1, "ribbon1")
        Me.ribbon1.Name = "ribbon1"
        Me.ribbon1.Office2007ColorScheme = Janus.Windows.Ribbon.Office2007ColorScheme.Black
        Me.ribbon1.ShowCaptionBar = False
        Me.ribbon1.ShowCustomizeButton = False
        Me.ribbon1.SuperTipComponent.AutoPopDelay = 2000
        Me.ribbon1.SuperTipComponent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ribbon1.SuperTipComponent.ImageList = Nothing
        '
        'ScheduleView
        '
        Me.Controls.Add(Me.Schedule)
        Me.Controls.Add(Me.ribbon1)
        Me.Controls.Add(Me.TopRebar1)
        Me.Name = "ScheduleView"
        resources.ApplyResources(Me, "$this")
        Me.Controls.SetChildIndex(Me.TopRebar1, 0)
        Me.Controls.SetChildIndex(Me.ribbon1, 0)
        Me.Controls.SetChildIndex(Me.Schedule, 0)
        Me.Controls.SetChildIndex(Me.uisLegend, 0)
        CType(Me.Schedule, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.commandManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BottomRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeftRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RightRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TopRebar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbon1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Protected WithEvents ribbon1 As Janus.Windows.Ribbon.Ribbon
End Class
