''' <summary>
''' The program's session, settings and shared functions. The screens read it as AppSettings, pn
''' and AppConfig (the other two are Import aliases in App.vbproj). It is a class of Shared
''' members rather than a Module, so that its many names do not reach unqualified calls of the
''' same names elsewhere (ToDate, LabelText).
''' </summary>
Public NotInheritable Class AppSettings

    ' ---- The session: set by the sign-in (StartupForm) ----
    Public Shared UserId, UserName, UserRole, Password, UserCode, UserLevel, UserGroup, UserType As String
    ''' <summary>
    ''' These session fields are plain Shared variables, so there is one copy for the whole process
    ''' and every screen reads the same values. Each string starts as Nothing until it is assigned.
    ''' In Visual Basic, `= ""` is True for Nothing, but calling `.Length` or `.Trim` on it throws
    ''' NullReferenceException.
    ''' </summary>
    Public Shared CompanyId, CompanyCode, CompanyName, CompanyAddress, CompanyPhone, CompanyEmail As String
    ''' <summary>
    ''' BranchId, BranchCode and UnitID are also read through the CurrentBranchId, Branch_Id,
    ''' CurrentBranchCode and CurrentUnitId properties below. UnitID is rewritten by ApplySelection
    ''' whenever a site row is picked, so it can change after the sign-in. FiscalYear and PeriodId
    ''' are kept as text, not numbers or dates.
    ''' </summary>
    Public Shared BranchId, BranchCode, Branch_Name, FiscalYear, PeriodId, UnitID, BranchNo As String

    ' Other names of the session values.
    Public Shared ReadOnly Property CurrentUserId As String
        Get
            ' Each alias reads its field at the moment it is called and copies nothing. A later
            ' assignment to UserId is therefore seen through every name at once. None of these
            ' properties has a setter, so code that changes the session must assign the underlying
            ' field.
            Return UserId
        End Get
    End Property
    Public Shared ReadOnly Property CurrentUserName As String
        Get
            Return UserName
        End Get
    End Property
    Public Shared ReadOnly Property CurrentUser As String
        Get
            ' CurrentUser, LoginUser, UsersName and User_Name all return UserName, the display
            ' name, and not UserId. Code that needs the key stored in tables such as UserRights
            ' must use CurrentUserId or UserId.
            Return UserName
        End Get
    End Property
    Public Shared ReadOnly Property LoginUser As String
        Get
            Return UserName
        End Get
    End Property
    Public Shared ReadOnly Property UsersName As String
        Get
            Return UserName
        End Get
    End Property
    Public Shared ReadOnly Property User_Name As String
        Get
            Return UserName
        End Get
    End Property
    Public Shared ReadOnly Property CurrentUserCode As String
        Get
            ' This returns UserCode, which is a separate field from UserId. Nothing in this class
            ' copies one into the other.
            Return UserCode
        End Get
    End Property
    Public Shared ReadOnly Property CurrentCompanyId As String
        Get
            Return CompanyId
        End Get
    End Property
    Public Shared ReadOnly Property ComID As String
        Get
            ' ComID returns CompanyId, not CompanyCode; Company_Code is the alias for the code.
            Return CompanyId
        End Get
    End Property
    Public Shared ReadOnly Property Company_Code As String
        Get
            Return CompanyCode
        End Get
    End Property
    Public Shared ReadOnly Property Company_Name As String
        Get
            Return CompanyName
        End Get
    End Property
    Public Shared ReadOnly Property Company_Address As String
        Get
            Return CompanyAddress
        End Get
    End Property
    Public Shared ReadOnly Property Company_Phone As String
        Get
            Return CompanyPhone
        End Get
    End Property
    Public Shared ReadOnly Property CurrentBranchId As String
        Get
            Return BranchId
        End Get
    End Property
    Public Shared ReadOnly Property Branch_Id As String
        Get
            ' CurrentBranchId and Branch_Id both return BranchId. The branch's code is only
            ' reachable through CurrentBranchCode.
            Return BranchId
        End Get
    End Property
    Public Shared ReadOnly Property CurrentBranchCode As String
        Get
            Return BranchCode
        End Get
    End Property
    Public Shared ReadOnly Property CurrentUnitId As String
        Get
            Return UnitID
        End Get
    End Property

    ' ---- The connection: the program's connection setting under all its names ----
    Public Shared ReadOnly Property ConnectionString As String
        Get
            ' The value is read from My.Settings on every access and is not cached here. A
            ' connection string changed in the settings is used by the next command that asks for
            ' it. Every other connection name below forwards to this getter.
            Return My.Settings.ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property Conn_String As String
        Get
            ' Conn_String, cnStr, pbWebAppConStr, ReportConnectionString and
            ' Connection_String_Stimul all return ConnectionString unchanged. Reports and data
            ' screens therefore always reach the same database, and none of these names can be
            ' pointed elsewhere on its own.
            Return ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property cnStr As String
        Get
            Return ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property pbWebAppConStr As String
        Get
            Return ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property ReportConnectionString As String
        Get
            Return ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property Connection_String_Stimul As String
        Get
            Return ConnectionString
        End Get
    End Property
    Public Shared ReadOnly Property ServerName As String
        Get
            ' The connection string is parsed again by SqlConnectionStringBuilder on each read,
            ' and a malformed string makes the constructor throw ArgumentException. For example,
            ' "Server=HOST\INST;Database=Acc;User ID=u;Password=p" gives DataSource "HOST\INST".
            Return New SqlClient.SqlConnectionStringBuilder(ConnectionString).DataSource
        End Get
    End Property
    Public Shared ReadOnly Property DatabaseName As String
        Get
            ' The builder maps both the "Database" and the "Initial Catalog" keywords to
            ' InitialCatalog. The example string above gives "Acc".
            Return New SqlClient.SqlConnectionStringBuilder(ConnectionString).InitialCatalog
        End Get
    End Property
    Public Shared ReadOnly Property DatabasePassword As String
        Get
            ' This is the Password keyword of the same parsed string. When the string carries no
            ' password, as with integrated security, the builder returns an empty string.
            Return New SqlClient.SqlConnectionStringBuilder(ConnectionString).Password
        End Get
    End Property

    ' ---- The working period: picked in the main window (MainForm3), handed on by ApplyPeriod ----
    Public Shared PeriodStart, PeriodEnd, PeriodStart2, PeriodEnd2 As Date
    ''' <summary>
    ''' These fields hold copies of PeriodStart and PeriodEnd, not links to them, because Date is a
    ''' value type. After the main window changes the period they keep the old dates until
    ''' ApplyPeriod runs again. A field never assigned holds Date.MinValue.
    ''' </summary>
    Public Shared FromDate, ToDate, PeriodStartDate, PeriodEndDate, DateFrom, DateTo As Date
    Public Shared csDateBegin, csDateEnd, Period_Start, Period_End, vgFromDate, vgToDate As Date
    ''' <summary>
    ''' ApplyPeriod gives ReportDate and RangeEndDate the period's end, and gives InitYear the full
    ''' start date, not just its year.
    ''' </summary>
    Public Shared MinimumDate, MaximumDate, StartAppDate, EndAppDate, RangeEndDate, ReportDate, InitYear As Date

    ' ---- Licence: the dates MainForm3.StartSession checks; nothing here gives them a value ----
    Public Shared StartDate, ta_ExpiredDate, RenewDate, FinalDate As Date
    Public Shared Edition As String

    ' ---- Reports and printing ----
    Public Shared ReportPath, ReportFolder, ReportsPath, ReportName, PrinterName As String
    ''' <summary>
    ''' PrintCopies starts at 1, so a print that never sets it gives one copy. It is an Integer and
    ''' is not kept in step with the String fields Print_Copies and PrinterCopies declared further
    ''' down.
    ''' </summary>
    Public Shared PrintCopies As Integer = 1

    ' ---- The main window's parameters, read by LoadParameters ----
    Public Shared HomeAccess, HomeSetting, BackgroundSetting, PC_val, CompanyProfile As String

    ' ---- Shared lists, formats and the values the screens hand to each other ----
    Public Shared AllocationFormat As String = "0.00", AmountFormat As String = "0.00"
    ''' <summary>
    ''' The numeric patterns are .NET custom format strings. "0.00" always shows two decimals and at
    ''' least one digit before the point, so 1234.5 formats as "1234.50" and 0.456 as "0.46". None
    ''' of these patterns adds a thousands separator.
    ''' </summary>
    Public Shared bwbn As String = "0.00"
    Public Shared cFormatoNumerico2 As String = "0.00", CurrencyFormat As String = "0.00"
    Public Shared DecimalPlace As String = "0.00", DepreciationFormat As String = "0.00"
    Public Shared LineFormat As String = "0.00", MoneyFormat As String = "0.00", NumberFormat As String = "0.00"
    Public Shared PercentFormat As String = "0.00", QuantityFormat As String = "0.00", RateFormat As String = "0.00"
    Public Shared SubtotalFormat As String = "0.00", TaxFormat As String = "0.00", TotalFormat As String = "0.00"
    ''' <summary>
    ''' In "yyyy-MM-dd" the hyphen is a literal, so the result is a four-digit year, two-digit month
    ''' and two-digit day joined by hyphens, whatever the current culture. ApplyPeriod uses
    ''' DateFormatSql to build PeriodStartText and PeriodEndText.
    ''' </summary>
    Public Shared BillDateFormat As String = "yyyy-MM-dd"
    Public Shared bwji As String = "yyyy-MM-dd"
    Public Shared cFormatoFechaMy As String = "yyyy-MM-dd", Date_Format As String = "yyyy-MM-dd"
    Public Shared DateFormat As String = "yyyy-MM-dd", DateFormatSql As String = "yyyy-MM-dd"
    Public Shared DbDateFormat As String = "yyyy-MM-dd"
    Public Shared DBDateStyle As String = "yyyy-MM-dd", DisplayDateFormat As String = "yyyy-MM-dd"
    Public Shared DisplayFormat As String = "yyyy-MM-dd", FDate As String = "yyyy-MM-dd"
    Public Shared FORMAT_DATE_SQL As String = "yyyy-MM-dd", formato_data As String = "yyyy-MM-dd"
    Public Shared g_FormatDate As String = "yyyy-MM-dd", g_FormatDateImport As String = "yyyy-MM-dd"
    ''' <summary>
    ''' GDateFormat differs from the others. In .NET custom formats "/" is replaced by the current
    ''' culture's date separator, so its output can show dots or hyphens instead of slashes on some
    ''' machines.
    ''' </summary>
    Public Shared GDateFormat As String = "yyyy/MM/dd", LongDateFormat As String = "yyyy-MM-dd"
    Public Shared Ngay_SQL As String = "yyyy-MM-dd", Ngay_Thang_Nam As String = "yyyy-MM-dd"
    Public Shared Period_Format As String = "yyyy-MM-dd", QueryDateFormat As String = "yyyy-MM-dd"
    Public Shared ReportDateFormat As String = "yyyy-MM-dd", SaveDateFormat As String = "yyyy-MM-dd"
    Public Shared shortdate As String = "yyyy-MM-dd", ShortDateFormat As String = "yyyy-MM-dd"
    Public Shared SkracujeDatum As String = "yyyy-MM-dd", SqlDateFormat As String = "yyyy-MM-dd"
    Public Shared Start_Date_Format As String = "yyyy-MM-dd", vgDateFormat As String = "yyyy-MM-dd"
    ''' <summary>
    ''' "HH" is the 24-hour clock and "mm" is minutes ("MM" would be the month). A time of quarter
    ''' past three in the afternoon prints as "15:15:00".
    ''' </summary>
    Public Shared DateTimeFormat As String = "yyyy-MM-dd HH:mm:ss", Ngay_Gio As String = "yyyy-MM-dd HH:mm:ss"
    Public Shared SqlDateTimeFormat As String = "yyyy-MM-dd HH:mm:ss"
    ''' <summary>
    ''' The pattern "0" rounds to a whole number with no decimals, so 12.6 formats as "13".
    ''' </summary>
    Public Shared VoucherFormat As String = "0"
    ''' <summary>
    ''' Every Boolean here starts False, and nothing in this class ever sets one. They last for the
    ''' life of the process, so a flag one screen sets stays set for the next screen that reads it,
    ''' until some code resets it.
    ''' </summary>
    Public Shared Add, AddOnOpen, br4brwise, buttonEvent, StartInAddMode, bwaq, bwld, com, IsAdd, IsAddingNew, IsCopy As Boolean
    Public Shared IsDeleteMode, IsEditing, IsEditMode, IsEntryMode, IsFormOpen, IsLookupActive, IsLookupMode As Boolean
    Public Shared IsNewEntry, IsNewRecord, IsPicking, IsPickMode, IsPopupSearch, IsQuickAdd, ListingFlag As Boolean
    Public Shared MasterOpenedFromForm, MultiHelpFlag, newb, OpenedFromLookup, OpenedFromReport, OpenForNew As Boolean
    Public Shared OpenInAddMode, OpenInNewMode As Boolean
    ''' <summary>
    ''' These Integers start at 0, and this class neither sets nor reads them.
    ''' </summary>
    Public Shared AdjustmentCode, AdjustmentType, AmountOne, AmountTwo, bwkd, bwke, CoefficientLongBubble As Integer
    Public Shared CoefficientLongPackage, CurrentAmount, CurrentFirstValue, CurrentRate, CurrentSecondValue As Integer
    Public Shared DiscountTotal, LastDiscount, LastPrice, Limit1, Limit2, Limit3, Limit4, Limit5, Limit6, Limit7 As Integer
    Public Shared ReferenceValue1, ReferenceValue2, RunningBalance, RunningTotal, SelectedPrice, SelectedQuantity As Integer
    Public Shared sub01CMD, sub02CMD, TaxTotal As Integer
    ''' <summary>
    ''' These Dates start at Date.MinValue, and this class neither sets nor reads them. Only the
    ''' period fields above receive values here, through ApplyPeriod.
    ''' </summary>
    Public Shared bwki, CloseDate, EndDate, FiscalYearEnd, FiscalYearStart, OpenDate, Start_Date As Date
    Public Shared WarrantyEndDate, WarrantyStartDate, YearEnd, YearEndDate, YearStart, YearStartDate As Date
    ''' <summary>
    ''' Each DataSet is one instance, created when the class is first used and shared by every
    ''' screen. Tables added to it or cleared from it change what all readers see, and nothing here
    ''' empties them between uses.
    ''' </summary>
    Public Shared bvze As New DataSet
    Public Shared RoleDatabases As New DataSet
    Public Shared CarData As New DataSet
    Public Shared Company_List As New DataSet
    Public Shared CompanyData As New DataSet
    Public Shared PeriodData As New DataSet
    Public Shared ReportData As New DataSet
    ''' <summary>
    ''' ApplySelection reads the first table of RoleData by row index. It takes column 0 as the unit
    ''' id and column 1, when present, as the unit name. The row order must therefore match the
    ''' items in the main window's site combo.
    ''' </summary>
    Public Shared RoleData As New DataSet
    Public Shared RoleDataSet As New DataSet
    Public Shared TableConfig As New DataSet
    Public Shared UserData As New DataSet
    Public Shared UserDataSet As New DataSet
    Public Shared userTable As New DataSet
    ''' <summary>
    ''' These Strings start as Nothing. The few fields given an initializer, such as NoteTemplate
    ''' and ProofFileFolder, are the exceptions.
    ''' </summary>
    Public Shared AccountCode, AccountCode1, AccountCode2, AccountCode3, AccountCodeA, AccountCodeB, AccountCodeC As String
    Public Shared AccountingLink, AccountingMode, AccountOne As String
    Public Shared AccountThree, AccountTwo, AcOpen, ActionMode, ActiveClient, ActiveStatus, AddSource, adjcopy As String
    Public Shared AllowExcessQuantity, AllowPriceEdit, AmountColumn, ApprovalMode, ApprovalSource, AskToContinue As String
    Public Shared Auto_Approve, AutoCostSetting, AutoDateMode, AutoFillByCategory, AutoFillByTotal, AutoFillOnEdit As String
    Public Shared AutoNumbering, AutoNumberMode, AutoOpenFlag, AutoPostMode, AutoPriceByCategory As String
    Public Shared AutoPriceByCustomerDestination, AutoPriceByCustomerRoute, AutoPriceSetting, AutoPrint As String
    Public Shared AutoPrintOption, AutoQuantityOption, AutoSelectBranch, AutoSelectCategory, AutoSelectItem As String
    Public Shared AutoSelectRegion, AutoSelectSite, AutoSelectUnit, AutoSendSms, BalanceCheckMode, BalanceOption As String
    Public Shared BarcodeMode, BarcodePrefix, blankValue, BranchFilter, BranchFilterMode As String
    Public Shared BranchRestriction, BranchRestrictionValue, BranchSetting, BusinessType, BusinessUnitId, DocumentEntryMode, EntryUserId As String
    Public Shared bvxy, bvya, bvyf, bvyg, bvyi, bvyj, bvyk, bvyo, bvyr, bvys, bvyv, bvyx, bvyy, bvzr, bvzt As String
    Public Shared bvzw, bvzx, bwag, bwaj, LookupStartText, AddCaller, bwap, NewItemTarget, bwau, bway, bwbe, bwbg, DuplicateNameCheck, DuplicateCodeCheck As String
    Public Shared bwbm, bwcb, bwcn, bwco, bwcp, bwcq, bwcr, bwcs, bwct, bwcu, bwdb, bwdp, bweh, bwei, bwej As String
    Public Shared bwen, bweo, bwep, bweq, bwer, bwes, bwet, bweu, bwey, bwfa, bwfb, bwfc, bwfd, bwfe, bwff As String
    Public Shared bwfg, bwfh, bwfi, bwfj, bwfk, bwfn, bwfx, bwfz, VatInvoiceMode, bwgj, bwgw, bwgx, bwhj, CreditPaymentType, CashPaymentType, BranchListMode As String
    Public Shared bwie, bwih, bwii, bwij, bwim, bwip, bwit, bwje, bwjq, bwjs, bwjt, bwju, bwjv, bwjx As String
    ' The folder DocumentEntryForm copies its proof files into.
    Public Shared ProofFileFolder As String = Application.StartupPath
    Public Shared bwjy, SettingsCallerForm, CalculationMode, CallerForm, CallerFormName, CallerMode, CallerName, CariWord As String
    Public Shared CashAccount, CashAccountId, CashLedgerId, CashMode, CategoryCode, CategoryFilter, CategoryId As String
    Public Shared CategoryMode, CategoryRestriction, CategoryRestrictionValue, CategorySetting, CategorySource, cbc As String
    Public Shared ccJid, ChannelSource, Check_Balance, CheckBalance, CheckBalanceMode, checkCode As String
    Public Shared CheckCodeDuplicates, CheckCodeSetting, CheckMode, checkName, CheckNameDuplicates As String
    Public Shared CheckStockSetting, ClickChar, ClientFilter, ClientID, ClosedStatus, cmllDoc, cmllItm, cmp As String
    Public Shared cocuoichuyen, Code1, Code2, Code3, Code_5209, Code_Nonessix, Code_Secondary, CodeCheckMode As String
    Public Shared CodeCondition, CodeFieldName, CodeMode, CodePrefix, ColumnCaption1, ColumnCaption10 As String
    Public Shared ColumnCaption2, ColumnCaption3, ColumnCaption4, ColumnCaption5, ColumnCaption6, ColumnCaption7 As String
    Public Shared ColumnCaption8, ColumnCaption9, CompAdd, Company As String
    Public Shared CompanyCity, CompanyColumn, CompanyFax, CompanyFilter, CompanyInfo, CompanyKey As String
    Public Shared CompanyNote, CompanyNumber, CompanyTaxCode, CompanyTaxId, CompanyType, ComputedText, ComputedValue As String
    Public Shared ComputeFrom, ComputeTo, ConfigCode, ConfigDetailLabel1, ConfigDetailLabel2, ConfigDetailLabel3 As String
    Public Shared ConfigDetailLabel4, ConfigMode, ConfigPageLabel1, ConfigPageLabel2, ConfigPageLabel3 As String
    Public Shared ConfigPageLabel4, ConfirmFlag, ConfirmMessageMode, ConfirmNotify, ConfirmSaveSetting, ConfirmSms As String
    Public Shared ConstMenPermission, ConstTyGiaType, ContractRestriction, ContractRestrictionValue, ContractType As String
    Public Shared CostMode, CostOption, CountCodeOne, CountCodeThree, CountCodeTwo, CountCondition, CountFilter1 As String
    Public Shared CountFilter2, CountFilter3, CountFilterOne, CountFilterThree, CountFilterTwo, CreditAccount As String
    Public Shared CreditAccountCode, CreditAccountId, cs_QuyetToan, cTablaTransporte, CurrDesignator, CurrencyCode As String
    Public Shared CurrentAction, CurrentCode, CurrentCurrency, CurrentDateText, CurrentFormCode, CurrentFormName As String
    Public Shared CurrentGodownCode, CurrentId, currentMode, CurrentPeriodId, CurrentReport, CurrentScreen As String
    Public Shared currentSection, currentTask, CurrentUnit, cus_id, CustomerCategoryCode, CustomerFilter, CustomerId As String
    Public Shared CustomerRestriction, CustomerRestrictionValue, CustomerSearchSource, CustomerSource, CustomerType As String
    Public Shared DatabaseKind, DatabaseName1, DatabaseName2, DatabaseName3, DatabaseName4, DatabaseType, DataScope As String
    Public Shared DebitAccount, DebitAccountCode, DebitNoteAccount, DebtMode, DefaultAccount, DefaultAccountId As String
    Public Shared DefaultAccountType, DefaultAliasValue, DefaultBatch, DefaultCategory, DefaultCategoryIndex As String
    Public Shared DefaultCategoryOption, DefaultChannel, defaultCity, DefaultClass, DefaultClassText, DefaultCode As String
    Public Shared DefaultCodeOption, DefaultColorOption, DefaultComboValue, DefaultComputedValue As String
    Public Shared DefaultContractOption, DefaultCountryValue, DefaultCurrency, DefaultCurrencyId, DefaultCustomer As String
    Public Shared DefaultCustomerOption, DefaultDateFrom, DefaultDateTo, DefaultDetailText, DefaultEntryId As String
    Public Shared DefaultFilter, DefaultFourthOption, DefaultGroup, DefaultIndex, defaultKey, DefaultLevelOne As String
    Public Shared DefaultLevelTwo, DefaultLookupValue, DefaultMinutesName, DefaultModifyCode, DefaultPeriodOption As String
    Public Shared DefaultPrinter, DefaultProductText, DefaultQuantity, DefaultReference, DefaultSelectionOption As String
    Public Shared DefaultSerial, DefaultStatus, DefaultSubType, DefaultType, DefaultTypeId, DefaultTypeIndex As String
    Public Shared DefaultUnitId, DeliveryReportName, DepartmentId, Description_Template, DescriptionFilter As String
    Public Shared DescriptionMode, DetailAccountId, DetailAltRowCaption1, DetailAltRowCaption2, DetailAltRowCaption3 As String
    Public Shared DetailAltRowCaption4, DetailCaption, DetailCaption1, DetailCaption2, DetailCaption3 As String
    Public Shared DetailCaption4, DetailLabel1, DetailLabel2, DetailLabel3, DetailLabel4, DetailReport As String
    Public Shared DetailReportName, DetailRowCaption1, DetailRowCaption2, DetailRowCaption3, DetailRowCaption4 As String
    Public Shared DetailRowCaption5, DetailTabOption, DialogKey, DocumentTemplate, DocumentType, DocumentTypeId As String
    Public Shared Dollar, DoneCondition, DummyVar, DuplicateCheck, DuplicateCheckMode, EditAction, EditMode As String
    Public Shared EditorKey, EditQuery, EditSource, EmployeeId, EndDateValue, EntityId, EntryId As String
    Public Shared EntryMode, EntrySource, EntryTableName, Exchange, exchangeValue, ExpenseColumn, ExpenseItemType As String
    Public Shared ExpenseMode, ExportReportFile, ExportReportName, ExportSummaryFile, ExpressionTemplate As String
    Public Shared ExtraCondition, ExtraFilter, FeatureFlags, FeeCaption1, FeeCaption10, FeeCaption2, FeeCaption3 As String
    Public Shared FeeCaption4, FeeCaption5, FeeCaption6, FeeCaption7, FeeCaption8, FeeCaption9, field_caption_1 As String
    Public Shared field_caption_10, field_caption_2, field_caption_3, field_caption_4, field_caption_5 As String
    Public Shared field_caption_6, field_caption_7, field_caption_8, field_caption_9, FileFolder, FilterByCompany As String
    Public Shared FilterMode, FilterParam1, FilterParam2, FilterSource, FilterValue, FirstAccountCode, FirstKey As String
    Public Shared FirstKeyChar, FixCategorySetting, FixDateFromSetting, FixDateToSetting, FixedAccountSetting As String
    Public Shared FixedAccountValue, FixedBranch, FixedCategory, FixedCategorySetting, FixedCategoryValue As String
    Public Shared FixedClassOption, FixedCompany, FixedCustomer, FixedExtra, FixedGroupSetting, FixedGroupValue As String
    Public Shared FixedProductOption, FixedTypeSetting, FixedTypeValue, FixedUnitSetting, FixedUnitValue As String
    Public Shared FixGroupSetting, FixSourceSetting, FixUnitSetting, flg, Folder, FormAction, FormKey, FormMode As String
    Public Shared FormName_flag, FormulaTemplate, FOUND, FuncName, FunctionType, g_ShowFullGridNhap, GCompany As String
    Public Shared GeneratedNumber, Gia_tri_setting, giatri_connect, GlobalPayId, GoodsType, GoToId, GridMode As String
    Public Shared GroupIndex, GroupOneValue, GroupThreeValue, GroupTwoValue, gv_strDefaultCompany, Head As String
    Public Shared HeaderAccountId, HeaderLine1, HeaderLine2, HeaderLine3, HeaderLine4, HeaderText1, HeaderText2 As String
    Public Shared HeaderText3, HeaderText4, HeaderValue1, HeaderValue2, HelpTable, HelpTopic, HelpValue, HelpView As String
    Public Shared HistoryMode, HistoryOption, HistoryReportName, HomeCity, HomeLocation, HoValue, HslColumn As String
    Public Shared IdEmpresa, IDType, ImportMode, IncotermId, Indent_Report_Name, InputMode As String
    Public Shared InvoiceReportName, IsAddFrom, ItemCaption, ItemCodeFilter, ItemCodeMode, ItemCondition, ItemFilter As String
    Public Shared ItemMode, ItemSearchSource, JourneyReport, KeyColumn, KeyColumnName, KindFilter, LabelText As String
    Public Shared Language, LanguageId, LanguageValue, LastCharacter, lastKey, LastRecordId, LastSavedText As String
    Public Shared LastSavedValue, LineInsert, ListColumnName, ListingId, ListingSource, ListingText, ListReportName As String
    Public Shared LoadedColumn, LoadMode, LocalCurrency, LockCategory, LockClass, LockCodeOption, LockCurrencyOption As String
    Public Shared LockCustomer, LockGroup, LogoPath, LookupCaller, LookupCode1, LookupCode2, LookupCode3 As String
    Public Shared LookupCode4, LookupFilter, LookupInitialChar, LookupKey, LookupKeyColumn, LookupOperation As String
    Public Shared LookupProcedure, LookupQuery, LookupResult, LookupSeed, LookupSource, lookupSql, LookupTable As String
    Public Shared LookupMode, LookupText, LookupTextColumn, MA_DVCS, Ma_Nhanh, MasterOrigin, MasterTable As String
    Public Shared MaxQuantity, MenuCode, MillAdd, MobileNumberLength, Mode, modul, ModuleID As String
    Public Shared MultiHelpValue, NameCasing, NameCheckMode, NameFilter, NameMode, NAMLV, NavigationMode As String
    Public Shared NavigationTarget, NegativePaymentAccount, NewCustomerType, NewEntry, neworedit, NewRecordFlag As String
    ''' <summary>
    ''' Unlike the strings around it, NoteTemplate starts as an empty string instead of Nothing, so
    ''' string methods can be called on it before any screen assigns it.
    ''' </summary>
    Public Shared NoteTemplate As String = ""
    Public Shared NextNumber, NoteIndex, NoticeSource, NotifyMode, NotPostedStatus, NumAdd As String
    Public Shared Number_Format, NumberSuffix, NumberTycSelected, NumMode, OpenMode, OpenStatus, OptionDocuTrade As String
    Public Shared OrderNo, OrderReportName, OtherFilter, PageLabel1, PageLabel2, PageLabel3, PageLabel4, PageLabel5 As String
    Public Shared PaymentCheckMode, PaymentMode, PaymentReport, PaymentTerm, PaymentTypeTable, pbUpToMrt As String
    Public Shared PendingAction, PendingCode, PendingSetting, PendingStatus, Period, PeriodCode, PeriodEndText As String
    Public Shared PeriodMonth, PeriodRestriction, PeriodRestrictionValue, PeriodStartText, PeriodTable, PeriodYear As String
    Public Shared PickSource, PickTarget, PopupMode, PopupSource, PostingEnabled, PostingMode, PostMode As String
    Public Shared pPK_CodeOfSubSubSubClassificationOfTheAmount, PreviewMode, PreviewReportName, PriceEditing As String
    Public Shared PriceMode, PriceOption, PricingMode, PrimaryAccountId, PrimaryCurrency, PrimaryFilter As String
    Public Shared PrimarySource, Print_Copies, Printer, PrinterCopies, PrintOnSave, PrintOption, PrintReportName As String
    Public Shared PrioritySource, ProcessMode, ProductCategoryCode, ProfitCheckMode, ProjectCode, ProjectId, ptj As String
    Public Shared QuantityFieldName, QuantityLoadMode, QuerySuffix, QuickAddTable, RateOption As String
    Public Shared ReadFormControl, ReceiptReport, ReceiptReportName, ReceiveWeightMode, RecordCountText As String
    Public Shared reduceProductCode, ReferenceColumn, ReferenceSearchSource, RegionCode, RegionSetting, ReloadMode As String
    Public Shared ReloadOption, ReportCaller, ReportCompanyAd, ReportCompName, ReportCondition As String
    Public Shared ReportFileName, ReportFilter, ReportHeader, ReportHeader1, ReportHeader2, ReportHeader3 As String
    Public Shared ReportHeader4, ReportMode, ReportOpenMode, ReportSource, ReportSuffix, ReportTitle, RestrictClient As String
    Public Shared RestrictItem, RestrictOther, RestrictSite, ResultMode, rewriteData, RvId, SalesLedgerId, Satuan As String
    Public Shared SCPaymentAccount, ScreenMode, ScreenType, SearchCaller, SearchChar, SearchContext, SearchField As String
    Public Shared SearchInitial, SearchKey, SearchKind, SearchMode, SearchTable, SearchText, SearchTopic As String
    Public Shared SecondAccountCode, SecondaryAccountId, SecondaryCurrency, SecondaryFilter, SecondarySource As String
    Public Shared Selected_Company, SelectedAssetId, SelectedId, SelectedKey, SelectedName, SelectedNumber As String
    Public Shared SelectedRecordId, SelectionMode, SelectionSource, SelectMode, SenderType, SendMessageMode As String
    Public Shared ServerType, SessionId, SettingsCaller, SettingsMode, ShiftId, ShiftNo, ShowCodeField As String
    Public Shared ShowColumnMode, ShowDueDate, ShowQuantity, ShowReportName, SiteCode, SiteFilter, SmsConfirmMode As String
    Public Shared SortSource, SourceDatabase, SourceDatabase1, SourceDatabase2, SourceDatabase3, SourceName As String
    Public Shared SourceSchema, SourceType, SpecialAccountId, SpecialTypeCode, SrcTable As String
    Public Shared StartDateValue, StateValue, StationId, Status, StatusCode, StatusMode, StatusTable, StatusText As String
    Public Shared StockCheck, StockCheckSetting, StockLimitMode, Stockmaintained, StockOption, StoreId, StoreNumber As String
    Public Shared strMRRState, strMRRType, StTitle, SubMode, SummaryAltRowCaption1, SummaryAltRowCaption2 As String
    Public Shared SummaryAltRowCaption3, SummaryAltRowCaption4, SummaryCaption1, SummaryCaption2, SummaryCaption3 As String
    Public Shared SummaryCaption4, SummaryMode, SummaryReport, SummaryReportName, SummaryRowCaption1 As String
    Public Shared SummaryRowCaption2, SummaryRowCaption3, SummaryRowCaption4, SummaryTag, SumOption, SystemMode As String
    Public Shared TableName, TaiKhoan1, TaiKhoan2, TaiKhoan3, TaskName, TaxAccountId, TaxType, TeamCode As String
    Public Shared TerritoryValue, TertiarySource, TextCase, TextCaseSetting, TextCasing, TextValue, ThirdAccountCode As String
    Public Shared TimeFormatPart, TradeMode, TransactionAllow, TransactionMode, TransactionType, TransferCategory As String
    Public Shared TransferMode, TransferReportName, TransferTag, TransId, TRANSPORT_CODE, tvdoctype, TypedKey As String
    Public Shared TypeFilter, UniqueScope, UnitCode, UnitName, UseCategoryCost, UseCategoryRate, UserAccess As String
    Public Shared UseRouteCost, UserRights, UseWeightDifference, usingcom, ValidateAmount, ValueColumn, VersionInfo As String
    Public Shared vgCompanyName, ViewName, VoucherPrefix, VoucherReportName, VoucherSerial, VoucherTemplate As String
    Public Shared WarehouseId, WeightMode, WeightOption, WorkingYear, WriteFormControl, YearId As String

    ' ==== Functions ====

    ''' <summary>
    ''' Runs a SQL text through DataAccess3 with the values as parameters @p0, @p1, ... and returns
    ''' the integer it assigns to @Result (0 when the command fails).
    ''' </summary>
    Private Shared Function ReadCount(sql As String, ParamArray values() As Object) As Integer
        ' Each call builds its own DataAccess3 and command, so callers share no command object
        ' between calls.
        Dim db As New DataAccess3
        ' The ADO.NET CommandType.Text value (1) is converted to DataAccess3's CommandKind through
        ' its underlying number. This relies on CommandKind using the same number for a text
        ' command.
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            ' The values are numbered by position and each is sent as nvarchar, whatever its .NET
            ' type. For example, ReadCount(sql, "7", "INV") binds @p0 = "7" and @p1 = "INV". SQL
            ' Server converts the text to the column's type during the comparison.
            db.AddParameter("@p" & i, SqlDataType.nvarchar, values(i), ParamDirection.Input, True)
        Next
        ' ParameterDirection.Output (2) is cast the same way to ParamDirection. For the value to
        ' come back, the SQL text must assign @Result itself, which is why every caller's text
        ' starts with "SET @Result = (".
        db.AddParameter("@Result", SqlDataType.int, 0, CType(ParameterDirection.Output, ParamDirection), True)
        db.ExecuteCommand()
        Dim result As Object = db.GetParameterValue("@Result")
        ' IsNumeric is False for Nothing and DBNull, so an output that was never set becomes 0
        ' instead of raising InvalidCastException in CInt. Callers only compare the result with 0,
        ' so a failed query and an empty count look alike to them.
        Return If(IsNumeric(result), CInt(result), 0)
    End Function

    ''' <summary>Runs a SQL text through DataAccess3 with the values as parameters @p0, @p1, ...</summary>
    Private Shared Sub RunCommand(sql As String, ParamArray values() As Object)
        ' RunCommand does the same setup as ReadCount but declares no output parameter and returns
        ' nothing. Callers cannot tell how many rows were affected.
        Dim db As New DataAccess3
        db.SetCommand(sql, CType(CommandType.Text, CommandKind))
        For i As Integer = 0 To values.Length - 1
            db.AddParameter("@p" & i, SqlDataType.nvarchar, values(i), ParamDirection.Input, True)
        Next
        db.ExecuteCommand()
    End Sub

    ' ---- Rights: the signed-in user's row for a code in UserRights (db/AppSettings.sql) ----
    Private Shared Function UserHasRight(code As String, column As String) As Boolean
        ' The column name is spliced into the text, because a column cannot be a parameter. Its
        ' only callers pass one of the fixed names CanOpen, CanAdd, CanEdit or CanDelete. For
        ' example, HasAccess("INV") for UserId "7" counts rows with UserId 7, RightCode INV and
        ' CanOpen = 1. A count of 1 or 2 gives True; 0 gives False.
        Return ReadCount("SET @Result = (SELECT COUNT(*) FROM UserRights WHERE UserId = @p0 AND RightCode = @p1 AND " & column & " = 1)", UserId, code) > 0
    End Function

    Public Shared Function HasAccess(code As String) As Boolean
        ' HasAccess checks only the CanOpen column. CanAdd, CanEdit and CanDelete each test their
        ' own column independently, so a user can hold CanAdd for a code without CanOpen.
        Return UserHasRight(code, "CanOpen")
    End Function
    Public Shared Function CanAdd(code As String) As Boolean
        Return UserHasRight(code, "CanAdd")
    End Function
    Public Shared Function CanEdit(code As String) As Boolean
        Return UserHasRight(code, "CanEdit")
    End Function
    Public Shared Function CanDelete(code As String) As Boolean
        Return UserHasRight(code, "CanDelete")
    End Function

    ' Other names of HasAccess.
    Public Shared Function get_Cursor(code As String) As Boolean
        ' Every alias in the lists below runs a fresh query, and nothing is cached. A change to
        ' UserRights is seen on the next check, and a screen that checks the same code repeatedly
        ' makes a database round trip each time.
        Return HasAccess(code)
    End Function
    Public Shared Function HasFormAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasPermission(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasModuleAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasRight(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function IsPermitted(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CheckAccessRight(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasGroupRight(code As String) As Boolean
        ' HasGroupRight, HasRoleAccess, InGroup and HasRoleRight all test the signed-in user's
        ' CanOpen flag for the code. None of them reads a group or role table.
        Return HasAccess(code)
    End Function
    Public Shared Function HasRoleAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function IsFormAllowed(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasAdminRight(code As String) As Boolean
        ' HasAdminRight tests only CanOpen for the given code. No separate administrator column or
        ' level is consulted.
        Return HasAccess(code)
    End Function
    Public Shared Function HasMenuAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CheckRight(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CanAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CanOpen(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CanView(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function IsAllowed(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function CheckAccess(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasModuleRight(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasRoleRight(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function InGroup(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasTaxPermission(code As String) As Boolean
        ' HasTaxPermission and IsOptionEnabled are also answered from the CanOpen column of
        ' UserRights, with the option or tax code used as the RightCode.
        Return HasAccess(code)
    End Function
    Public Shared Function IsOptionEnabled(code As String) As Boolean
        Return HasAccess(code)
    End Function
    Public Shared Function HasFullAccess(code As String) As Boolean
        ' HasFullAccess tests CanOpen alone, not all four right columns.
        Return HasAccess(code)
    End Function
    Public Shared Function CheckPermission(code As String) As Boolean
        Return HasAccess(code)
    End Function
    ' Other names of CanAdd.
    Public Shared Function CanInsert(code As String) As Boolean
        ' Every alias from here down to the next group tests the CanAdd column through CanAdd.
        Return CanAdd(code)
    End Function
    Public Shared Function CheckAddRight(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function AllowAdd(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function Addable(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function permission_add(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function CanCreate(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function CheckAddPermission(code As String) As Boolean
        Return CanAdd(code)
    End Function
    Public Shared Function IsAddAllowed(code As String) As Boolean
        Return CanAdd(code)
    End Function
    ' Other names of CanEdit.
    Public Shared Function CanUpdate(code As String) As Boolean
        ' Every alias in this group tests CanEdit. HasWritePermission and HasUpdatePermission do
        ' not include the CanAdd right.
        Return CanEdit(code)
    End Function
    Public Shared Function CheckEditRight(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function AllowEdit(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function Editable(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function CanModify(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function CheckEditPermission(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function IsEditAllowed(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function permission_edit(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function HasWritePermission(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function HasUpdatePermission(code As String) As Boolean
        Return CanEdit(code)
    End Function
    Public Shared Function CheckEdit(code As String) As Boolean
        Return CanEdit(code)
    End Function
    ' Other names of CanDelete.
    Public Shared Function CanRemove(code As String) As Boolean
        ' Every alias in this group tests the CanDelete column only.
        Return CanDelete(code)
    End Function
    Public Shared Function AllowDelete(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function Deletable(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function permission_delete(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function HasDeleteRight(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function IsDeleteAllowed(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function CheckDeleteRight(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function CheckDeletePermission(code As String) As Boolean
        Return CanDelete(code)
    End Function
    Public Shared Function CheckDelete(code As String) As Boolean
        Return CanDelete(code)
    End Function

    ''' <summary>Asks for the signed-in user's password again.</summary>
    Public Shared Function ConfirmPassword(prompt As String) As Boolean
        ' InputBox returns whatever was typed. String.Equals compares ordinally, so case and
        ' trailing spaces must match exactly. While Password is still Nothing, as before the
        ' sign-in, no typed text matches.
        Return String.Equals(InputBox(prompt), Password)
    End Function

    ''' <summary>A period is open for a code while no PeriodLock row locks it up to the working period's start.</summary>
    Public Shared Function IsPeriodOpen(code As String) As Boolean
        ' Only PeriodStart is compared, sent as "yyyy-MM-dd" text and converted by SQL Server for
        ' the comparison with LockedUntil. A lock row whose LockedUntil falls on or after
        ' PeriodStart closes the code. A lock ending the day before PeriodStart leaves it open.
        Return ReadCount("SET @Result = (SELECT COUNT(*) FROM PeriodLock WHERE LockCode = @p0 AND LockedUntil >= @p1)", code, PeriodStart.ToString("yyyy-MM-dd")) = 0
    End Function

    ' ---- Printed lists: text fitted to a column ----
    ''' <summary>
    ''' Fits text to a column of width characters: right-aligned (padded on the left) when
    ''' alignRight is True, else left-aligned; longer text is cut to the width.
    ''' </summary>
    Public Shared Function PadText(text As String, width As Integer, Optional alignRight As Boolean = False) As String
        ' A Nothing text is treated as empty, so a missing value prints as a blank column of the
        ' full width.
        text = If(text, "")
        ' Text as long as the width or longer is cut from the left end. For example,
        ' PadText("Receivables", 6) gives "Receiv", and text of exactly six characters comes back
        ' unchanged. A width of 0 gives "", and a negative width makes Substring throw
        ' ArgumentOutOfRangeException.
        If text.Length >= width Then Return text.Substring(0, width)
        ' PadText("Cash", 6) gives "Cash  ", and PadText("Cash", 6, True) gives "  Cash".
        Return If(alignRight, text.PadLeft(width), text.PadRight(width))
    End Function

    ''' <summary>Centres text in a column of width characters; longer text is cut to the width.</summary>
    Public Shared Function CenterText(text As String, width As Integer) As String
        text = If(text, "")
        If text.Length >= width Then Return text.Substring(0, width)
        ' Left-padding to (width + length) \ 2 puts half the spare space in front, and PadRight
        ' fills the rest. For "Cash" in 10, PadLeft(7) gives 3 spaces before the text and PadRight
        ' adds 3 after. For "Tax" in 10, PadLeft(6) gives 3 before and 4 after, so an odd space
        ' goes to the right.
        Return text.PadLeft((width + text.Length) \ 2).PadRight(width)
    End Function

    ' Other names of PadText.
    Public Shared Function PadColumn(text As String, width As Integer, Optional alignRight As Boolean = False) As String
        Return PadText(text, width, alignRight)
    End Function
    Public Shared Function FixLen(text As String, width As Integer, Optional alignRight As Boolean = False) As String
        Return PadText(text, width, alignRight)
    End Function
    Public Shared Function Align(text As String, width As Integer, Optional alignRight As Boolean = False) As String
        Return PadText(text, width, alignRight)
    End Function
    Public Shared Function AlignText(text As String, width As Integer, Optional alignRight As Boolean = False) As String
        Return PadText(text, width, alignRight)
    End Function
    Public Shared Function FitText(text As String, width As Integer) As String
        ' FitText and FixLenLeft never right-align; they always use PadText's left-aligned
        ' default.
        Return PadText(text, width)
    End Function
    Public Shared Function FixLenLeft(text As String, width As Integer) As String
        Return PadText(text, width)
    End Function
    ' Other names of CenterText.
    Public Shared Function rptline(text As String, width As Integer) As String
        ' Whatever the name, rptline returns centred text of the given width and draws no line.
        Return CenterText(text, width)
    End Function

    ' ---- Key filters: True for a digit or Backspace, given the key as a code, a Char or a String ----
    Public Shared Function IsNumericKey(key As Object) As Boolean
        ' A String or Char is reduced to the code of its first character. Any other value goes
        ' through CInt, so a Keys value or a character code also works. For example, "7" is 55, in
        ' the range 48 to 57, so it is accepted. An empty string makes AscW throw
        ' ArgumentException. Nothing becomes 0 through CInt and is rejected.
        Dim code As Integer = If(TypeOf key Is String OrElse TypeOf key Is Char, AscW(CStr(key)), CInt(key))
        ' Only the digits 0 to 9 and Backspace (8) pass. The decimal point (46), minus (45) and
        ' the numeric keypad's Keys values (96 to 105) are rejected. Keys.D0 to Keys.D9 share the
        ' character codes 48 to 57, so top-row digit keys pass.
        Return (code >= AscW("0"c) AndAlso code <= AscW("9"c)) OrElse code = 8
    End Function
    ' Other names of IsNumericKey.
    Public Shared Function IsAllowedKey(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsDigitKey(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsNumberKey(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsDigitChar(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsDigitCode(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function Is_Numeric(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function KeyPressInput(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsNumeric_(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsNumber(key As Object) As Boolean
        Return IsNumericKey(key)
    End Function
    Public Shared Function IsNumericText(key As Object) As Boolean
        ' IsNumericText still tests only the first character. "12a" returns True because "1" is a
        ' digit.
        Return IsNumericKey(key)
    End Function

    ' ---- Grid layouts: one file per user and key, a line per column ----
    Private Shared Function LayoutFile(key As String) As String
        ' The file name joins the user and the key, so each user keeps a separate layout per grid.
        ' Characters that Windows forbids in file names become underscores. For example, user "7"
        ' with key "Sales/List" gives "7_Sales_List.txt". Keys that differ only in such characters
        ' share one file.
        Dim name As String = UserId & "_" & key
        For Each c As Char In IO.Path.GetInvalidFileNameChars()
            name = name.Replace(c, "_"c)
        Next
        ' The files sit under the user's local application data folder, in App\Layouts, and not
        ' beside the program.
        Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "App", "Layouts", name & ".txt")
    End Function

    ''' <summary>Stores each column's visibility, position and width for the signed-in user and key.</summary>
    Public Shared Sub SaveGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        Dim file As String = LayoutFile(key)
        Dim lines As New List(Of String)
        For Each column As Object In view.Columns
            lines.Add(String.Join(vbTab, column.FieldName, column.Visible, column.VisibleIndex, column.Width))
        Next
        ' CreateDirectory does nothing if the folder already exists. It must run first because
        ' WriteAllLines cannot create missing folders. WriteAllLines then replaces any earlier
        ' layout for the key completely.
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllLines(file, lines)
    End Sub

    ''' <summary>Applies the layout stored for the signed-in user and key, if there is one.</summary>
    Public Shared Sub LoadGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        Dim file As String = LayoutFile(key)
        ' With no saved file the grid keeps the layout the form gave it, and nothing is changed.
        If Not IO.File.Exists(file) Then Return
        For Each line As String In IO.File.ReadAllLines(file)
            ' Each line is split back into the four fields SaveGridLayout wrote. A line with fewer
            ' than four fields makes the indexing below throw IndexOutOfRangeException.
            Dim part() As String = line.Split(CChar(vbTab))
            ' Columns are matched by field name, not by position. When the lookup gives Nothing,
            ' as for a column removed since the layout was saved, that line is skipped. Columns
            ' added since then keep their designed settings.
            Dim column As Object = view.Columns(part(0))
            If column Is Nothing Then Continue For
            ' The lines are applied one after another in the saved order, and CBool reads back the
            ' "True" or "False" text that String.Join wrote.
            column.Visible = CBool(part(1))
            column.VisibleIndex = CInt(part(2))
            column.Width = CInt(part(3))
        Next
    End Sub

    ''' <summary>Drops the stored layout, so the grid keeps the form's own layout next time.</summary>
    Public Shared Sub ResetGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ' File.Delete does not complain about a missing file. It does raise
        ' DirectoryNotFoundException when the Layouts folder has never been created. The grid on
        ' screen is not changed by this call.
        IO.File.Delete(LayoutFile(key))
    End Sub

    ''' <summary>Shows the grid's rows in a print preview with key as its title, from which they print.</summary>
    Public Shared Sub PrintGrid(view As Object, key As String, Optional owner As Form = Nothing)
        ' The key becomes the only content of the page header, and the footer is left empty by the
        ' Nothing passed below.
        Dim header As New DevExpress.XtraPrinting.PageHeaderArea
        header.Content.Add(key)
        ' The link prints view.GridControl, the control that hosts the view. The preview therefore
        ' shows the whole grid as that control currently displays it.
        Dim link As New DevExpress.XtraPrinting.PrintableComponentLink With {.Component = view.GridControl, .PageHeaderFooter = New DevExpress.XtraPrinting.PageHeaderFooter(header, Nothing)}
        ' ShowRibbonPreview opens the DevExpress ribbon preview window. Printing happens from
        ' inside that window, not from this call.
        link.ShowRibbonPreview(Nothing)
    End Sub

    ''' <summary>Writes the grid's rows to an Excel file the user picks.</summary>
    Public Shared Sub ExportGrid(view As Object, key As String, Optional owner As Form = Nothing)
        ' The key is offered as the default file name, and the dialog's filter supplies the .xlsx
        ' extension. Using disposes the dialog when the method ends.
        Using dialog As New SaveFileDialog With {.Filter = "Excel Files|*.xlsx", .FileName = key}
            ' Nothing is written when the user cancels. A passed owner keeps the dialog in front
            ' of that form.
            If dialog.ShowDialog(owner) = DialogResult.OK Then view.ExportToXlsx(dialog.FileName)
        End Using
    End Sub

    ''' <summary>The grid's tools at the mouse: save or reset the layout, print, export.</summary>
    Public Shared Sub ShowGridMenu(view As Object, key As String, Optional owner As Form = Nothing)
        ' A new menu is built on every call, and each lambda captures this call's view and key.
        ' Save, Reset and Print are called without the owner; Export passes the owner through to
        ' its dialog.
        Dim menu As New ContextMenuStrip
        menu.Items.Add("Save layout", Nothing, Sub() SaveGridLayout(view, key))
        menu.Items.Add("Reset layout", Nothing, Sub() ResetGridLayout(view, key))
        menu.Items.Add("Print", Nothing, Sub() PrintGrid(view, key))
        menu.Items.Add("Export", Nothing, Sub() ExportGrid(view, key, owner))
        ' Cursor.Position is in screen coordinates, which ContextMenuStrip.Show(Point) expects, so
        ' the menu opens at the mouse.
        menu.Show(Cursor.Position)
    End Sub

    ' Other names of LoadGridLayout.
    Public Shared Sub ApplyGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ' Whatever its name, each sub in this group only reapplies the stored layout. None of them
        ' formats numbers, sets filters, clears rows or loads data.
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub RestoreGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub ConfigureGridView(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub ApplyGridStyle(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub ClearGrid(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub FormatGridView(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub FormatGrid(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub SetDefaultRowFilter(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub SetupGrid(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub SetUserGridLocalizationDsc(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub AdvancedSearchGrid(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub Application_StyleFormatCondition(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub EnableLayoutData(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub FormatNumberColumns(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub LoadColumnLayout(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub LoadGridData(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub ReflectColumnSearchCollection(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub SetGridFormat(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    Public Shared Sub SetGridView(view As Object, key As String, Optional owner As Form = Nothing)
        LoadGridLayout(view, key)
    End Sub
    ' Other names of ExportGrid and ShowGridMenu.
    Public Shared Sub ExportToExcel(view As Object, key As String, Optional owner As Form = Nothing)
        ' ExportToExcel and Application_ExportToExcell write exactly what ExportGrid writes.
        ExportGrid(view, key, owner)
    End Sub
    Public Shared Sub Application_ExportToExcell(view As Object, key As String, Optional owner As Form = Nothing)
        ExportGrid(view, key, owner)
    End Sub
    Public Shared Sub ShowGridOptions(view As Object, key As String, Optional owner As Form = Nothing)
        ' Every sub from here to the end of the group opens the same four-item grid menu.
        ' DeleteRecordMsg deletes nothing and copytoclip copies nothing by itself.
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ShowGridTool(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub DesignGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub OpenGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ShowGridSettings(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ConfigureGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub copytoclip(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub CustomizeGridView(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub DeleteRecordMsg(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub grdMnuCustClick(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub pilihkolom(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub SearchMultipleBand(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ShowDetail(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ShowGridHelp(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub ShowGridLayout(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub WinAction(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub
    Public Shared Sub formatgridextratitle(view As Object, key As String, Optional owner As Form = Nothing)
        ShowGridMenu(view, key, owner)
    End Sub

    ' ---- The server's clock ----
    Public Shared Function ServerDateTime() As Date
        ' The time comes from the database server's GETDATE(), which is the server's local time,
        ' not UTC. Every call is a database round trip, so PCs with wrong clocks still stamp the
        ' same time.
        Return CDate(New DataAccess3().ExecuteScalar("SELECT GETDATE()"))
    End Function
    Public Shared Function ServerNow() As Date
        Return ServerDateTime()
    End Function
    Public Shared Function GetServerDate() As Date
        Return ServerDateTime()
    End Function
    Public Shared Function GetCurrentDate() As Date
        Return ServerDateTime()
    End Function
    Public Shared ReadOnly Property CurrentDate As Date
        Get
            ' Each read of CurrentDate queries the server again, so two reads in a row can return
            ' different times.
            Return ServerDateTime()
        End Get
    End Property

    ' ---- The main window: MainForm3.StartSession and its period and site combos ----
    ''' <summary>Reads the main window's parameters from AppParameter (name and value rows).</summary>
    Public Shared Sub LoadParameters()
        Dim ds As New DataSet
        ' The "Call" keyword is needed to invoke a method directly on a New expression as a
        ' statement. The result is read from the first table that FillDataSet puts into the new
        ' DataSet.
        Call New DataAccess3().FillDataSet("SELECT ParamName, ParamValue FROM AppParameter", ds)
        For Each row As DataRow In ds.Tables(0).Rows
            ' A NULL ParamValue becomes "". A NULL ParamName would still make CStr throw
            ' InvalidCastException in the Select Case.
            Dim value As String = If(IsDBNull(row(1)), "", CStr(row(1)))
            ' Only these five names are stored, and any other row is ignored. When two rows share
            ' a name, the later row wins. A name absent from the table leaves its field at its
            ' earlier value, which is Nothing on the first load.
            Select Case CStr(row(0))
                Case "HomeAccess" : HomeAccess = value
                Case "HomeSetting" : HomeSetting = value
                Case "BackgroundSetting" : BackgroundSetting = value
                Case "PC_val" : PC_val = value
                Case "CompanyProfile" : CompanyProfile = value
            End Select
        Next
    End Sub
    ''' <summary>Reloads the parameters after a screen has changed them.</summary>
    Public Shared Sub ReloadMasterForms()
        ' ReloadMasterForms rereads the table and never clears fields, so a parameter deleted from
        ' AppParameter keeps its previous value until the program restarts.
        LoadParameters()
    End Sub

    ''' <summary>Hands the period picked in the main window on to the screens' other names for it.</summary>
    Public Shared Sub ApplyPeriod()
        ' PeriodStart and PeriodEnd must already hold the picked dates before this runs, because
        ' each pair below is copied from them in one pass. PeriodStart2 and PeriodEnd2 are not
        ' touched.
        FromDate = PeriodStart : ToDate = PeriodEnd
        PeriodStartDate = PeriodStart : PeriodEndDate = PeriodEnd
        DateFrom = PeriodStart : DateTo = PeriodEnd
        csDateBegin = PeriodStart : csDateEnd = PeriodEnd
        Period_Start = PeriodStart : Period_End = PeriodEnd
        vgFromDate = PeriodStart : vgToDate = PeriodEnd
        ' The text forms follow DateFormatSql, so they change if a screen reassigns that pattern
        ' before ApplyPeriod runs.
        PeriodStartText = PeriodStart.ToString(DateFormatSql) : PeriodEndText = PeriodEnd.ToString(DateFormatSql)
        MinimumDate = PeriodStart : MaximumDate = PeriodEnd
        StartAppDate = PeriodStart : EndAppDate = PeriodEnd : RangeEndDate = PeriodEnd
        ReportDate = PeriodEnd : InitYear = PeriodStart
    End Sub

    ''' <summary>
    ''' Makes row index of RoleData, the list behind the main window's site combo, the working unit:
    ''' its first column is the unit's id, its second the unit's name.
    ''' </summary>
    Public Shared Sub ApplySelection(index As Integer)
        ' A missing table, an index of -1 (as an empty or unselected combo reports) or an index
        ' past the last row returns without changing anything. UnitID and UnitName then keep their
        ' earlier values.
        If RoleData.Tables.Count = 0 OrElse index < 0 OrElse index >= RoleData.Tables(0).Rows.Count Then Return
        Dim row As DataRow = RoleData.Tables(0).Rows(index)
        ' CStr throws InvalidCastException if the id cell is NULL.
        UnitID = CStr(row(0))
        ' With a single-column table only UnitID changes, and UnitName keeps whatever it held
        ' before.
        If row.Table.Columns.Count > 1 Then UnitName = CStr(row(1))
    End Sub

    ''' <summary>The report files are in the Reports folder beside the program.</summary>
    Public Shared Function set_ReportPath() As String
        ' Application.StartupPath is the folder of the running program. The path is recomputed on
        ' every call, and all three report-path fields are set to the same value before it is
        ' returned.
        ReportPath = IO.Path.Combine(Application.StartupPath, "Reports")
        ReportFolder = ReportPath
        ReportsPath = ReportPath
        Return ReportPath
    End Function

    ' ---- Amounts in words, for printed vouchers ----
    Private Shared ReadOnly Ones() As String = {"Zero", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
        "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
    ''' <summary>
    ''' Tens leaves index 0 and 1 empty because every number under 20 is taken from Ones instead.
    ''' </summary>
    Private Shared ReadOnly Tens() As String = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

    Private Shared Function NumberWords(n As Long) As String
        ' NumberWords expects 0 or more, and a negative n would index outside Ones. AmountToWords
        ' only passes an absolute value.
        If n < 20 Then Return Ones(CInt(n))
        ' For example, 45 gives Tens(4) "Forty" plus "-Five", and an exact 40 gives "Forty" with
        ' no hyphen.
        If n < 100 Then Return Tens(CInt(n \ 10)) & If(n Mod 10 > 0, "-" & Ones(CInt(n Mod 10)), "")
        ' For example, 305 gives "Three Hundred" followed by NumberWords(5), making "Three Hundred
        ' Five". No "and" is inserted.
        If n < 1000 Then Return Ones(CInt(n \ 100)) & " Hundred" & If(n Mod 100 > 0, " " & NumberWords(n Mod 100), "")
        ' The largest scale not greater than n is chosen, and the remainder is spelled
        ' recursively. For example, 1234567 gives "One Million " plus "Two Hundred Thirty-Four
        ' Thousand Five Hundred Sixty-Seven". Billion is the largest word, so 5000000000000 reads
        ' as "Five Thousand Billion".
        Dim scale As Long = 1000, name As String = "Thousand"
        If n >= 1000000000 Then
            scale = 1000000000 : name = "Billion"
        ElseIf n >= 1000000 Then
            scale = 1000000 : name = "Million"
        End If
        Return NumberWords(n \ scale) & " " & name & If(n Mod scale > 0, " " & NumberWords(n Mod scale), "")
    End Function

    ''' <summary>An amount in words, cents as a fraction: 1250.5 is "One Thousand Two Hundred Fifty and 50/100".</summary>
    Public Shared Function AmountToWords(amount As Decimal) As String
        ' Math.Round on a Decimal rounds a midpoint to the even digit by default, so 2.345 becomes
        ' 2.34 and 2.355 becomes 2.36. Abs is taken before rounding so negative amounts round the
        ' same way.
        Dim value As Decimal = Math.Round(Math.Abs(amount), 2)
        ' Floor of a non-negative value simply drops the fraction. An amount beyond the Long range
        ' makes CLng throw OverflowException.
        Dim whole As Long = CLng(Math.Floor(value))
        ' Decimal subtraction is exact, so 7.05 leaves 0.05 and gives 5 cents without any binary
        ' rounding error.
        Dim cents As Integer = CInt((value - whole) * 100)
        ' The sign is tested on the original amount. A tiny negative amount such as -0.004 rounds
        ' to 0 and reads "Minus Zero".
        Dim words As String = If(amount < 0, "Minus ", "") & NumberWords(whole)
        ' Cents are always two digits, so 7.05 reads "Seven and 05/100". A whole amount has no
        ' fraction part, so 7 reads "Seven".
        Return If(cents = 0, words, words & " and " & cents.ToString("00") & "/100")
    End Function
    ' Other names of AmountToWords.
    Public Shared Function NumberToWords(amount As Decimal) As String
        Return AmountToWords(amount)
    End Function
    Public Shared Function GetTerms(amount As Decimal) As String
        Return AmountToWords(amount)
    End Function
    Public Shared Function RoundAmount(amount As Decimal) As String
        ' Despite their names, RoundAmount and GetTerms return the words, not a rounded number or
        ' a payment term.
        Return AmountToWords(amount)
    End Function
    Public Shared Function ToAmountValue(amount As Decimal) As String
        Return AmountToWords(amount)
    End Function

    ' ---- Lookup values: the F2 key of a lookup adds its text under the lookup's Tag to LookupData ----
    Public Shared Function RecordExists(category As String, code As String) As Boolean
        ' Both values are sent as nvarchar. Duplicate rows still give True, because any count
        ' above 0 counts as found.
        Return ReadCount("SET @Result = (SELECT COUNT(*) FROM LookupData WHERE Category = @p0 AND Code = @p1)", category, code) > 0
    End Function
    ' Other names of RecordExists.
    Public Shared Function CodeExists(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function Column_ValueExists(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function ValueExists(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function isDuplicate(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function IsRecordInUse(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function IsValueRegistered(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function LookupValueExists(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function ValidateLookup(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    Public Shared Function CheckTruckNoRegister(category As String, code As String) As Boolean
        Return RecordExists(category, code)
    End Function
    ' CustomerForm passes the code first (its WriteAuditLog inserts into LookupData the same way).
    Public Shared Function LookupEntryExists(code As String, category As String) As Boolean
        ' LookupEntryExists swaps the arguments back into RecordExists's order. Passing the
        ' category first here would search for the reversed pair.
        Return RecordExists(category, code)
    End Function

    ''' <summary>Lets the user pick a picture file; returns its path, or "" when cancelled.</summary>
    Public Shared Function BrowseImage(owner As Form) As String
        Using dialog As New OpenFileDialog With {.Filter = "Images|*.jpg;*.jpeg;*.png;*.bmp;*.gif|All files|*.*"}
            ' A passed owner keeps the dialog in front of that form. The "All files" filter lets
            ' the user pick any file, not only pictures.
            Return If(dialog.ShowDialog(owner) = DialogResult.OK, dialog.FileName, "")
        End Using
    End Function

    ' ---- Text messages: queued in SmsOutbox for the SMS gateway that sends them ----
    Public Shared Sub SendSms(phone As String, message As String, refId As Integer, kind As String)
        ' The row is only queued here, and delivery is up to the gateway that reads SmsOutbox. The
        ' session's UserId is stored with each message. refId goes as nvarchar like every value
        ' RunCommand sends, and SQL Server converts it to the RefId column's type.
        RunCommand("INSERT INTO SmsOutbox (Phone, Message, RefId, Kind, UserId) VALUES (@p0, @p1, @p2, @p3, @p4)", phone, message, refId, kind, UserId)
    End Sub
    Public Shared Sub SendMessage(phone As String, message As String, refId As Integer, kind As String)
        SendSms(phone, message, refId, kind)
    End Sub
    Public Shared Sub SendNotification(phone As String, message As String, refId As Integer, kind As String)
        SendSms(phone, message, refId, kind)
    End Sub
    Public Shared Sub SendTextMessage(phone As String, message As String, refId As Integer, kind As String)
        SendSms(phone, message, refId, kind)
    End Sub

    ' ---- Commands whose SQL the caller hands in (blank in the first commit), run with the values as parameters ----
    Public Shared Sub InsertContract(id As String, sql As String, amount As Integer, kind As String)
        ' The SQL text is not itself a parameter, so the values are numbered in order: @p0 = id,
        ' @p1 = amount, @p2 = kind. The caller's SQL must use those names.
        RunCommand(sql, id, amount, kind)
    End Sub
    Public Shared Sub LoadNextNumber(id As Integer, sql As String, source As Integer, unit As Object, day As Object)
        ' LoadNextNumber runs the command only and reads nothing back. Any number the SQL produces
        ' is lost unless the SQL stores it. The values bind as @p0 = id, @p1 = source, @p2 = unit
        ' and @p3 = day.
        RunCommand(sql, id, source, unit, day)
    End Sub
    Public Shared Sub SaveFormSettings(id As Integer, sql As String, status As Integer, user As Object, session As Object)
        ' The values bind as @p0 = id, @p1 = status, @p2 = user and @p3 = session. Like the other
        ' subs here, it returns nothing.
        RunCommand(sql, id, status, user, session)
    End Sub
    Public Shared Sub LookupStatus(first As Object, sql As String, second As Object, fromDay As Object, toDay As Object)
        ' LookupStatus returns no status; it only executes the SQL. The values bind as @p0 =
        ' first, @p1 = second, @p2 = fromDay and @p3 = toDay.
        RunCommand(sql, first, second, fromDay, toDay)
    End Sub
    Public Shared Sub Compute(id As Integer, sql As String, source As Integer, fromValue As Object, toValue As Object)
        ' Compute returns no result. The values bind as @p0 = id, @p1 = source, @p2 = fromValue
        ' and @p3 = toValue, so any computed value must be written by the SQL itself.
        RunCommand(sql, id, source, fromValue, toValue)
    End Sub

End Class
