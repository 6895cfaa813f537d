Namespace My.Resources

    '''<summary>
    '''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>  _
    Friend Class ApplicationMessages

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub

        '''<summary>
        '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Garnevik.PuntoVenta.Win.ApplicationMessages", GetType(ApplicationMessages).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
        '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property Active() As String
            Get
                Return ResourceManager.GetString("Active", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AddPermission() As String
            Get
                Return ResourceManager.GetString("AddPermission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AsociadoNoFingerPrint() As String
            Get
                Return ResourceManager.GetString("AsociadoNoFingerPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthorizationRequired() As String
            Get
                Return ResourceManager.GetString("AuthorizationRequired", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthorizationRequiredCancel() As String
            Get
                Return ResourceManager.GetString("AuthorizationRequiredCancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthorizeCicleInventory() As String
            Get
                Return ResourceManager.GetString("AuthorizeCicleInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthorizedBy() As String
            Get
                Return ResourceManager.GetString("AuthorizedBy", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property AuthorizePermission() As String
            Get
                Return ResourceManager.GetString("AuthorizePermission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property BatchDelete() As String
            Get
                Return ResourceManager.GetString("BatchDelete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Branch() As String
            Get
                Return ResourceManager.GetString("Branch", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CancellationMotive() As String
            Get
                Return ResourceManager.GetString("CancellationMotive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CancelPermission() As String
            Get
                Return ResourceManager.GetString("CancelPermission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CannotPrint() As String
            Get
                Return ResourceManager.GetString("CannotPrint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CannotPrintAffect() As String
            Get
                Return ResourceManager.GetString("CannotPrintAffect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CannotProcess() As String
            Get
                Return ResourceManager.GetString("CannotProcess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CannotReprint() As String
            Get
                Return ResourceManager.GetString("CannotReprint", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionAgents() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionAgents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionCicleInventory() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionCicleInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionCustomers() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionCustomers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionIncidences() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionIncidences", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionUserGroups() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionUserGroups", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionUsers() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionUsers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CaptionDescriptionWorkingDay() As String
            Get
                Return ResourceManager.GetString("CaptionDescriptionWorkingDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatalogsError() As String
            Get
                Return ResourceManager.GetString("CatalogsError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatalogsLoaded() As String
            Get
                Return ResourceManager.GetString("CatalogsLoaded", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CatalogsLoading() As String
            Get
                Return ResourceManager.GetString("CatalogsLoading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Category() As String
            Get
                Return ResourceManager.GetString("Category", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ChangingWarehouse() As String
            Get
                Return ResourceManager.GetString("ChangingWarehouse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClientEmailMsgBox() As String
            Get
                Return ResourceManager.GetString("ClientEmailMsgBox", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ClientEmailVIPChanged() As String
            Get
                Return ResourceManager.GetString("ClientEmailVIPChanged", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConfirmDelete() As String
            Get
                Return ResourceManager.GetString("ConfirmDelete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ConfirmPayDelete() As String
            Get
                Return ResourceManager.GetString("ConfirmPayDelete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CountryDefault() As String
            Get
                Return ResourceManager.GetString("CountryDefault", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Coupon() As String
            Get
                Return ResourceManager.GetString("Coupon", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CouponApplied() As String
            Get
                Return ResourceManager.GetString("CouponApplied", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CouponCurrent() As String
            Get
                Return ResourceManager.GetString("CouponCurrent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CouponExpired() As String
            Get
                Return ResourceManager.GetString("CouponExpired", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property CouponNonExisting() As String
            Get
                Return ResourceManager.GetString("CouponNonExisting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DashboardCatalogs() As String
            Get
                Return ResourceManager.GetString("DashboardCatalogs", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DashboardConfiguration() As String
            Get
                Return ResourceManager.GetString("DashboardConfiguration", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DashboardInventory() As String
            Get
                Return ResourceManager.GetString("DashboardInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DashboardLogistics() As String
            Get
                Return ResourceManager.GetString("DashboardLogistics", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteCaption() As String
            Get
                Return ResourceManager.GetString("DeleteCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DeleteConfirmation() As String
            Get
                Return ResourceManager.GetString("DeleteConfirmation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiverseInput() As String
            Get
                Return ResourceManager.GetString("DiverseInput", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DiverseOutput() As String
            Get
                Return ResourceManager.GetString("DiverseOutput", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property DuplicatedPaymentMode() As String
            Get
                Return ResourceManager.GetString("DuplicatedPaymentMode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditAgents() As String
            Get
                Return ResourceManager.GetString("EditAgents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditCicleInventory() As String
            Get
                Return ResourceManager.GetString("EditCicleInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditCustomers() As String
            Get
                Return ResourceManager.GetString("EditCustomers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditIncidencias() As String
            Get
                Return ResourceManager.GetString("EditIncidencias", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditJornadas() As String
            Get
                Return ResourceManager.GetString("EditJornadas", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditUseres() As String
            Get
                Return ResourceManager.GetString("EditUseres", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EditUserGroups() As String
            Get
                Return ResourceManager.GetString("EditUserGroups", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ElectronicInvoice() As String
            Get
                Return ResourceManager.GetString("ElectronicInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ElectronicReturn() As String
            Get
                Return ResourceManager.GetString("ElectronicReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Elements() As String
            Get
                Return ResourceManager.GetString("Elements", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmailActivationSuccess() As String
            Get
                Return ResourceManager.GetString("EmailActivationSuccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property EmailSuccess() As String
            Get
                Return ResourceManager.GetString("EmailSuccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorCoupon() As String
            Get
                Return ResourceManager.GetString("ErrorCoupon", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorEmail() As String
            Get
                Return ResourceManager.GetString("ErrorEmail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorFreight() As String
            Get
                Return ResourceManager.GetString("ErrorFreight", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorHelp() As String
            Get
                Return ResourceManager.GetString("ErrorHelp", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorIncidence() As String
            Get
                Return ResourceManager.GetString("ErrorIncidence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorInDatesIncidence() As String
            Get
                Return ResourceManager.GetString("ErrorInDatesIncidence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorInSearchIncidence() As String
            Get
                Return ResourceManager.GetString("ErrorInSearchIncidence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorItems() As String
            Get
                Return ResourceManager.GetString("ErrorItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorProcess() As String
            Get
                Return ResourceManager.GetString("ErrorProcess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorProcessInventory() As String
            Get
                Return ResourceManager.GetString("ErrorProcessInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ErrorReport() As String
            Get
                Return ResourceManager.GetString("ErrorReport", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportComplete() As String
            Get
                Return ResourceManager.GetString("ExportComplete", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportFile() As String
            Get
                Return ResourceManager.GetString("ExportFile", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ExportReportPath() As String
            Get
                Return ResourceManager.GetString("ExportReportPath", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FailedIncidenceEdit() As String
            Get
                Return ResourceManager.GetString("FailedIncidenceEdit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderAcquisitions() As String
            Get
                Return ResourceManager.GetString("FolderAcquisitions", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderAgents() As String
            Get
                Return ResourceManager.GetString("FolderAgents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderCicleInventory() As String
            Get
                Return ResourceManager.GetString("FolderCicleInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderCustomers() As String
            Get
                Return ResourceManager.GetString("FolderCustomers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderExisting() As String
            Get
                Return ResourceManager.GetString("FolderExisting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderIncidence() As String
            Get
                Return ResourceManager.GetString("FolderIncidence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderInventory() As String
            Get
                Return ResourceManager.GetString("FolderInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderLogin() As String
            Get
                Return ResourceManager.GetString("FolderLogin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderPhysicalInventory() As String
            Get
                Return ResourceManager.GetString("FolderPhysicalInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderProducts() As String
            Get
                Return ResourceManager.GetString("FolderProducts", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderSales() As String
            Get
                Return ResourceManager.GetString("FolderSales", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderSuggestedInventory() As String
            Get
                Return ResourceManager.GetString("FolderSuggestedInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderUserGroups() As String
            Get
                Return ResourceManager.GetString("FolderUserGroups", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderUsers() As String
            Get
                Return ResourceManager.GetString("FolderUsers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderWarehouses() As String
            Get
                Return ResourceManager.GetString("FolderWarehouses", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FolderWorkingDay() As String
            Get
                Return ResourceManager.GetString("FolderWorkingDay", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Franchise() As String
            Get
                Return ResourceManager.GetString("Franchise", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FreightAuthorization() As String
            Get
                Return ResourceManager.GetString("FreightAuthorization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FreightNeedAuthorization() As String
            Get
                Return ResourceManager.GetString("FreightNeedAuthorization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property FreightNeedJustification() As String
            Get
                Return ResourceManager.GetString("FreightNeedJustification", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property GroupByCaption() As String
            Get
                Return ResourceManager.GetString("GroupByCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Inactive() As String
            Get
                Return ResourceManager.GetString("Inactive", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IncorrectCustomer() As String
            Get
                Return ResourceManager.GetString("IncorrectCustomer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IncorrectPayment() As String
            Get
                Return ResourceManager.GetString("IncorrectPayment", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property IncorrectWarehouse() As String
            Get
                Return ResourceManager.GetString("IncorrectWarehouse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InhouseTransfer() As String
            Get
                Return ResourceManager.GetString("InhouseTransfer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InitSession() As String
            Get
                Return ResourceManager.GetString("InitSession", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InvalidEmail() As String
            Get
                Return ResourceManager.GetString("InvalidEmail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InvalidLogin() As String
            Get
                Return ResourceManager.GetString("InvalidLogin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property InvalidPassword() As String
            Get
                Return ResourceManager.GetString("InvalidPassword", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Invoice() As String
            Get
                Return ResourceManager.GetString("Invoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ItemKardex() As String
            Get
                Return ResourceManager.GetString("ItemKardex", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LoginError() As String
            Get
                Return ResourceManager.GetString("LoginError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LoginLongError() As String
            Get
                Return ResourceManager.GetString("LoginLongError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LoginRequired() As String
            Get
                Return ResourceManager.GetString("LoginRequired", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property LoyaltyCommunication() As String
            Get
                Return ResourceManager.GetString("LoyaltyCommunication", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ModulesCaption() As String
            Get
                Return ResourceManager.GetString("ModulesCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property MustRestart() As String
            Get
                Return ResourceManager.GetString("MustRestart", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewAgents() As String
            Get
                Return ResourceManager.GetString("NewAgents", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewCicleInventory() As String
            Get
                Return ResourceManager.GetString("NewCicleInventory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewCustomers() As String
            Get
                Return ResourceManager.GetString("NewCustomers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewIncidencia() As String
            Get
                Return ResourceManager.GetString("NewIncidencia", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewOperation() As String
            Get
                Return ResourceManager.GetString("NewOperation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewUserGroups() As String
            Get
                Return ResourceManager.GetString("NewUserGroups", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NewUsers() As String
            Get
                Return ResourceManager.GetString("NewUsers", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoConnection() As String
            Get
                Return ResourceManager.GetString("NoConnection", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoFrontCustomerSale() As String
            Get
                Return ResourceManager.GetString("NoFrontCustomerSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoGroupByCaption() As String
            Get
                Return ResourceManager.GetString("NoGroupByCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoItemsWithCriteria() As String
            Get
                Return ResourceManager.GetString("NoItemsWithCriteria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NonExistingInvoice() As String
            Get
                Return ResourceManager.GetString("NonExistingInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoPermission() As String
            Get
                Return ResourceManager.GetString("NoPermission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoProcessed() As String
            Get
                Return ResourceManager.GetString("NoProcessed", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NoRecordsWithCriteria() As String
            Get
                Return ResourceManager.GetString("NoRecordsWithCriteria", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property NotImplemented() As String
            Get
                Return ResourceManager.GetString("NotImplemented", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Order() As String
            Get
                Return ResourceManager.GetString("Order", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordChangeCompare() As String
            Get
                Return ResourceManager.GetString("PasswordChangeCompare", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordChangeError() As String
            Get
                Return ResourceManager.GetString("PasswordChangeError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordChangeNoPermission() As String
            Get
                Return ResourceManager.GetString("PasswordChangeNoPermission", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordChangePrevious() As String
            Get
                Return ResourceManager.GetString("PasswordChangePrevious", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PasswordChangeSuccess() As String
            Get
                Return ResourceManager.GetString("PasswordChangeSuccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentDefault() As String
            Get
                Return ResourceManager.GetString("PaymentDefault", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentGreater0() As String
            Get
                Return ResourceManager.GetString("PaymentGreater0", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentSelect() As String
            Get
                Return ResourceManager.GetString("PaymentSelect", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PaymentValidate() As String
            Get
                Return ResourceManager.GetString("PaymentValidate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Phone() As String
            Get
                Return ResourceManager.GetString("Phone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PinPadInitialization() As String
            Get
                Return ResourceManager.GetString("PinPadInitialization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PinPadLoading() As String
            Get
                Return ResourceManager.GetString("PinPadLoading", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PointOfSale() As String
            Get
                Return ResourceManager.GetString("PointOfSale", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Preview() As String
            Get
                Return ResourceManager.GetString("Preview", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PriceList() As String
            Get
                Return ResourceManager.GetString("PriceList", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintCaption() As String
            Get
                Return ResourceManager.GetString("PrintCaption", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PrintConfirmation() As String
            Get
                Return ResourceManager.GetString("PrintConfirmation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseIncoming() As String
            Get
                Return ResourceManager.GetString("PurchaseIncoming", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseOrder() As String
            Get
                Return ResourceManager.GetString("PurchaseOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property PurchaseReturn() As String
            Get
                Return ResourceManager.GetString("PurchaseReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Quote() As String
            Get
                Return ResourceManager.GetString("Quote", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RedemptionValidationAmount() As String
            Get
                Return ResourceManager.GetString("RedemptionValidationAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReportViewer() As String
            Get
                Return ResourceManager.GetString("ReportViewer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequieredCustomerEmail() As String
            Get
                Return ResourceManager.GetString("RequieredCustomerEmail", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequieredLoginAuthorization() As String
            Get
                Return ResourceManager.GetString("RequieredLoginAuthorization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredAddress() As String
            Get
                Return ResourceManager.GetString("RequiredAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredAgent() As String
            Get
                Return ResourceManager.GetString("RequiredAgent", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredArguments() As String
            Get
                Return ResourceManager.GetString("RequiredArguments", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredConcept() As String
            Get
                Return ResourceManager.GetString("RequiredConcept", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredCustomer() As String
            Get
                Return ResourceManager.GetString("RequiredCustomer", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredCVV2() As String
            Get
                Return ResourceManager.GetString("RequiredCVV2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredDate() As String
            Get
                Return ResourceManager.GetString("RequiredDate", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredDeliveryAddress() As String
            Get
                Return ResourceManager.GetString("RequiredDeliveryAddress", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredField() As String
            Get
                Return ResourceManager.GetString("RequiredField", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredGroup() As String
            Get
                Return ResourceManager.GetString("RequiredGroup", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredInvoice() As String
            Get
                Return ResourceManager.GetString("RequiredInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredJustificationAuthorization() As String
            Get
                Return ResourceManager.GetString("RequiredJustificationAuthorization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredLogin() As String
            Get
                Return ResourceManager.GetString("RequiredLogin", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredMunicipality() As String
            Get
                Return ResourceManager.GetString("RequiredMunicipality", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredName() As String
            Get
                Return ResourceManager.GetString("RequiredName", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredNeighborhood() As String
            Get
                Return ResourceManager.GetString("RequiredNeighborhood", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredPassword() As String
            Get
                Return ResourceManager.GetString("RequiredPassword", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredPasswordAuthorization() As String
            Get
                Return ResourceManager.GetString("RequiredPasswordAuthorization", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredPhone() As String
            Get
                Return ResourceManager.GetString("RequiredPhone", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredReasonCancel() As String
            Get
                Return ResourceManager.GetString("RequiredReasonCancel", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredReference() As String
            Get
                Return ResourceManager.GetString("RequiredReference", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredReturnInvoice() As String
            Get
                Return ResourceManager.GetString("RequiredReturnInvoice", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredState() As String
            Get
                Return ResourceManager.GetString("RequiredState", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredUsage() As String
            Get
                Return ResourceManager.GetString("RequiredUsage", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredVIPCard() As String
            Get
                Return ResourceManager.GetString("RequiredVIPCard", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredWarehouse() As String
            Get
                Return ResourceManager.GetString("RequiredWarehouse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property RequiredZipCode() As String
            Get
                Return ResourceManager.GetString("RequiredZipCode", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnDefaultTerm() As String
            Get
                Return ResourceManager.GetString("ReturnDefaultTerm", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ReturnValidationAmount() As String
            Get
                Return ResourceManager.GetString("ReturnValidationAmount", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaleErrorCancelPinPad() As String
            Get
                Return ResourceManager.GetString("SaleErrorCancelPinPad", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SalesReturn() As String
            Get
                Return ResourceManager.GetString("SalesReturn", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SameWarehouse() As String
            Get
                Return ResourceManager.GetString("SameWarehouse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveConfirmation() As String
            Get
                Return ResourceManager.GetString("SaveConfirmation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SaveError() As String
            Get
                Return ResourceManager.GetString("SaveError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SearchText() As String
            Get
                Return ResourceManager.GetString("SearchText", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Service() As String
            Get
                Return ResourceManager.GetString("Service", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property SyncError() As String
            Get
                Return ResourceManager.GetString("SyncError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TermsDefault() As String
            Get
                Return ResourceManager.GetString("TermsDefault", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Ticket() As String
            Get
                Return ResourceManager.GetString("Ticket", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransferExit() As String
            Get
                Return ResourceManager.GetString("TransferExit", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property TransferOrder() As String
            Get
                Return ResourceManager.GetString("TransferOrder", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property UserCategory() As String
            Get
                Return ResourceManager.GetString("UserCategory", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValidateIncidence() As String
            Get
                Return ResourceManager.GetString("ValidateIncidence", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValidationError() As String
            Get
                Return ResourceManager.GetString("ValidationError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValidationGenerateMov() As String
            Get
                Return ResourceManager.GetString("ValidationGenerateMov", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValidationLimitItems() As String
            Get
                Return ResourceManager.GetString("ValidationLimitItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ValidationNoItems() As String
            Get
                Return ResourceManager.GetString("ValidationNoItems", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ViewnameGridView() As String
            Get
                Return ResourceManager.GetString("ViewnameGridView", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property ViewnameMaximum() As String
            Get
                Return ResourceManager.GetString("ViewnameMaximum", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VIPBalance() As String
            Get
                Return ResourceManager.GetString("VIPBalance", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VIPEnrollError() As String
            Get
                Return ResourceManager.GetString("VIPEnrollError", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VIPEnrollSuccess() As String
            Get
                Return ResourceManager.GetString("VIPEnrollSuccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property VIPRenewSuccess() As String
            Get
                Return ResourceManager.GetString("VIPRenewSuccess", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Warehouse() As String
            Get
                Return ResourceManager.GetString("Warehouse", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Warranty() As String
            Get
                Return ResourceManager.GetString("Warranty", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
