<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DynamicPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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
        Me.TableControls = New System.Windows.Forms.TableLayoutPanel()
        Me.SuspendLayout()
        '
        'TableControls
        '
        Me.TableControls.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableControls.ColumnCount = 2
        Me.TableControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableControls.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableControls.Location = New System.Drawing.Point(0, 0)
        Me.TableControls.Name = "TableControls"
        Me.TableControls.RowCount = 40
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableControls.Size = New System.Drawing.Size(481, 290)
        Me.TableControls.TabIndex = 3
        '
        'DynamicPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableControls)
        Me.Name = "DynamicPanel"
        Me.Size = New System.Drawing.Size(481, 290)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableControls As System.Windows.Forms.TableLayoutPanel
End Class
