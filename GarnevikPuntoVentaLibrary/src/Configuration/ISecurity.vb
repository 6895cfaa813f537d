' Declares one user's profile: identity and login result, per-action flags and a discount amount,
' a permissions DataSet, folder-access flags and the connection name. The rest of the contract is
' a permission check by assembly name, a password change that returns a result code, and an
' authorization request that reports through a Boolean plus a ByRef message.
Namespace Configuration

    Public Interface ISecurity
        ReadOnly Property clv_usuario As Long
        ReadOnly Property LoginResult As Common.Utilities.ValidateUserResult

        ReadOnly Property nombre As String
        ReadOnly Property login As String
        ReadOnly Property password As String
        ReadOnly Property password_clear As String
        ReadOnly Property clv_grupousuario As Int64
        ReadOnly Property grupousuario As String
        ReadOnly Property foto As Byte()
        ReadOnly Property cambia_password As Boolean
        ReadOnly Property requiere_cambiarpassword As Boolean
        ReadOnly Property habilitado As Boolean
        ReadOnly Property agente As String
        ReadOnly Property modifica_descuentolinea As Boolean
        ReadOnly Property monto_descuentolinea As Double
        ReadOnly Property imprime_facturas As Boolean
        ReadOnly Property genera_pedidos As Boolean
        ReadOnly Property aplica_devoluciones As Boolean
        ReadOnly Property aplica_notas As Boolean
        ReadOnly Property aplica_facturas As Boolean
        ReadOnly Property aplica_pedidos As Boolean
        ReadOnly Property aplica_cotizaciones As Boolean
        ReadOnly Property autoriza_fletes As Boolean
        ReadOnly Property selector_precios As Boolean

        ReadOnly Property Permisos As DataSet

        ReadOnly Property CanLogisticsFolder As Boolean
        ReadOnly Property CanInventoryFolder As Boolean
        ReadOnly Property CanCatalogsFolder As Boolean
        ReadOnly Property CanConfigurationFolder As Boolean

        ReadOnly Property ConnectedTo As String
        ''' <summary>
        ''' Permission is Optional and defaults to 0, so callers may check an assembly without
        ''' naming a ModulePermission value.
        ''' </summary>
        Function CanModuleByAssembly(ByVal Assembly As String, Optional Permission As Common.Utilities.ModulePermission = 0) As Boolean

        Function ChangePassword(ByVal old_password As String, ByVal new_password As String) As Common.Utilities.ChangePasswordResult
        ''' <summary>
        ''' Takes the user key as a parameter, separate from the clv_usuario property. Mensaje is
        ''' ByRef so the implementation can hand back text alongside the Boolean.
        ''' </summary>
        Function Autorizacion(ByVal clv_usuario As Long, ByVal id As Long, ByVal TipoOperacion As Common.Utilities.TipoOperacion, ByVal Sucursal As String, ByVal Motivo As String, ByRef Mensaje As String) As Boolean
    End Interface

End Namespace
