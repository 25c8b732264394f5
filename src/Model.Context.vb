Option Strict On
Option Explicit On

Imports System.Data.Entity
Imports System.Data.Entity.Infrastructure
Imports System.Data.Entity.Core.Objects

''' <summary>
''' Context for the payment database. The two sets map tables, and every other member calls a
''' stored procedure import through the underlying ObjectContext.
''' </summary>
Public Class ZALTETROBankServiceDbEntities
    Inherits DbContext

    ''' <summary>
    ''' This class has only one constructor, and it takes no arguments. Every instance therefore
    ''' reads the same configuration entry. Pointing the context at another database means changing
    ''' that entry rather than passing a connection in. Each instance owns its own connection and
    ''' change tracker, so a result read from one instance is not tracked by another.
    ''' </summary>
    Public Sub New()
        ' The "name=" prefix makes Entity Framework look this entry up in the application
        ' config file and fail if it is missing, instead of treating the text as a database
        ' name.
        MyBase.New("name=ZALTETROBankServiceDbEntities")
    End Sub

    ''' <summary>
    ''' Entity classes and procedure parameters are mapped by the model metadata, so adding
    ''' configuration calls here changes nothing while the metadata connection is used. When that
    ''' connection is used, Entity Framework does not call this method at all. A change to a
    ''' procedure's parameters or result columns has to be made in the model as well as in the
    ''' matching method of this class.
    ''' </summary>
    Protected Overrides Sub OnModelCreating(modelBuilder As DbModelBuilder)
        ' Throwing here stops this context from building a model by convention from its
        ' properties. The mapping, including the procedure imports below, must come from the
        ' model metadata named in the connection string. If a plain connection string is
        ' supplied, Entity Framework calls this method and the context fails on first use.
        Throw New UnintentionalCodeFirstException()
    End Sub

    ''' <summary>
    ''' DbContext assigns a set to each public DbSet property with a setter when the context is
    ''' built, so this property is not Nothing after construction. Queries through it go to the
    ''' mapped table. PaymentLog rows returned by the procedure methods with a tracking merge option
    ''' join the same change tracker that this set uses.
    ''' </summary>
    Public Property PaymentLogs() As DbSet(Of BankPaymentModel.PaymentLog)
    ''' <summary>
    ''' No procedure method in this class returns or takes SMS messages, so this set is the only way
    ''' this context reaches that table.
    ''' </summary>
    Public Property SMSMessages() As DbSet(Of BankPaymentModel.SMSMessage)

    ''' <summary>
    ''' Runs the SavePaymentLog procedure and returns the rows it selects as PaymentLog
    ''' entities, tracked under the default AppendOnly merge option. The result can be
    ''' enumerated only once. Copy it with ToList before reading it twice or after the context
    ''' is disposed.
    ''' </summary>
    Public Overridable Function SavePaymentLog(paymentLogId As String, amount As Global.System.Nullable(Of Decimal), paymentMethod As String, paymentReference As String, paymentStatus As Global.System.Nullable(Of Integer), originalPaymentReference As String, originalPaymentLogId As String, channelName As String, location As String, paymentDate As Global.System.Nullable(Of Date), settlementDate As Global.System.Nullable(Of Date), institutionId As String, institutionName As String, branchName As String, bankName As String, customerName As String, otherCustomerInfo As String, receiptNo As String, teller As String, collectionsAccount As String, bankCode As String, depositorName As String, depositorSlipNumber As String, custReference As String, customerPhoneNumber As String, customerAddress As String, paymentCurrency As String, itemName As String, categorycode As String, categoryName As String, itemQuantity As Global.System.Nullable(Of Long), itemCode As String, itemAmount As Global.System.Nullable(Of Decimal), leadBankCode As String, leadBankName As String, serviceUsername As String, feeName As String, servicePassword As String, fTPUsername As String, fTPPassword As String) As ObjectResult(Of PaymentLog)
        ' Each argument becomes a named parameter whose name must match the function import in
        ' the model. A Nothing argument still produces a parameter, typed but with no value,
        ' so the procedure receives NULL rather than its own default for that parameter. The
        ' type is what lets the parameter exist without a value. The same pattern applies to
        ' every argument below.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        ' Value-type arguments are tested with HasValue rather than IsNot Nothing. An empty
        ' Nullable is sent as a NULL Decimal, not zero. Status, dates, quantity and item
        ' amount follow the same rule.
        Dim amountParameter As ObjectParameter = If(amount.HasValue, New ObjectParameter("Amount", amount), New ObjectParameter("Amount", GetType(Decimal)))

        ' An empty string passes the IsNot Nothing test, so "" reaches the procedure as an empty
        ' string rather than NULL. A caller that wants NULL for a blank field must pass Nothing.
        ' The same holds for every String argument in this class.
        Dim paymentMethodParameter As ObjectParameter = If(paymentMethod IsNot Nothing, New ObjectParameter("PaymentMethod", paymentMethod), New ObjectParameter("PaymentMethod", GetType(String)))

        ' The reference is sent exactly as given. Nothing in this class trims or normalizes it. A
        ' value saved with trailing spaces is stored that way, and a later
        ' GetPaymentByPaymentReference call gets exactly the text it is handed.
        Dim paymentReferenceParameter As ObjectParameter = If(paymentReference IsNot Nothing, New ObjectParameter("PaymentReference", paymentReference), New ObjectParameter("PaymentReference", GetType(String)))

        ' Zero is a real value here. PaymentStatus = 0 has HasValue true and is sent as 0, while
        ' Nothing is sent as NULL. Whatever distinction the procedure draws between the two is
        ' lost if a caller passes 0 to mean unknown.
        Dim paymentStatusParameter As ObjectParameter = If(paymentStatus.HasValue, New ObjectParameter("PaymentStatus", paymentStatus), New ObjectParameter("PaymentStatus", GetType(Integer)))

        ' For an ordinary payment the caller can pass Nothing for both original fields, and each
        ' becomes a typed NULL. This method does not require either of them, nor does it check
        ' that they agree with each other.
        Dim originalPaymentReferenceParameter As ObjectParameter = If(originalPaymentReference IsNot Nothing, New ObjectParameter("OriginalPaymentReference", originalPaymentReference), New ObjectParameter("OriginalPaymentReference", GetType(String)))

        Dim originalPaymentLogIdParameter As ObjectParameter = If(originalPaymentLogId IsNot Nothing, New ObjectParameter("OriginalPaymentLogId", originalPaymentLogId), New ObjectParameter("OriginalPaymentLogId", GetType(String)))

        ' The channel name and location are forwarded untouched. Any restriction on their values
        ' is left to the procedure, because no check happens before the call.
        Dim channelNameParameter As ObjectParameter = If(channelName IsNot Nothing, New ObjectParameter("ChannelName", channelName), New ObjectParameter("ChannelName", GetType(String)))

        Dim locationParameter As ObjectParameter = If(location IsNot Nothing, New ObjectParameter("Location", location), New ObjectParameter("Location", GetType(String)))

        ' The test is HasValue, not a comparison with a default date. A Nullable holding the VB
        ' default Date (the minimum DateTime) is sent as that date rather than as NULL, so callers
        ' must pass Nothing when no payment date is known.
        Dim paymentDateParameter As ObjectParameter = If(paymentDate.HasValue, New ObjectParameter("PaymentDate", paymentDate), New ObjectParameter("PaymentDate", GetType(Date)))

        ' The settlement date is independent of the payment date. This method does not check their
        ' order, so a settlement earlier than the payment is passed through as given.
        Dim settlementDateParameter As ObjectParameter = If(settlementDate.HasValue, New ObjectParameter("SettlementDate", settlementDate), New ObjectParameter("SettlementDate", GetType(Date)))

        ' The institution id is a String like the other ids in this call. Numeric-looking input
        ' such as "0042" keeps its leading zeros because no conversion happens here.
        Dim institutionIdParameter As ObjectParameter = If(institutionId IsNot Nothing, New ObjectParameter("InstitutionId", institutionId), New ObjectParameter("InstitutionId", GetType(String)))

        Dim institutionNameParameter As ObjectParameter = If(institutionName IsNot Nothing, New ObjectParameter("InstitutionName", institutionName), New ObjectParameter("InstitutionName", GetType(String)))

        Dim branchNameParameter As ObjectParameter = If(branchName IsNot Nothing, New ObjectParameter("BranchName", branchName), New ObjectParameter("BranchName", GetType(String)))

        Dim bankNameParameter As ObjectParameter = If(bankName IsNot Nothing, New ObjectParameter("BankName", bankName), New ObjectParameter("BankName", GetType(String)))

        Dim customerNameParameter As ObjectParameter = If(customerName IsNot Nothing, New ObjectParameter("CustomerName", customerName), New ObjectParameter("CustomerName", GetType(String)))

        Dim otherCustomerInfoParameter As ObjectParameter = If(otherCustomerInfo IsNot Nothing, New ObjectParameter("OtherCustomerInfo", otherCustomerInfo), New ObjectParameter("OtherCustomerInfo", GetType(String)))

        Dim receiptNoParameter As ObjectParameter = If(receiptNo IsNot Nothing, New ObjectParameter("ReceiptNo", receiptNo), New ObjectParameter("ReceiptNo", GetType(String)))

        Dim tellerParameter As ObjectParameter = If(teller IsNot Nothing, New ObjectParameter("Teller", teller), New ObjectParameter("Teller", GetType(String)))

        Dim collectionsAccountParameter As ObjectParameter = If(collectionsAccount IsNot Nothing, New ObjectParameter("CollectionsAccount", collectionsAccount), New ObjectParameter("CollectionsAccount", GetType(String)))

        ' Each bank field is a separate parameter, so a code and a name that disagree are both
        ' sent as given. No lookup ties them together before the call.
        Dim bankCodeParameter As ObjectParameter = If(bankCode IsNot Nothing, New ObjectParameter("BankCode", bankCode), New ObjectParameter("BankCode", GetType(String)))

        Dim depositorNameParameter As ObjectParameter = If(depositorName IsNot Nothing, New ObjectParameter("DepositorName", depositorName), New ObjectParameter("DepositorName", GetType(String)))

        Dim depositorSlipNumberParameter As ObjectParameter = If(depositorSlipNumber IsNot Nothing, New ObjectParameter("DepositorSlipNumber", depositorSlipNumber), New ObjectParameter("DepositorSlipNumber", GetType(String)))

        Dim custReferenceParameter As ObjectParameter = If(custReference IsNot Nothing, New ObjectParameter("CustReference", custReference), New ObjectParameter("CustReference", GetType(String)))

        Dim customerPhoneNumberParameter As ObjectParameter = If(customerPhoneNumber IsNot Nothing, New ObjectParameter("CustomerPhoneNumber", customerPhoneNumber), New ObjectParameter("CustomerPhoneNumber", GetType(String)))

        Dim customerAddressParameter As ObjectParameter = If(customerAddress IsNot Nothing, New ObjectParameter("CustomerAddress", customerAddress), New ObjectParameter("CustomerAddress", GetType(String)))

        Dim paymentCurrencyParameter As ObjectParameter = If(paymentCurrency IsNot Nothing, New ObjectParameter("PaymentCurrency", paymentCurrency), New ObjectParameter("PaymentCurrency", GetType(String)))

        Dim itemNameParameter As ObjectParameter = If(itemName IsNot Nothing, New ObjectParameter("ItemName", itemName), New ObjectParameter("ItemName", GetType(String)))

        ' The quoted parameter name and the VB argument name are separate texts. Renaming the
        ' argument changes nothing sent to the database, but editing the quoted "Categorycode"
        ' makes the call stop matching the import's parameter.
        Dim categorycodeParameter As ObjectParameter = If(categorycode IsNot Nothing, New ObjectParameter("Categorycode", categorycode), New ObjectParameter("Categorycode", GetType(String)))

        Dim categoryNameParameter As ObjectParameter = If(categoryName IsNot Nothing, New ObjectParameter("CategoryName", categoryName), New ObjectParameter("CategoryName", GetType(String)))

        ' The quantity travels as a Long. A value of 0 is sent as 0, and only Nothing becomes
        ' NULL. The typed-NULL branch uses GetType(Long) so that the empty parameter keeps the
        ' Int64 type.
        Dim itemQuantityParameter As ObjectParameter = If(itemQuantity.HasValue, New ObjectParameter("ItemQuantity", itemQuantity), New ObjectParameter("ItemQuantity", GetType(Long)))

        Dim itemCodeParameter As ObjectParameter = If(itemCode IsNot Nothing, New ObjectParameter("ItemCode", itemCode), New ObjectParameter("ItemCode", GetType(String)))

        ' ItemAmount and Amount are sent separately and nothing here relates them. With
        ' ItemQuantity = 3, ItemAmount = 5.00 and Amount = 15.00, each value arrives as given.
        ' Passing Amount = 10.00 with the same item values is not rejected before the call.
        Dim itemAmountParameter As ObjectParameter = If(itemAmount.HasValue, New ObjectParameter("ItemAmount", itemAmount), New ObjectParameter("ItemAmount", GetType(Decimal)))

        Dim leadBankCodeParameter As ObjectParameter = If(leadBankCode IsNot Nothing, New ObjectParameter("LeadBankCode", leadBankCode), New ObjectParameter("LeadBankCode", GetType(String)))

        Dim leadBankNameParameter As ObjectParameter = If(leadBankName IsNot Nothing, New ObjectParameter("LeadBankName", leadBankName), New ObjectParameter("LeadBankName", GetType(String)))

        Dim serviceUsernameParameter As ObjectParameter = If(serviceUsername IsNot Nothing, New ObjectParameter("ServiceUsername", serviceUsername), New ObjectParameter("ServiceUsername", GetType(String)))

        ' The fee name is a plain String, sent as "" or NULL by the same empty-string rule as the
        ' other text arguments.
        Dim feeNameParameter As ObjectParameter = If(feeName IsNot Nothing, New ObjectParameter("FeeName", feeName), New ObjectParameter("FeeName", GetType(String)))

        Dim servicePasswordParameter As ObjectParameter = If(servicePassword IsNot Nothing, New ObjectParameter("ServicePassword", servicePassword), New ObjectParameter("ServicePassword", GetType(String)))

        Dim fTPUsernameParameter As ObjectParameter = If(fTPUsername IsNot Nothing, New ObjectParameter("FTPUsername", fTPUsername), New ObjectParameter("FTPUsername", GetType(String)))

        ' This is the last of the forty parameters. A variable built here reaches the procedure
        ' only if it also appears in the ExecuteFunction argument list below, so adding a
        ' parameter means editing both places.
        Dim fTPPasswordParameter As ObjectParameter = If(fTPPassword IsNot Nothing, New ObjectParameter("FTPPassword", fTPPassword), New ObjectParameter("FTPPassword", GetType(String)))

        ' "SavePaymentLog" is the function import name in the model, which is the name Entity
        ' Framework resolves, not necessarily the procedure's name in the database.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("SavePaymentLog", paymentLogIdParameter, amountParameter, paymentMethodParameter, paymentReferenceParameter, paymentStatusParameter, originalPaymentReferenceParameter, originalPaymentLogIdParameter, channelNameParameter, locationParameter, paymentDateParameter, settlementDateParameter, institutionIdParameter, institutionNameParameter, branchNameParameter, bankNameParameter, customerNameParameter, otherCustomerInfoParameter, receiptNoParameter, tellerParameter, collectionsAccountParameter, bankCodeParameter, depositorNameParameter, depositorSlipNumberParameter, custReferenceParameter, customerPhoneNumberParameter, customerAddressParameter, paymentCurrencyParameter, itemNameParameter, categorycodeParameter, categoryNameParameter, itemQuantityParameter, itemCodeParameter, itemAmountParameter, leadBankCodeParameter, leadBankNameParameter, serviceUsernameParameter, feeNameParameter, servicePasswordParameter, fTPUsernameParameter, fTPPasswordParameter)
    End Function

    ''' <summary>
    ''' Same call as the overload above, but the caller chooses how returned rows merge into the
    ''' context. NoTracking leaves them detached. AppendOnly attaches new entities and leaves
    ''' already-tracked ones unchanged. OverwriteChanges replaces tracked values with the
    ''' returned ones.
    ''' </summary>
    Public Overridable Function SavePaymentLog(paymentLogId As String, amount As Global.System.Nullable(Of Decimal), paymentMethod As String, paymentReference As String, paymentStatus As Global.System.Nullable(Of Integer), originalPaymentReference As String, originalPaymentLogId As String, channelName As String, location As String, paymentDate As Global.System.Nullable(Of Date), settlementDate As Global.System.Nullable(Of Date), institutionId As String, institutionName As String, branchName As String, bankName As String, customerName As String, otherCustomerInfo As String, receiptNo As String, teller As String, collectionsAccount As String, bankCode As String, depositorName As String, depositorSlipNumber As String, custReference As String, customerPhoneNumber As String, customerAddress As String, paymentCurrency As String, itemName As String, categorycode As String, categoryName As String, itemQuantity As Global.System.Nullable(Of Long), itemCode As String, itemAmount As Global.System.Nullable(Of Decimal), leadBankCode As String, leadBankName As String, serviceUsername As String, feeName As String, servicePassword As String, fTPUsername As String, fTPPassword As String, mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        ' This block rebuilds the same forty parameters as the first overload line for line. A
        ' change to any name, type or null rule must be made here, in the first overload and in
        ' SaveReverseLog, or the variants drift apart.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        ' When the Nullable has a value, passing it as Object boxes the inner Decimal. An amount
        ' of 12.50 therefore becomes a parameter of type Decimal with value 12.50, the same type
        ' the empty branch declares with GetType(Decimal).
        Dim amountParameter As ObjectParameter = If(amount.HasValue, New ObjectParameter("Amount", amount), New ObjectParameter("Amount", GetType(Decimal)))

        Dim paymentMethodParameter As ObjectParameter = If(paymentMethod IsNot Nothing, New ObjectParameter("PaymentMethod", paymentMethod), New ObjectParameter("PaymentMethod", GetType(String)))

        Dim paymentReferenceParameter As ObjectParameter = If(paymentReference IsNot Nothing, New ObjectParameter("PaymentReference", paymentReference), New ObjectParameter("PaymentReference", GetType(String)))

        ' Zero and Nothing are told apart here exactly as in the first overload. Only Nothing
        ' reaches the procedure as NULL.
        Dim paymentStatusParameter As ObjectParameter = If(paymentStatus.HasValue, New ObjectParameter("PaymentStatus", paymentStatus), New ObjectParameter("PaymentStatus", GetType(Integer)))

        Dim originalPaymentReferenceParameter As ObjectParameter = If(originalPaymentReference IsNot Nothing, New ObjectParameter("OriginalPaymentReference", originalPaymentReference), New ObjectParameter("OriginalPaymentReference", GetType(String)))

        Dim originalPaymentLogIdParameter As ObjectParameter = If(originalPaymentLogId IsNot Nothing, New ObjectParameter("OriginalPaymentLogId", originalPaymentLogId), New ObjectParameter("OriginalPaymentLogId", GetType(String)))

        Dim channelNameParameter As ObjectParameter = If(channelName IsNot Nothing, New ObjectParameter("ChannelName", channelName), New ObjectParameter("ChannelName", GetType(String)))

        Dim locationParameter As ObjectParameter = If(location IsNot Nothing, New ObjectParameter("Location", location), New ObjectParameter("Location", GetType(String)))

        ' Dates in this overload follow the HasValue rule too. A default Date is sent as a value,
        ' not as NULL.
        Dim paymentDateParameter As ObjectParameter = If(paymentDate.HasValue, New ObjectParameter("PaymentDate", paymentDate), New ObjectParameter("PaymentDate", GetType(Date)))

        Dim settlementDateParameter As ObjectParameter = If(settlementDate.HasValue, New ObjectParameter("SettlementDate", settlementDate), New ObjectParameter("SettlementDate", GetType(Date)))

        Dim institutionIdParameter As ObjectParameter = If(institutionId IsNot Nothing, New ObjectParameter("InstitutionId", institutionId), New ObjectParameter("InstitutionId", GetType(String)))

        Dim institutionNameParameter As ObjectParameter = If(institutionName IsNot Nothing, New ObjectParameter("InstitutionName", institutionName), New ObjectParameter("InstitutionName", GetType(String)))

        Dim branchNameParameter As ObjectParameter = If(branchName IsNot Nothing, New ObjectParameter("BranchName", branchName), New ObjectParameter("BranchName", GetType(String)))

        Dim bankNameParameter As ObjectParameter = If(bankName IsNot Nothing, New ObjectParameter("BankName", bankName), New ObjectParameter("BankName", GetType(String)))

        Dim customerNameParameter As ObjectParameter = If(customerName IsNot Nothing, New ObjectParameter("CustomerName", customerName), New ObjectParameter("CustomerName", GetType(String)))

        Dim otherCustomerInfoParameter As ObjectParameter = If(otherCustomerInfo IsNot Nothing, New ObjectParameter("OtherCustomerInfo", otherCustomerInfo), New ObjectParameter("OtherCustomerInfo", GetType(String)))

        Dim receiptNoParameter As ObjectParameter = If(receiptNo IsNot Nothing, New ObjectParameter("ReceiptNo", receiptNo), New ObjectParameter("ReceiptNo", GetType(String)))

        Dim tellerParameter As ObjectParameter = If(teller IsNot Nothing, New ObjectParameter("Teller", teller), New ObjectParameter("Teller", GetType(String)))

        Dim collectionsAccountParameter As ObjectParameter = If(collectionsAccount IsNot Nothing, New ObjectParameter("CollectionsAccount", collectionsAccount), New ObjectParameter("CollectionsAccount", GetType(String)))

        Dim bankCodeParameter As ObjectParameter = If(bankCode IsNot Nothing, New ObjectParameter("BankCode", bankCode), New ObjectParameter("BankCode", GetType(String)))

        Dim depositorNameParameter As ObjectParameter = If(depositorName IsNot Nothing, New ObjectParameter("DepositorName", depositorName), New ObjectParameter("DepositorName", GetType(String)))

        Dim depositorSlipNumberParameter As ObjectParameter = If(depositorSlipNumber IsNot Nothing, New ObjectParameter("DepositorSlipNumber", depositorSlipNumber), New ObjectParameter("DepositorSlipNumber", GetType(String)))

        ' The customer reference is forwarded unchanged, as in the first overload, with "" kept
        ' distinct from NULL.
        Dim custReferenceParameter As ObjectParameter = If(custReference IsNot Nothing, New ObjectParameter("CustReference", custReference), New ObjectParameter("CustReference", GetType(String)))

        Dim customerPhoneNumberParameter As ObjectParameter = If(customerPhoneNumber IsNot Nothing, New ObjectParameter("CustomerPhoneNumber", customerPhoneNumber), New ObjectParameter("CustomerPhoneNumber", GetType(String)))

        Dim customerAddressParameter As ObjectParameter = If(customerAddress IsNot Nothing, New ObjectParameter("CustomerAddress", customerAddress), New ObjectParameter("CustomerAddress", GetType(String)))

        Dim paymentCurrencyParameter As ObjectParameter = If(paymentCurrency IsNot Nothing, New ObjectParameter("PaymentCurrency", paymentCurrency), New ObjectParameter("PaymentCurrency", GetType(String)))

        Dim itemNameParameter As ObjectParameter = If(itemName IsNot Nothing, New ObjectParameter("ItemName", itemName), New ObjectParameter("ItemName", GetType(String)))

        Dim categorycodeParameter As ObjectParameter = If(categorycode IsNot Nothing, New ObjectParameter("Categorycode", categorycode), New ObjectParameter("Categorycode", GetType(String)))

        Dim categoryNameParameter As ObjectParameter = If(categoryName IsNot Nothing, New ObjectParameter("CategoryName", categoryName), New ObjectParameter("CategoryName", GetType(String)))

        ' ItemQuantity keeps the Int64 type in both branches, matching the first overload, so the
        ' two calls send identically typed parameters.
        Dim itemQuantityParameter As ObjectParameter = If(itemQuantity.HasValue, New ObjectParameter("ItemQuantity", itemQuantity), New ObjectParameter("ItemQuantity", GetType(Long)))

        Dim itemCodeParameter As ObjectParameter = If(itemCode IsNot Nothing, New ObjectParameter("ItemCode", itemCode), New ObjectParameter("ItemCode", GetType(String)))

        ' As in the first overload, the item amount is not checked against Amount or ItemQuantity
        ' before the call.
        Dim itemAmountParameter As ObjectParameter = If(itemAmount.HasValue, New ObjectParameter("ItemAmount", itemAmount), New ObjectParameter("ItemAmount", GetType(Decimal)))

        Dim leadBankCodeParameter As ObjectParameter = If(leadBankCode IsNot Nothing, New ObjectParameter("LeadBankCode", leadBankCode), New ObjectParameter("LeadBankCode", GetType(String)))

        Dim leadBankNameParameter As ObjectParameter = If(leadBankName IsNot Nothing, New ObjectParameter("LeadBankName", leadBankName), New ObjectParameter("LeadBankName", GetType(String)))

        Dim serviceUsernameParameter As ObjectParameter = If(serviceUsername IsNot Nothing, New ObjectParameter("ServiceUsername", serviceUsername), New ObjectParameter("ServiceUsername", GetType(String)))

        Dim feeNameParameter As ObjectParameter = If(feeName IsNot Nothing, New ObjectParameter("FeeName", feeName), New ObjectParameter("FeeName", GetType(String)))

        Dim servicePasswordParameter As ObjectParameter = If(servicePassword IsNot Nothing, New ObjectParameter("ServicePassword", servicePassword), New ObjectParameter("ServicePassword", GetType(String)))

        Dim fTPUsernameParameter As ObjectParameter = If(fTPUsername IsNot Nothing, New ObjectParameter("FTPUsername", fTPUsername), New ObjectParameter("FTPUsername", GetType(String)))

        ' After this line the only input not yet used is mergeOption. Any MergeOption value is
        ' passed straight to ExecuteFunction, and nothing here checks it.
        Dim fTPPasswordParameter As ObjectParameter = If(fTPPassword IsNot Nothing, New ObjectParameter("FTPPassword", fTPPassword), New ObjectParameter("FTPPassword", GetType(String)))

        ' The merge option goes ahead of the parameter list. That is the only difference from
        ' the call in the first overload.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("SavePaymentLog", mergeOption, paymentLogIdParameter, amountParameter, paymentMethodParameter, paymentReferenceParameter, paymentStatusParameter, originalPaymentReferenceParameter, originalPaymentLogIdParameter, channelNameParameter, locationParameter, paymentDateParameter, settlementDateParameter, institutionIdParameter, institutionNameParameter, branchNameParameter, bankNameParameter, customerNameParameter, otherCustomerInfoParameter, receiptNoParameter, tellerParameter, collectionsAccountParameter, bankCodeParameter, depositorNameParameter, depositorSlipNumberParameter, custReferenceParameter, customerPhoneNumberParameter, customerAddressParameter, paymentCurrencyParameter, itemNameParameter, categorycodeParameter, categoryNameParameter, itemQuantityParameter, itemCodeParameter, itemAmountParameter, leadBankCodeParameter, leadBankNameParameter, serviceUsernameParameter, feeNameParameter, servicePasswordParameter, fTPUsernameParameter, fTPPasswordParameter)
    End Function

    ''' <summary>
    ''' No filter is passed, so any grouping or narrowing happens inside the procedure. The
    ''' result type is a complex type, not an entity, so its rows are never tracked by the
    ''' context. That is why there is no merge-option overload.
    ''' </summary>
    Public Overridable Function GetPaymentLogSummaryByBank() As ObjectResult(Of GetPaymentLogSummaryByBank_Result)
        ' The procedure runs as soon as ExecuteFunction is called. The returned ObjectResult reads
        ' the open data reader as it is enumerated, so the connection stays busy until enumeration
        ' ends or the result is disposed.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of GetPaymentLogSummaryByBank_Result)("GetPaymentLogSummaryByBank")
    End Function

    ''' <summary>
    ''' Unlike SavePaymentLog, this returns no rows, only the count reported when the procedure
    ''' runs. If the procedure sets NOCOUNT the count is -1, so the value is not a success flag
    ''' by itself. It also takes originalAmount between originalPaymentLogId and channelName, so
    ''' the two save methods cannot share a positional argument list.
    ''' </summary>
    Public Overridable Function SaveReverseLog(paymentLogId As String, amount As Global.System.Nullable(Of Decimal), paymentMethod As String, paymentReference As String, paymentStatus As Global.System.Nullable(Of Integer), originalPaymentReference As String, originalPaymentLogId As String, originalAmount As Global.System.Nullable(Of Decimal), channelName As String, location As String, paymentDate As Global.System.Nullable(Of Date), settlementDate As Global.System.Nullable(Of Date), institutionId As String, institutionName As String, branchName As String, bankName As String, customerName As String, otherCustomerInfo As String, receiptNo As String, teller As String, collectionsAccount As String, bankCode As String, depositorName As String, depositorSlipNumber As String, custReference As String, customerPhoneNumber As String, customerAddress As String, paymentCurrency As String, itemName As String, categorycode As String, categoryName As String, itemQuantity As Global.System.Nullable(Of Long), itemCode As String, itemAmount As Global.System.Nullable(Of Decimal), leadBankCode As String, leadBankName As String, serviceUsername As String, feeName As String, servicePassword As String, fTPUsername As String, fTPPassword As String) As Integer
        ' The parameters are built in the same way as in SavePaymentLog, and a change to a shared
        ' parameter must be mirrored there. Only OriginalAmount is unique to this method.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        ' Amount here and OriginalAmount below are separate values. Nothing in this method
        ' compares them, so a reversal of 100.00 must supply each figure explicitly.
        Dim amountParameter As ObjectParameter = If(amount.HasValue, New ObjectParameter("Amount", amount), New ObjectParameter("Amount", GetType(Decimal)))

        Dim paymentMethodParameter As ObjectParameter = If(paymentMethod IsNot Nothing, New ObjectParameter("PaymentMethod", paymentMethod), New ObjectParameter("PaymentMethod", GetType(String)))

        Dim paymentReferenceParameter As ObjectParameter = If(paymentReference IsNot Nothing, New ObjectParameter("PaymentReference", paymentReference), New ObjectParameter("PaymentReference", GetType(String)))

        ' As in the save path, a status of 0 is sent as 0 and only Nothing is sent as NULL.
        Dim paymentStatusParameter As ObjectParameter = If(paymentStatus.HasValue, New ObjectParameter("PaymentStatus", paymentStatus), New ObjectParameter("PaymentStatus", GetType(Integer)))

        ' The original reference and id are the fields a reversal would normally fill, yet the
        ' same Nothing-to-NULL rule applies. This method does not require them.
        Dim originalPaymentReferenceParameter As ObjectParameter = If(originalPaymentReference IsNot Nothing, New ObjectParameter("OriginalPaymentReference", originalPaymentReference), New ObjectParameter("OriginalPaymentReference", GetType(String)))

        Dim originalPaymentLogIdParameter As ObjectParameter = If(originalPaymentLogId IsNot Nothing, New ObjectParameter("OriginalPaymentLogId", originalPaymentLogId), New ObjectParameter("OriginalPaymentLogId", GetType(String)))

        ' OriginalAmount exists only on the reversal path. When empty it is sent as NULL, like
        ' the other Decimal arguments.
        Dim originalAmountParameter As ObjectParameter = If(originalAmount.HasValue, New ObjectParameter("OriginalAmount", originalAmount), New ObjectParameter("OriginalAmount", GetType(Decimal)))

        ' From this argument onward the values shift one position later than in SavePaymentLog.
        ' Calls written with named arguments are not affected by that shift.
        Dim channelNameParameter As ObjectParameter = If(channelName IsNot Nothing, New ObjectParameter("ChannelName", channelName), New ObjectParameter("ChannelName", GetType(String)))

        Dim locationParameter As ObjectParameter = If(location IsNot Nothing, New ObjectParameter("Location", location), New ObjectParameter("Location", GetType(String)))

        ' The payment and settlement dates follow the HasValue rule. A default Date is sent as a
        ' real date value.
        Dim paymentDateParameter As ObjectParameter = If(paymentDate.HasValue, New ObjectParameter("PaymentDate", paymentDate), New ObjectParameter("PaymentDate", GetType(Date)))

        Dim settlementDateParameter As ObjectParameter = If(settlementDate.HasValue, New ObjectParameter("SettlementDate", settlementDate), New ObjectParameter("SettlementDate", GetType(Date)))

        Dim institutionIdParameter As ObjectParameter = If(institutionId IsNot Nothing, New ObjectParameter("InstitutionId", institutionId), New ObjectParameter("InstitutionId", GetType(String)))

        Dim institutionNameParameter As ObjectParameter = If(institutionName IsNot Nothing, New ObjectParameter("InstitutionName", institutionName), New ObjectParameter("InstitutionName", GetType(String)))

        Dim branchNameParameter As ObjectParameter = If(branchName IsNot Nothing, New ObjectParameter("BranchName", branchName), New ObjectParameter("BranchName", GetType(String)))

        Dim bankNameParameter As ObjectParameter = If(bankName IsNot Nothing, New ObjectParameter("BankName", bankName), New ObjectParameter("BankName", GetType(String)))

        Dim customerNameParameter As ObjectParameter = If(customerName IsNot Nothing, New ObjectParameter("CustomerName", customerName), New ObjectParameter("CustomerName", GetType(String)))

        Dim otherCustomerInfoParameter As ObjectParameter = If(otherCustomerInfo IsNot Nothing, New ObjectParameter("OtherCustomerInfo", otherCustomerInfo), New ObjectParameter("OtherCustomerInfo", GetType(String)))

        Dim receiptNoParameter As ObjectParameter = If(receiptNo IsNot Nothing, New ObjectParameter("ReceiptNo", receiptNo), New ObjectParameter("ReceiptNo", GetType(String)))

        Dim tellerParameter As ObjectParameter = If(teller IsNot Nothing, New ObjectParameter("Teller", teller), New ObjectParameter("Teller", GetType(String)))

        Dim collectionsAccountParameter As ObjectParameter = If(collectionsAccount IsNot Nothing, New ObjectParameter("CollectionsAccount", collectionsAccount), New ObjectParameter("CollectionsAccount", GetType(String)))

        Dim bankCodeParameter As ObjectParameter = If(bankCode IsNot Nothing, New ObjectParameter("BankCode", bankCode), New ObjectParameter("BankCode", GetType(String)))

        Dim depositorNameParameter As ObjectParameter = If(depositorName IsNot Nothing, New ObjectParameter("DepositorName", depositorName), New ObjectParameter("DepositorName", GetType(String)))

        Dim depositorSlipNumberParameter As ObjectParameter = If(depositorSlipNumber IsNot Nothing, New ObjectParameter("DepositorSlipNumber", depositorSlipNumber), New ObjectParameter("DepositorSlipNumber", GetType(String)))

        Dim custReferenceParameter As ObjectParameter = If(custReference IsNot Nothing, New ObjectParameter("CustReference", custReference), New ObjectParameter("CustReference", GetType(String)))

        Dim customerPhoneNumberParameter As ObjectParameter = If(customerPhoneNumber IsNot Nothing, New ObjectParameter("CustomerPhoneNumber", customerPhoneNumber), New ObjectParameter("CustomerPhoneNumber", GetType(String)))

        Dim customerAddressParameter As ObjectParameter = If(customerAddress IsNot Nothing, New ObjectParameter("CustomerAddress", customerAddress), New ObjectParameter("CustomerAddress", GetType(String)))

        Dim paymentCurrencyParameter As ObjectParameter = If(paymentCurrency IsNot Nothing, New ObjectParameter("PaymentCurrency", paymentCurrency), New ObjectParameter("PaymentCurrency", GetType(String)))

        Dim itemNameParameter As ObjectParameter = If(itemName IsNot Nothing, New ObjectParameter("ItemName", itemName), New ObjectParameter("ItemName", GetType(String)))

        Dim categorycodeParameter As ObjectParameter = If(categorycode IsNot Nothing, New ObjectParameter("Categorycode", categorycode), New ObjectParameter("Categorycode", GetType(String)))

        Dim categoryNameParameter As ObjectParameter = If(categoryName IsNot Nothing, New ObjectParameter("CategoryName", categoryName), New ObjectParameter("CategoryName", GetType(String)))

        ' The quantity keeps the Int64 type even when it is empty, as in both save overloads.
        Dim itemQuantityParameter As ObjectParameter = If(itemQuantity.HasValue, New ObjectParameter("ItemQuantity", itemQuantity), New ObjectParameter("ItemQuantity", GetType(Long)))

        Dim itemCodeParameter As ObjectParameter = If(itemCode IsNot Nothing, New ObjectParameter("ItemCode", itemCode), New ObjectParameter("ItemCode", GetType(String)))

        ' The item amount is sent as given and is not derived from Amount or OriginalAmount.
        Dim itemAmountParameter As ObjectParameter = If(itemAmount.HasValue, New ObjectParameter("ItemAmount", itemAmount), New ObjectParameter("ItemAmount", GetType(Decimal)))

        Dim leadBankCodeParameter As ObjectParameter = If(leadBankCode IsNot Nothing, New ObjectParameter("LeadBankCode", leadBankCode), New ObjectParameter("LeadBankCode", GetType(String)))

        Dim leadBankNameParameter As ObjectParameter = If(leadBankName IsNot Nothing, New ObjectParameter("LeadBankName", leadBankName), New ObjectParameter("LeadBankName", GetType(String)))

        Dim serviceUsernameParameter As ObjectParameter = If(serviceUsername IsNot Nothing, New ObjectParameter("ServiceUsername", serviceUsername), New ObjectParameter("ServiceUsername", GetType(String)))

        Dim feeNameParameter As ObjectParameter = If(feeName IsNot Nothing, New ObjectParameter("FeeName", feeName), New ObjectParameter("FeeName", GetType(String)))

        Dim servicePasswordParameter As ObjectParameter = If(servicePassword IsNot Nothing, New ObjectParameter("ServicePassword", servicePassword), New ObjectParameter("ServicePassword", GetType(String)))

        Dim fTPUsernameParameter As ObjectParameter = If(fTPUsername IsNot Nothing, New ObjectParameter("FTPUsername", fTPUsername), New ObjectParameter("FTPUsername", GetType(String)))

        ' This is the last of forty-one parameters. The call below must list each one, including
        ' OriginalAmount in eighth position.
        Dim fTPPasswordParameter As ObjectParameter = If(fTPPassword IsNot Nothing, New ObjectParameter("FTPPassword", fTPPassword), New ObjectParameter("FTPPassword", GetType(String)))

        ' The non-generic ExecuteFunction runs the procedure at once and returns the
        ' affected-row count. Nothing is materialized, so the context gains no tracked
        ' entities from this call.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("SaveReverseLog", paymentLogIdParameter, amountParameter, paymentMethodParameter, paymentReferenceParameter, paymentStatusParameter, originalPaymentReferenceParameter, originalPaymentLogIdParameter, originalAmountParameter, channelNameParameter, locationParameter, paymentDateParameter, settlementDateParameter, institutionIdParameter, institutionNameParameter, branchNameParameter, bankNameParameter, customerNameParameter, otherCustomerInfoParameter, receiptNoParameter, tellerParameter, collectionsAccountParameter, bankCodeParameter, depositorNameParameter, depositorSlipNumberParameter, custReferenceParameter, customerPhoneNumberParameter, customerAddressParameter, paymentCurrencyParameter, itemNameParameter, categorycodeParameter, categoryNameParameter, itemQuantityParameter, itemCodeParameter, itemAmountParameter, leadBankCodeParameter, leadBankNameParameter, serviceUsernameParameter, feeNameParameter, servicePasswordParameter, fTPUsernameParameter, fTPPasswordParameter)
    End Function

    ''' <summary>
    ''' Either bound may be Nothing and is then sent as NULL. How an open bound is treated is
    ''' decided by the procedure.
    ''' </summary>
    Public Overridable Function GetPaymentByPeriod(periodFrom As Global.System.Nullable(Of Date), periodTo As Global.System.Nullable(Of Date)) As ObjectResult(Of PaymentLog)
        ' A Date carries a time of day. A value built from a calendar day alone is sent with
        ' midnight as its time, so whether rows later that day are included depends on how the
        ' procedure compares the bound.
        Dim periodFromParameter As ObjectParameter = If(periodFrom.HasValue, New ObjectParameter("PeriodFrom", periodFrom), New ObjectParameter("PeriodFrom", GetType(Date)))

        ' The two bounds are not compared here. A periodTo earlier than periodFrom is sent
        ' unchanged, and the outcome is left to the procedure.
        Dim periodToParameter As ObjectParameter = If(periodTo.HasValue, New ObjectParameter("PeriodTo", periodTo), New ObjectParameter("PeriodTo", GetType(Date)))

        ' Without a merge option, returned rows are attached under AppendOnly. A row already
        ' tracked by this context keeps its in-memory values even if the database now differs.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPeriod", periodFromParameter, periodToParameter)
    End Function

    ''' <summary>
    ''' This overload builds the same two parameters as the one above. NoTracking suits read-only
    ''' listings, because rows then stay detached and do not grow the context's tracker.
    ''' </summary>
    Public Overridable Function GetPaymentByPeriod(periodFrom As Global.System.Nullable(Of Date), periodTo As Global.System.Nullable(Of Date), mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        Dim periodFromParameter As ObjectParameter = If(periodFrom.HasValue, New ObjectParameter("PeriodFrom", periodFrom), New ObjectParameter("PeriodFrom", GetType(Date)))

        Dim periodToParameter As ObjectParameter = If(periodTo.HasValue, New ObjectParameter("PeriodTo", periodTo), New ObjectParameter("PeriodTo", GetType(Date)))

        ' The merge option sits between the function name and the parameters. This is the same
        ' call shape as the SavePaymentLog overload with a merge option.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPeriod", mergeOption, periodFromParameter, periodToParameter)
    End Function

    ''' <summary>
    ''' Here the id is a Long, while GetPaymentByPaymentLogIdAndAmount, UpdateNotificationLog
    ''' and both save methods take it as a String. Callers holding one form must convert before
    ''' calling the other.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentLogId(paymentLogId As Global.System.Nullable(Of Long)) As ObjectResult(Of PaymentLog)
        ' The id is sent as an Int64. Nothing becomes a typed NULL Long rather than 0, so a
        ' missing id never looks like id 0.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId.HasValue, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(Long)))

        ' The result may hold zero or more rows, and an empty ObjectResult is how no match shows
        ' up. No exception is raised for it.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentLogId", paymentLogIdParameter)
    End Function

    ''' <summary>
    ''' This overload is the same as the one above but takes a merge option. OverwriteChanges here
    ''' refreshes a tracked PaymentLog with the row the procedure returns.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentLogId(paymentLogId As Global.System.Nullable(Of Long), mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        ' The id is built in the same way as in the overload above, so both send identical
        ' parameters for the same input.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId.HasValue, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(Long)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentLogId", mergeOption, paymentLogIdParameter)
    End Function

    ''' <summary>
    ''' Both values go to the procedure together. A Nothing amount is sent as NULL rather than
    ''' 0, so it does not match a zero-amount payment through this parameter.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentLogIdAndAmount(paymentLogId As String, amount As Global.System.Nullable(Of Decimal)) As ObjectResult(Of PaymentLog)
        ' The id travels as a String here, so "0042" and "42" are different values at this call.
        ' Unlike GetPaymentByPaymentLogId, no numeric conversion takes place.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        ' Zero and Nothing stay distinct. An amount of 0.00 is sent as 0.00 and only Nothing
        ' becomes NULL.
        Dim amountParameter As ObjectParameter = If(amount.HasValue, New ObjectParameter("Amount", amount), New ObjectParameter("Amount", GetType(Decimal)))

        ' Rows are attached under AppendOnly, so a PaymentLog already tracked keeps its current
        ' values instead of the values just returned.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentLogIdAndAmount", paymentLogIdParameter, amountParameter)
    End Function

    ''' <summary>
    ''' This overload builds the same two parameters as the one above, then passes the caller's
    ''' merge option first.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentLogIdAndAmount(paymentLogId As String, amount As Global.System.Nullable(Of Decimal), mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        Dim amountParameter As ObjectParameter = If(amount.HasValue, New ObjectParameter("Amount", amount), New ObjectParameter("Amount", GetType(Decimal)))

        ' As in the other overloads with a merge option, the option goes before the parameters and
        ' is not validated here.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentLogIdAndAmount", mergeOption, paymentLogIdParameter, amountParameter)
    End Function

    ''' <summary>
    ''' Returns the row count reported by the procedure, not a PaymentLog. A result of 0 means
    ''' no row was reported changed. A result of -1 means the procedure reported no count.
    ''' </summary>
    Public Overridable Function UpdateNotificationLog(logMsg As String, notificationType As Global.System.Nullable(Of Integer), paymentLogId As String) As Integer
        ' A Nothing message is sent as NULL and "" is sent as an empty string. The message text is
        ' not trimmed or length-checked before the call.
        Dim logMsgParameter As ObjectParameter = If(logMsg IsNot Nothing, New ObjectParameter("LogMsg", logMsg), New ObjectParameter("LogMsg", GetType(String)))

        ' The notification type is an Integer. A value of 0 is sent as 0, while Nothing becomes
        ' NULL.
        Dim notificationTypeParameter As ObjectParameter = If(notificationType.HasValue, New ObjectParameter("NotificationType", notificationType), New ObjectParameter("NotificationType", GetType(Integer)))

        ' The id is a String, matching the save methods and not GetPaymentByPaymentLogId. A
        ' numeric id must be converted with ToString before this call.
        Dim paymentLogIdParameter As ObjectParameter = If(paymentLogId IsNot Nothing, New ObjectParameter("PaymentLogId", paymentLogId), New ObjectParameter("PaymentLogId", GetType(String)))

        ' The procedure runs at once and only its reported row count comes back. Any PaymentLog
        ' already tracked by this context is not refreshed, so read it again if the updated values
        ' are needed.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction("UpdateNotificationLog", logMsgParameter, notificationTypeParameter, paymentLogIdParameter)
    End Function

    ''' <summary>
    ''' This lookup is by reference text, and the value is sent exactly as given. The result may
    ''' contain several rows, and enumerating it reads them in the order the procedure returns.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentReference(paymentReference As String) As ObjectResult(Of PaymentLog)
        ' A Nothing reference becomes NULL and "" stays an empty string. How each is matched is
        ' decided by the procedure.
        Dim paymentReferenceParameter As ObjectParameter = If(paymentReference IsNot Nothing, New ObjectParameter("PaymentReference", paymentReference), New ObjectParameter("PaymentReference", GetType(String)))

        ' Returned rows are attached under AppendOnly, as in the other lookups without a merge
        ' option.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentReference", paymentReferenceParameter)
    End Function

    ''' <summary>
    ''' This overload is the same lookup with a caller-chosen merge option. NoTracking leaves the
    ''' returned rows detached from this context.
    ''' </summary>
    Public Overridable Function GetPaymentByPaymentReference(paymentReference As String, mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        ' The parameter is built in the same way as in the overload above.
        Dim paymentReferenceParameter As ObjectParameter = If(paymentReference IsNot Nothing, New ObjectParameter("PaymentReference", paymentReference), New ObjectParameter("PaymentReference", GetType(String)))

        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByPaymentReference", mergeOption, paymentReferenceParameter)
    End Function

    ''' <summary>
    ''' Which column the name is matched against, and whether the match is exact or partial, is set
    ''' by the procedure. This method only forwards the text.
    ''' </summary>
    Public Overridable Function GetPaymentByName(name As String) As ObjectResult(Of PaymentLog)
        ' The name is not trimmed or escaped here, so leading or trailing spaces reach the
        ' procedure unchanged.
        Dim nameParameter As ObjectParameter = If(name IsNot Nothing, New ObjectParameter("Name", name), New ObjectParameter("Name", GetType(String)))

        ' The rows stream from an open reader, so the result must be enumerated, or copied with
        ' ToList, before the context is disposed.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByName", nameParameter)
    End Function

    ''' <summary>
    ''' This overload is the same name lookup with a caller-chosen merge option and an identical
    ''' parameter.
    ''' </summary>
    Public Overridable Function GetPaymentByName(name As String, mergeOption As MergeOption) As ObjectResult(Of PaymentLog)
        Dim nameParameter As ObjectParameter = If(name IsNot Nothing, New ObjectParameter("Name", name), New ObjectParameter("Name", GetType(String)))

        ' This call has the same shape as the other overloads with a merge option: the option
        ' comes first, then the single name parameter.
        Return DirectCast(Me, IObjectContextAdapter).ObjectContext.ExecuteFunction(Of PaymentLog)("GetPaymentByName", mergeOption, nameParameter)
    End Function

End Class
