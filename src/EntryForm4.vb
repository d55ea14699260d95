' Declares a Windows Forms entry screen whose state lives in fields: several DataSet and
' DataAccess3 objects, integer counters and IDs, flags, and many labels, text boxes, pickers,
' DevExpress lookups and grids. The constructor builds the form in two steps that must run in
' order: InitializeComponent first, then CreateDeclaredControls on the same form. Every field
' initializer with New runs before either step, so each DataSet, DataTable and DataAccess3 already
' exists when the controls are built. loadcheck posts the pending edit in GridViewOne, and Dispose
' releases the components container before the base form cleans up.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class EntryForm4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispose releases this container only when it is not Nothing, so the form still closes
    ''' cleanly if no component was ever added to it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With As New on a list of names, VB gives each name its own object, so these are four
    ''' separate DataSet instances and filling one leaves the other three empty.
    ''' </summary>
    Dim _ds, _dsTotal, _dsNguon, _dsTrongSo As New DataSet
    ''' <summary>
    ''' Created as a field initializer, so it exists before the constructor body and lives as long
    ''' as the form.
    ''' </summary>
    Dim _report As New DataAccess3
    ''' <summary>
    ''' Starts as Nothing, not an empty string, so testing it with Is Nothing and testing it with
    ''' Len or = "" give different results until something assigns it.
    ''' </summary>
    Dim _sqlText As String
    ''' <summary>
    ''' The -1 start lies outside every zero-based row or item position, so it can be told apart
    ''' from a real position until one is stored; 0 would be a valid first row.
    ''' </summary>
    Dim _index As Integer = -1
    ''' <summary>
    ''' This flag and _IsSave both start False, so code that tests them sees "not checked" and "not
    ''' saved" until something sets them.
    ''' </summary>
    Dim _b_check As Boolean = False
    Dim _Msg As String
    Dim _IsSave As Boolean = False
    ''' <summary>
    ''' These Integer fields start at 0 and _StationName starts as Nothing; nothing in the field
    ''' list gives them another first value.
    ''' </summary>
    Dim _CurRow As Integer
    Dim _SystemId As Integer
    Dim _FromTo As Integer
    Dim _InOrOut As Integer
    Dim _StationName As String
    Dim _StationOwner_ID As Integer
    ''' <summary>
    ''' This DataTable is a separate object from _ds_CRHeader below; at construction the table is
    ''' not inside that DataSet's Tables collection.
    ''' </summary>
    Dim dt_CRHeader As New DataTable
    Dim _ds_CRHeader As New DataSet
    Dim _IsCreate As Boolean = False
    ''' <summary>
    ''' All three names share the Integer type and each starts at 0.
    ''' </summary>
    Dim _existingRows, _UserId, _pendingCount As Integer
    ''' <summary>
    ''' Four Integer IDs, each starting at 0 until assigned.
    ''' </summary>
    Dim _OfficeId, _StationId, _AgencyId, _MenuId As Integer

    ''' <summary>
    ''' WithEvents means any Handles clause on these names follows whichever control is currently in
    ''' the field; putting a new control in a field moves the handlers to it and drops them from the
    ''' old one.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_Find As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_MaTuyen As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FromPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnIn_BaoCao As System.Windows.Forms.Button
    Friend WithEvents btn_Print As System.Windows.Forms.Button
    Friend WithEvents btnExport_Excel As System.Windows.Forms.Button
    Friend WithEvents btn_XemTruoc As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents mnu_Duyet As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents itmDuyet_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmDuyet_Selected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmUnDuyet_Selected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_Ngay As System.Windows.Forms.TextBox
    Friend WithEvents itmUnDuyet_All As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents itmDuyet_Other As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TreeMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExpandItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CollapseItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EndPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents dte_NgayDi As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents cbo_GioDi As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents RegionLabel As System.Windows.Forms.Label
    Friend WithEvents TypeLabel As System.Windows.Forms.Label
    Friend WithEvents txt_ToaDo As System.Windows.Forms.TextBox
    Friend WithEvents RegionTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents AmountTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AmountToTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DateLabel As System.Windows.Forms.Label
    Friend WithEvents txt_Amount As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_DeliverPoint As System.Windows.Forms.TextBox
    Friend WithEvents OwnerTwoTextBox As System.Windows.Forms.TextBox
    Friend WithEvents RemarkLabel As System.Windows.Forms.Label
    Friend WithEvents NoteLabel As System.Windows.Forms.Label
    Friend WithEvents NoteBox As System.Windows.Forms.ComboBox
    Friend WithEvents NoteTwoLabel As System.Windows.Forms.Label
    Friend WithEvents NoteTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DetailLabel1 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel2 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel3 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel4 As System.Windows.Forms.Label
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents DetailLabel5 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel6 As System.Windows.Forms.Label
    Friend WithEvents DetailTextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DetailLabel7 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel8 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel9 As System.Windows.Forms.Label
    Friend WithEvents DetailLabel10 As System.Windows.Forms.Label
    Friend WithEvents DetailTextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents DetailGroup1 As System.Windows.Forms.GroupBox
    Friend WithEvents DetailComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents DetailLabel11 As System.Windows.Forms.Label
    Friend WithEvents DetailItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DetailTextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents DetailTextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents DetailLabel12 As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress LookUpEdit; LookUpTwo below is a second, independent one.
    ''' </summary>
    Friend WithEvents LookUpOne As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LookLabel1 As System.Windows.Forms.Label
    Friend WithEvents MenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' GridViewOne below is the view inside GridOne, and loadcheck posts its edits, so a change to
    ''' which view GridOne shows affects that method.
    ''' </summary>
    Friend WithEvents GridOne As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewOne As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LookLabel2 As System.Windows.Forms.Label
    Friend WithEvents LookUpTwo As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents MenuItem4 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' GridTwo and GridViewTwo form a second grid; loadcheck does not post edits made in it.
    ''' </summary>
    Friend WithEvents GridTwo As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewTwo As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FieldTextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel11 As System.Windows.Forms.Label
    Friend WithEvents FieldGroup2 As System.Windows.Forms.GroupBox
    Friend WithEvents FieldLabel12 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel13 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel14 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel15 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel16 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel17 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel18 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel19 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel20 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel21 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel22 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents FieldTextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel23 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel24 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel25 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel26 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel27 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel28 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel29 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents FieldLabel30 As System.Windows.Forms.Label
    Friend WithEvents FieldTextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FieldLabel31 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel32 As System.Windows.Forms.Label
    Friend WithEvents MenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FieldLabel33 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel34 As System.Windows.Forms.Label
    Friend WithEvents FieldLabel35 As System.Windows.Forms.Label
    Friend WithEvents Picker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Picker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents FieldLabel36 As System.Windows.Forms.Label
    Friend WithEvents OptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MenuItem7 As System.Windows.Forms.ToolStripMenuItem

    ' The controls the Designer creates without a declaration.
    Friend GeneralGroup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These fields lack WithEvents, so no Handles clause can name them; any event handler on them
    ''' has to be attached with AddHandler after the control is assigned.
    ''' </summary>
    Friend FreightTextBox, DiscountTextBox, SpecTextBox, GoodsNoteTextBox, PhoneTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Each name on a Friend line is declared separately; As without New creates nothing, so each
    ''' stays Nothing until something assigns it.
    ''' </summary>
    Friend SaveButton, RefreshButton, OpenFileButton, FindButton, DeleteButton, AddButton, MoreInfoButton As System.Windows.Forms.Button
    Friend ToLabel, PhoneLabel, GoodsNoteLabel, DebtLabel, SupplierLabel, SpecLabel, ReceiptNoLabel, FreightLabel As System.Windows.Forms.Label
    Friend ReceiptTypeComboBox, PurchasePlaceComboBox As System.Windows.Forms.ComboBox
    Friend ReceiptDatePicker, BeginPicker As System.Windows.Forms.DateTimePicker
    Friend RecordMenu As System.Windows.Forms.ContextMenuStrip
    Friend ShowInfoItem, InvoiceInfoItem, HideInfoItem, ReceiptDetailItem, ConfirmReceiptItem As System.Windows.Forms.ToolStripMenuItem
    ' The controls the code uses and no Designer creates (CreateDeclaredControls makes them).
    Friend EntryNumberTextBox, RecordIdTextBox, IdTextBox, ReferenceTextBox, TotalValueTextBox, SignedValueTextBox, TransactionTypeBox, PaymentTextBox, CodeTextBox As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Like the line above, these are only declarations; each text box is Nothing until
    ''' CreateDeclaredControls runs.
    ''' </summary>
    Friend ExtraTextBox, RateTextBox, ModeTextBox, KindTextBox, GeneralTextBox, FareTextBox, VatTextBox, UnitTextBox, ServiceTextBox As System.Windows.Forms.TextBox
    Friend YearComboBox, ModeComboBox, TypeComboBox As System.Windows.Forms.ComboBox
    Friend ReportStartPicker As System.Windows.Forms.DateTimePicker
    Friend InputPanel As System.Windows.Forms.Panel
    Friend ExitButton, EditButton, ButtonA, ButtonB, ButtonC, ButtonD, ExtraButton As System.Windows.Forms.Button
    Friend SubTypeLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' A DevExpress grid view declared without WithEvents, so, like the other fields in this block,
    ''' its events need AddHandler rather than Handles.
    ''' </summary>
    Friend ItemsGridView As DevExpress.XtraGrid.Views.Grid.GridView
    ' The code's other data access receivers, its data sets and its counters.
    Dim _db, _database As New DataAccess3
    ''' <summary>
    ''' Four separate DataSets, each empty at construction.
    ''' </summary>
    Dim _entryData, _lookupSet, _itemData, _bankData As New DataSet
    ''' <summary>
    ''' Eleven Integer fields, each starting at 0.
    ''' </summary>
    Dim _editMode, _formMode, _foundCount, _regionCount, _amountCount, _updatedRows, _pendingCount2, _pendingCount3, _itemCount, _extraCountOne, _extraCountTwo As Integer
    Dim _entryRefId, _bankRefId, _accountRefId As Integer
    ''' <summary>
    ''' Starts as Nothing, like _sqlText.
    ''' </summary>
    Dim _itemCode As String
    ''' <summary>
    ''' Both flags start False.
    ''' </summary>
    Dim _hasMinusSign, _hasDecimalPoint As Boolean

    Public Sub New()
        InitializeComponent()
        ' Runs after InitializeComponent, so the Designer's controls already exist when the
        ' remaining fields are filled; code that reads those fields before this line returns would
        ' find them Nothing.
        CreateDeclaredControls(Me)
    End Sub

    ' Writes the grid's open edit to its data, so that the ticks just made are read with it.
    Private Sub loadcheck()
        ' Acts only on GridViewOne's current row, so ticks or edits in GridViewTwo are not posted
        ' by this call; callers should invoke it before reading GridViewOne's data.
        GridViewOne.UpdateCurrentRow()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso stops at the first false test, so components.Dispose is never called on
            ' Nothing, and when disposing is False the managed container is left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Inside Finally, the base form is disposed even if releasing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
