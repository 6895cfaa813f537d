Imports System.Xml
Imports System.Data.SqlClient
Imports Garnevik.PuntoVenta.Library
Imports Garnevik.PuntoVenta.Library.Common

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public NotInheritable Class frmOptions
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares, as Friend WithEvents fields, the controls of a settings form: Janus group boxes,
    ''' combos, check boxes, radio buttons, numeric up-downs, edit boxes and buttons, plus standard
    ''' labels and a tab page. Because the class is Partial, these declarations join the form's
    ''' other partial declarations into one class at compile time. Every field starts as Nothing, so
    ''' code that reads a control must run after that control has been assigned. The private fields
    ''' at the end hold form-level state next to the controls.
    ''' </summary>
    Friend WithEvents grpPrint As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label15 As Label
    Friend WithEvents Label12 As Label
    ''' <summary>
    ''' WithEvents lets methods declared with a Handles clause on this field receive the check box's
    ''' events, and assigning a new instance to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents chkAskCopies As Janus.Windows.EditControls.UICheckBox
    ''' <summary>
    ''' The control's own minimum and maximum properties, not this declaration, bound the whole
    ''' numbers a user can enter.
    ''' </summary>
    Friend WithEvents numTickets As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents numNoPartidas As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents grpStation As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmbListaPrecios As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtCtaDinero As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents numEstacion As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents grpPOSType As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label17 As Label
    Friend WithEvents cmdRefreshData As Janus.Windows.EditControls.UIButton
    ''' <summary>
    ''' Unlike the single-list UIComboBox fields, this GridEX combo can show several columns for
    ''' each row in its drop-down.
    ''' </summary>
    Friend WithEvents cmbSucursal As Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Friend WithEvents Label5 As Label
    Friend WithEvents Label6 As Label
    ''' <summary>
    ''' If the two radio buttons share a container, checking one clears the other, so only one of
    ''' these two choices is stored at a time.
    ''' </summary>
    Friend WithEvents optFranquicia As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents optSucursal As Janus.Windows.EditControls.UIRadioButton
    Friend WithEvents txtFranchiseWebServiceURL As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtClienteGarnevik As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents tabBankIntegration As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiGroupBox5 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents cmbIntegracion As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label35 As Label
    ''' <summary>
    ''' A UIGroupBox contains its child controls, so changing its Visible or Enabled property
    ''' affects every control inside it together.
    ''' </summary>
    Friend WithEvents grpBancomer As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblKeysLoaded As Label
    Friend WithEvents lblKeysNoLoaded As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents cmdLoadKeys As Janus.Windows.EditControls.UIButton
    Friend WithEvents grpVerifone As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label33 As Label
    Friend WithEvents lblPinpadInitialized As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents Label31 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents txtPaywarePCClientID As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkPinpadGift As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPaywarePCPort As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkPinpadEBT As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPaywarePCIP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents chkPinpadDebit As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents chkPinPadCredit As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents txtPinpadPort As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents txtPinpadIP As Janus.Windows.GridEX.EditControls.EditBox
    Friend WithEvents Label34 As Label
    ''' <summary>
    ''' IntegerUpDown1, IntegerUpDown2 and IntegerUpDown3 keep generic names that don't say which
    ''' setting each holds, so match each one by its neighbouring declarations and labels, not by
    ''' its name.
    ''' </summary>
    Friend WithEvents IntegerUpDown1 As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents chkConfirmaRedencion As Janus.Windows.EditControls.UICheckBox
    Friend WithEvents grpFirstData As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents Label36 As Label
    Friend WithEvents IntegerUpDown2 As Janus.Windows.GridEX.EditControls.IntegerUpDown
    Friend WithEvents cmdFirstDataComponent As Janus.Windows.EditControls.UIButton
    Friend WithEvents Label37 As Label
    Friend WithEvents txtFDSComp As Janus.Windows.GridEX.EditControls.EditBox
    ''' <summary>
    ''' FirstDataDialog is a component rather than a visible control; it appears only when
    ''' ShowDialog is called, and FileName holds the chosen path when that call returns
    ''' DialogResult.OK.
    ''' </summary>
    Friend WithEvents FirstDataDialog As OpenFileDialog
    Friend WithEvents lblTimeout As Label
    Friend WithEvents IntegerUpDown3 As Janus.Windows.GridEX.EditControls.IntegerUpDown

    ''' <summary>
    ''' Dim at class level makes these fields Private. None is initialized here, so doc and
    ''' defaultdatabase start as Nothing and both flags start as False. Code that reads them before
    ''' assigning them gets those defaults.
    ''' </summary>
    Dim doc As XmlDocument
    Dim defaultdatabase As String
    Dim blnReboot As Boolean
    Dim blnLoading As Boolean
End Class
