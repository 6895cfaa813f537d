' A data-entry control for one Jornada record and its detail rows. SetDataSource fetches the
' record's DataSet by key and stores that key; SetBinding relies on both to bind the header
' fields, point the detail grid at the same DataSet and list the personnel filtered by the key.
' SaveData flushes pending grid and control edits before sending the whole DataSet to be saved.
Imports Janus.Windows.GridEX
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common
Imports System.ComponentModel

Public NotInheritable Class JornadaDataControl
    Inherits Garnevik.PuntoVenta.Win.DataControl

    ''' <summary>
    ''' Both data objects are built from the operation-mode and web-service settings, so the same
    ''' control works with whichever backend the factories return.
    ''' </summary>
    Private IJornada As IDataClass = Library.HumanResources.JornadasFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL)
    Private IPersonal As IDataCatalog = Library.HumanResources.PersonalFactory.Create(My.Settings.OperationMode, My.Settings.WebServiceURL, -1)

    Sub New()
        InitializeComponent()
    End Sub

    Public Overrides Sub SetDataSource(ByVal PrimaryKey As String)
        Me.DataSet = IJornada.GetRecord(PrimaryKey)
        Me.PrimaryKey = PrimaryKey
    End Sub

    Public Overrides Sub SetBinding()

        ' Cargar los combos
        LoadCombos()

        Me.DataMember = Library.Common.HumanResources.Jornadas.TableName

        AddBinding(lblJornada, "Text", "Jornada", "")
        AddBinding(chkDomingo, "BindableValue", "Domingo", "")
        AddBinding(chkLunes, "BindableValue", "Lunes", "")
        AddBinding(chkMartes, "BindableValue", "Martes", "")
        AddBinding(chkMiercoles, "BindableValue", "Miercoles", "")
        AddBinding(chkJueves, "BindableValue", "Jueves", "")
        AddBinding(chkViernes, "BindableValue", "Viernes", "")
        AddBinding(chkSabado, "BindableValue", "Sabado", "")
        AddBinding(numHorasComida, "BindableValue", "HorasComida", "")

        ' Configurar combo de días de la semana
        Dim tbDiasSemana = New DataTable("DiasSemana")
        With tbDiasSemana
            .Columns.Add("Dia", GetType(Integer))
            .Columns.Add("NombreDia", GetType(String))
            ' With Monday as the first day, I = 1 yields Monday's name and I = 7 yields Sunday's,
            ' so the dropdown stores 1–7 as Monday–Sunday.
            For I As Integer = 1 To 7
                ' Obtener el nombre del día
                Dim DiaSemana = StrConv(WeekdayName(I, False, FirstDayOfWeek.Monday), VbStrConv.ProperCase)
                .Rows.Add(New Object() {I, DiaSemana})
            Next
        End With

        With Me.grdJornadaD
            .DropDowns("DiasSemana").SetDataBinding(tbDiasSemana, tbDiasSemana.TableName)
            .DataSource = DataSet
            .DataMember = Library.Common.HumanResources.DetalleJornada.TableName
        End With

        With gridPersonal
            ' Single quotes in the key are doubled to keep the filter literal intact, e.g. a key
            ' O'X becomes 'O''X'.
            .DataSource = IPersonal.GetDataSet("Jornada = '" & Replace(PrimaryKey, "'", "''") & "'")
            .DataMember = Library.Common.HumanResources.Personal.TableName

        End With

        ' In add mode a blank record is appended, so the bound controls edit a new row.
        If EditMode = DataFormEditMode.AddNew Then
            CurrencyManager.AddNew()
        End If

    End Sub

    Public Overrides Function SaveData() As Boolean
        ' Terminar las ediciones
        Me.grdJornadaD.UpdateData()
        Me.CurrencyManager.EndCurrentEdit()
        IJornada.SaveDataSet(Me.DataSet)
        Return True
    End Function

    Private Sub grdJornadaD_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles grdJornadaD.AddingRecord
        Dim Row As GridEXRow = CType(sender, GridEX).GetRow
        ' New detail rows receive the header's key so that they stay linked to this Jornada.
        If Row.RowType = RowType.NewRecord Then
            Row.Cells(Library.Common.HumanResources.Jornadas.PrimaryKeyName).Value = Me.PrimaryKey
        End If
    End Sub

    Private Sub UiTabPersonal_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles UiTabPersonal.SelectedTabChanged
    End Sub

End Class
