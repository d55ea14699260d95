Imports System.IO
Imports System.Net
Imports Newtonsoft.Json.Linq

''' <summary>
''' Maintains master records from table TM0027 through a grid and an entry panel: the grid lists
''' rows, and clicking one copies its values into the panel. The Add, Edit, Save, Delete, Cancel and
''' Close buttons move the form between browse, add and edit states, which are held in the Edit
''' field. Saving turns the panel's controls into stored-procedure parameters through EU, then
''' CommitRecord runs follow-up statements keyed by the role's database code and ComboBox2. When
''' AppSettings.StartInAddMode is set, the form opens in add mode; after a save it writes the new
''' record's values into the form that AppSettings.AddCaller selects, then closes. Keyboard handlers
''' move focus with Enter, filter numeric input and open LookupForm, and a CSV menu path and a web
''' lookup bring in outside data.
''' </summary>
Public Class RecordEntryForm7
    ''' <summary>
    ''' Grid rows: cleared and refilled by LoadRecords, and its Tables(0) default view becomes the
    ''' GridControl1 data source.
    ''' </summary>
    Dim ds As DataSet = New DataSet
    ''' <summary>
    ''' Two-row list behind ComboBox5, built by LoadCityList; FillComboFromQuery declares its own
    ''' local ds2 and leaves this field alone.
    ''' </summary>
    Dim ds2 As DataSet = New DataSet
    Dim EU As New DataAccess3
    ''' <summary>
    ''' Shared SQL text. Nearly every method overwrites it just before running it, so it only holds
    ''' a meaningful value right after being set; don't read it across calls.
    ''' </summary>
    Dim Query As String
    ''' <summary>
    ''' Form state: -1 is browsing with the panel locked, 1 is adding (EnterAddMode) and 0 is
    ''' editing (EnterEditMode). Save calls SaveRecord only for 1, CommitRecord runs its extra
    ''' statement only for 0, and CloseWindow asks for confirmation unless it is -1.
    ''' </summary>
    Dim Edit As Integer = -1
    ''' <summary>
    ''' Last value returned by the code lookup in IsDuplicateCode; OldData2 plays the same part for
    ''' the name lookup in IsDuplicateName.
    ''' </summary>
    Dim OldData As String
    Dim OldData2 As String
    ''' <summary>
    ''' Trimmed TextBox22 text, captured when edit mode starts.
    ''' </summary>
    Dim NewData As String
    ''' <summary>
    ''' Decimal_KeyPress flag recording whether a '.' was already accepted. As a form field it is
    ''' shared by every control wired to that handler, not kept per control.
    ''' </summary>
    Dim dot As Boolean = False
    ''' <summary>
    ''' Prefix placed before the padded number by UpdateIdPreview; LoadDefaults resets it each time
    ''' the form is set up.
    ''' </summary>
    Dim transtp As String = ""

    Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal. For example,
    ''' O'Hara becomes O''Hara; no other character is changed.
    ''' </summary>
    Private Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Hides and captions grid columns by field name. The columns only exist once GridControl1 has
    ''' a data source, which is why LoadDefaults calls this after LoadRecords. A name the bound
    ''' table lacks returns no column, and the property set fails.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        GridView1.Columns("").Visible = False
        GridView1.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        GridView1.Columns("").Caption = ""
        GridView1.Columns("").Caption = ""
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Caption = ""
        GridView1.Columns("").Caption = ""
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
        GridView1.Columns("").Visible = False
    End Sub

    Public Sub LoadRecords(ByVal s As String)

        ' Extra filter appended after the IN / NOT IN test. It stays empty unless bwie is
        ' 'Simpan', in which case only rows whose Aktif_TM0027 equals AppSettings.BranchNo are
        ' kept.
        Dim where As String = ""

        If AppSettings.bwie = "Simpan" Then
            where = where + " AND (TM0027.Aktif_TM0027 = " + CStr(AppSettings.BranchNo) + ")"
        End If

        ' Cleared first so that a reload replaces the rows rather than appending to them.
        ds.Clear()

        ' s is spliced verbatim between the parentheses, so the caller must pass a ready SQL list
        ' such as 'V01','V02'. With bvxy = 'Edit' those codes are excluded; otherwise only they
        ' are shown. The column aliases become the grid field names, e.g. Kode, which
        ' LoadSelectedRow reads.
        If AppSettings.bvxy = "Edit" Then
            Query = "SELECT Kode_Vend as 'Kode',Nm_Vend as 'Nama',MAHA, COA, ProvinsiKPT as 'Lokasi',AreaPhone as 'PROVINSI',OwnerName as 'Owner',Area as 'Region' FROM TM0027  WHERE Kode_Vend Not in (" + s + ")" + where + ""
        Else
            Query = "SELECT Kode_Vend as 'Kode',Nm_Vend as 'Nama',MAHA, COA, ProvinsiKPT as 'Lokasi',AreaPhone as 'PROVINSI',OwnerName as 'Owner',Area as 'Region' FROM TM0027  WHERE Kode_Vend In (" + s + ")" + where + ""
        End If

        EU.FillDataSet(Query, ds)
        ' Binding through DefaultView lets the grid sort and filter a view without reordering the
        ' table itself.
        GridControl1.DataSource = ds.Tables(0).DefaultView

        ' Auto width is switched off so that BestFitColumns can size each column to its content
        ' and the grid scrolls sideways instead of squeezing columns.
        GridView1.OptionsView.ColumnAutoWidth = False
        GridView1.BestFitColumns()
        ' Footer row count. The n0 format uses the current culture's group separator, so 1234 rows
        ' shows as 1,234 Rows under en-US.
        GridView1.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        GridView1.Columns("").SummaryItem.DisplayFormat = "{0:n0} Rows"

    End Sub

    ''' <summary>
    ''' Fills ComboBox5 from a literal two-row union with no table involved: rows ('1','1') and
    ''' ('2','2'), showing Kode and keeping Exp as the value. SaveRecord and UpdateRecord send that
    ''' value as an Int parameter.
    ''' </summary>
    Public Sub LoadCityList()
        ds2.Clear()
        Query = "SELECT '1' AS Exp,'1' as 'Kode'union all SELECT '2' AS EXP,'2' as Iss"
        EU.FillDataSet(Query, ds2)
        ComboBox5.DataSource = ds2.Tables(0).DefaultView
        ComboBox5.DisplayMember = "Kode"
        ComboBox5.ValueMember = "Exp"
    End Sub

    ''' <summary>
    ''' Appends a leading item, then column 1 of each row of qin's result, without clearing existing
    ''' items, so repeated calls stack entries. qin must return at least two columns, and the combo
    ''' holds plain values rather than a data binding.
    ''' </summary>
    Public Sub FillComboFromQuery(ByVal n As System.Windows.Forms.ComboBox, ByVal qin As String)
        Dim ds2 As DataSet = New DataSet
        ds2.Clear()
        Query = qin
        EU.FillDataSet(Query, ds2)
        n.Items.Add("")
        For c = 0 To ds2.Tables(0).Rows.Count - 1
            n.Items.Add(ds2.Tables(0).Rows(c).Item(1))
        Next
        ds2.Dispose()

    End Sub

    ''' <summary>
    ''' Add path. Parameters are added by position after SetCommand, so their order must match the
    ''' procedure's. Unchecked date pickers send DBNull, and a blank or non-numeric Label28 reaches
    ''' the procedure as 0 through Val.
    ''' </summary>
    Public Sub SaveRecord()
        EU.SetCommand("", CommandKind.StoredProcedure)
        EU.AddParameter("", SqlDataType.Int, Val(Label28.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox22.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox42.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, ComboBox5.SelectedValue, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox7.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(AddressBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(OwnerBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox28.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(RegisterNumberBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox31.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox30.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox41.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox1.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox20.Text), ParamDirection.Input, True)
        ' The picker's checked state, not its displayed date, decides whether a date is stored;
        ' when checked, DateTimePicker.Text is passed for the DateTime parameter.
        If DateTimePicker2.Checked Then
            EU.AddParameter("", SqlDataType.DateTime, DateTimePicker2.Text, ParamDirection.Input, True)
        Else
            EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If DateTimePicker1.Checked Then
            EU.AddParameter("", SqlDataType.DateTime, DateTimePicker1.Text, ParamDirection.Input, True)
        Else
            EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        EU.AddParameter("", SqlDataType.VarChar, TextBox27.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox45.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox46.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, GenderBox.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox49.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox48.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox50.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox35.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox37.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox3.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox24.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox17.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, TextBox36.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, ComboBox8.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox52.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(CountryBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, ComboBox9.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        ' The Bit and branch parameters come in the opposite order to UpdateRecord's, so the two
        ' parameter lists cannot simply be copied from one to the other.
        EU.AddParameter("", SqlDataType.Bit, CheckBox1.Checked, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, AppSettings.BranchNo, ParamDirection.Input, True)
        EU.ExecuteCommand()
        ' Follow-up runs only when TextBox25 holds a non-zero number: the new record's id is
        ' fetched with byob by quoted code and branch, then handed to CommitRecord. Edit is 1 at
        ' this point, so CommitRecord skips its edit-only statement.
        If Val(TextBox25.Text) <> 0 Then
            Query = "" + QuoteSql(Trim(TextBox22.Text)) + "" + CStr(AppSettings.BranchNo)
            CommitRecord(CInt(EU.byob(Query)))
        End If
    End Sub

    ''' <summary>
    ''' Writes an AUDIT_MASTER row with change code 1, nm as NM_Vend, nm2 as New_Data and '-' for
    ''' both Old_Data and Catatan. Lookup_KeyDown calls it with a control's name and trimmed text.
    ''' </summary>
    Public Sub RunCommand(ByVal nm As String, ByVal nm2 As String)

        Query = "INSERT INTO AUDIT_MASTER (Kode_Perubahan_Data,NM_Vend,New_Data,Old_Data,Catatan) VALUES( 1 , '" + QuoteSql(nm) + "','" + QuoteSql(nm2) + "','-','-')"
        EU.ExecuteNonQuery(Query)

    End Sub

    ''' <summary>
    ''' Edit path: the same fields as SaveRecord, except that branch comes before the Bit, and
    ''' RecordIdLabel's id is added last to identify the row. CommitRecord then always runs with
    ''' Edit at 0, so its edit-only statement fires.
    ''' </summary>
    Public Sub UpdateRecord()
        EU.SetCommand("", CommandKind.StoredProcedure)
        EU.AddParameter("", SqlDataType.Int, Val(Label28.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox22.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox42.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, ComboBox5.SelectedValue, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox7.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(AddressBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(OwnerBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox28.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(RegisterNumberBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox31.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox30.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox41.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox1.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox20.Text), ParamDirection.Input, True)
        If DateTimePicker2.Checked Then
            EU.AddParameter("", SqlDataType.DateTime, DateTimePicker2.Text, ParamDirection.Input, True)
        Else
            EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        If DateTimePicker1.Checked Then
            EU.AddParameter("", SqlDataType.DateTime, DateTimePicker1.Text, ParamDirection.Input, True)
        Else
            EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
        End If
        EU.AddParameter("", SqlDataType.VarChar, TextBox27.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox45.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox46.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, GenderBox.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox49.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox48.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox50.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox35.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox37.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox3.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox24.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox17.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, TextBox36.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, ComboBox8.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(TextBox52.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, Trim(CountryBox.Text), ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.VarChar, ComboBox9.Text, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, 0, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, AppSettings.BranchNo, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Bit, CheckBox1.Checked, ParamDirection.Input, True)
        EU.AddParameter("", SqlDataType.Int, Val(RecordIdLabel.Text), ParamDirection.Input, True)
        EU.ExecuteCommand()
        CommitRecord(CInt(Val(RecordIdLabel.Text)))
    End Sub

    ''' <summary>
    ''' Runs statements built from the role database code and recordId. kode comes from the
    ''' AppSettings.RoleDatabases row at the index selected in SessionInfo.CurrentRole, so that
    ''' index must fall within the table's rows.
    ''' </summary>
    Public Sub CommitRecord(ByVal recordId As Integer)
        Dim kode As String = CStr(AppSettings.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
        ' Only in edit mode (Edit = 0). When called from SaveRecord, Edit is 1 and this step is
        ' skipped.
        If Edit = 0 Then
            Query = "" + kode + "" + CStr(recordId)
            EU.ExecuteNonQuery(Query)
        End If
        ' Only the two listed ComboBox2 texts add a statement; any other text adds nothing. The
        ' amount is Abs(Val(TextBox25)), so '-150' and '150' both give 150, and non-numeric text
        ' gives 0.
        Select Case ComboBox2.Text
            Case "DO & BKP BIODIESEL"
                Query = "" + kode + "" + CStr(recordId) + "" + CStr(Math.Abs(Val(TextBox25.Text))) + ""
                EU.ExecuteNonQuery(Query)
            Case "DO & BKP FPU"
                Query = "" + kode + "" + CStr(recordId) + "" + CStr(Math.Abs(Val(TextBox25.Text))) + ""
                EU.ExecuteNonQuery(Query)
        End Select
    End Sub

    Public Sub DeleteCurrentRecord()
        ' Val turns a blank or non-numeric RecordIdLabel into 0, and that 0 is what the statement
        ' receives.
        Query = "" + CStr(Val(RecordIdLabel.Text))
        EU.ExecuteNonQuery(Query)
    End Sub

    ''' <summary>
    ''' Binds n to qin's result, using column 0 as both value and displayed text and replacing any
    ''' earlier data source; qin needs only one column.
    ''' </summary>
    Public Sub BindLookupCombo(ByVal n As System.Windows.Forms.ComboBox, ByVal qin As String)
        Dim lookup As DataSet = New DataSet
        lookup.Clear()
        Query = qin
        EU.FillDataSet(Query, lookup)
        n.DataSource = lookup.Tables(0).DefaultView
        n.ValueMember = lookup.Tables(0).Columns(0).ToString()
        n.DisplayMember = lookup.Tables(0).Columns(0).ToString()
        lookup.Dispose()
    End Sub

    ''' <summary>
    ''' Browse-state setup run on load. ComboBox2.SelectedIndex = 0 needs ComboBox2 to already have
    ''' items. LoadRecords must come before ConfigureGridColumns, which needs the bound columns.
    ''' </summary>
    Public Sub LoadDefaults()
        transtp = ""
        LoadCityList()
        BindLookupCombo(ComboBox8, "SELECT Region FROM TM0003")
        ComboBox2.SelectedIndex = 0
        LoadRecords(AppSettings.DefaultFilter)
        ConfigureGridColumns()
        ' Browse buttons: Add (5), Cancel (4) and Close (3) are on; Edit (7), Save (1) and Delete
        ' (6) wait for a row click or add mode.
        SimpleButton5.Enabled = True
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = False
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = True
        SimpleButton3.Enabled = True
        GridControl1.Enabled = True
        ' The panel stays locked until add or edit mode opens it.
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Opens the panel for a new record and locks the grid so the selected row cannot change during
    ''' entry. Edit is set to 1 last, after all defaults are filled.
    ''' </summary>
    Public Sub EnterAddMode()
        GroupBox1.Enabled = True
        GridControl1.Enabled = False
        SimpleButton5.Enabled = False
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = True
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = True
        SimpleButton3.Enabled = True
        ' Fills Label28 and TextBox22 with the next id before the defaults below are applied.
        UpdateIdPreview()
        TextBox27.Focus()
        DateTimePicker2.Checked = False
        DateTimePicker1.Checked = False
        ' RegisterNumberBox gets HomeLocation, so the UpdateProvinceFromCode call right after
        ' always takes its matching branch.
        TextBox31.Text = AppSettings.bvzw
        RegisterNumberBox.Text = AppSettings.HomeLocation
        UpdateProvinceFromCode()
        ' Selects the first of the two LoadCityList rows; Load may then override this according to
        ' AddCaller.
        ComboBox5.SelectedIndex = 0
        Edit = 1
    End Sub

    ''' <summary>
    ''' Same panel and button state as EnterAddMode, but keeps the values LoadSelectedRow put into
    ''' the fields and sets Edit to 0 so Save goes to UpdateRecord.
    ''' </summary>
    Public Sub EnterEditMode()
        GroupBox1.Enabled = True
        GridControl1.Enabled = False
        SimpleButton5.Enabled = False
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = True
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = True
        SimpleButton3.Enabled = True
        Edit = 0
        NewData = Trim(TextBox22.Text)
        TextBox42.Focus()
    End Sub

    ''' <summary>
    ''' Returns to browse after a save: reloads the grid with DefaultFilter, locks the panel, clears
    ''' every entry control and sets Edit to -1. ComboBox9 goes back to index 0 rather than -1, so
    ''' it needs at least one item.
    ''' </summary>
    Public Sub ClearEntryFields()
        LoadRecords(AppSettings.DefaultFilter)
        GroupBox1.Enabled = False
        GridControl1.Enabled = True
        SimpleButton5.Enabled = True
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = False
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = True
        SimpleButton3.Enabled = True
        SimpleButton5.Focus()
        TextBox22.Clear()
        TextBox42.Clear()
        ComboBox5.SelectedIndex = -1
        TextBox7.Clear()
        AddressBox.Clear()
        OwnerBox.Clear()
        TextBox28.Clear()
        RegisterNumberBox.Clear()
        TextBox52.Clear()
        CountryBox.Clear()
        ComboBox9.SelectedIndex = 0
        TextBox31.Clear()
        TextBox30.Clear()
        TextBox41.Clear()
        TextBox1.Clear()
        TextBox20.Clear()
        TextBox45.Clear()
        TextBox46.Clear()
        TextBox49.Clear()
        TextBox48.Clear()
        TextBox50.Clear()
        TextBox35.Clear()
        TextBox37.Clear()
        TextBox3.Clear()
        TextBox24.Clear()
        TextBox17.Clear()
        TextBox36.SelectedIndex = -1
        ComboBox8.SelectedIndex = -1
        TextBox25.Clear()
        Edit = -1
    End Sub

    ''' <summary>
    ''' Runs the same steps as ClearEntryFields; the delete path calls it so the removed row drops
    ''' out of the reloaded grid.
    ''' </summary>
    Public Sub ResetEntryFields()
        LoadRecords(AppSettings.DefaultFilter)
        GroupBox1.Enabled = False
        GridControl1.Enabled = True
        SimpleButton5.Enabled = True
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = False
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = True
        SimpleButton3.Enabled = True
        SimpleButton5.Focus()
        TextBox22.Clear()
        TextBox42.Clear()
        ComboBox5.SelectedIndex = -1
        TextBox7.Clear()
        AddressBox.Clear()
        OwnerBox.Clear()
        TextBox28.Clear()
        RegisterNumberBox.Clear()
        TextBox52.Clear()
        CountryBox.Clear()
        ComboBox9.SelectedIndex = 0
        TextBox31.Clear()
        TextBox30.Clear()
        TextBox41.Clear()
        TextBox1.Clear()
        TextBox20.Clear()
        TextBox45.Clear()
        TextBox46.Clear()
        TextBox49.Clear()
        TextBox48.Clear()
        TextBox50.Clear()
        TextBox35.Clear()
        TextBox37.Clear()
        TextBox3.Clear()
        TextBox24.Clear()
        TextBox17.Clear()
        TextBox36.SelectedIndex = -1
        ComboBox8.SelectedIndex = -1
        TextBox25.Clear()
        Edit = -1
    End Sub

    ''' <summary>
    ''' Cancel: clears the panel like ClearEntryFields but does not reload the grid. It leaves
    ''' SimpleButton4 disabled until a row is picked again.
    ''' </summary>
    Public Sub LockEntryFields()
        GroupBox1.Enabled = False
        GridControl1.Enabled = True
        SimpleButton5.Enabled = True
        SimpleButton5.Focus()
        SimpleButton7.Enabled = False
        SimpleButton1.Enabled = False
        SimpleButton6.Enabled = False
        SimpleButton4.Enabled = False
        SimpleButton3.Enabled = True
        Edit = -1
        TextBox22.Clear()
        TextBox42.Clear()
        ComboBox5.SelectedIndex = -1
        TextBox7.Clear()
        AddressBox.Clear()
        OwnerBox.Clear()
        TextBox28.Clear()
        RegisterNumberBox.Clear()
        TextBox52.Clear()
        CountryBox.Clear()
        ComboBox9.SelectedIndex = 0
        TextBox31.Clear()
        TextBox30.Clear()
        TextBox41.Clear()
        TextBox1.Clear()
        TextBox20.Clear()
        TextBox45.Clear()
        TextBox46.Clear()
        TextBox49.Clear()
        TextBox48.Clear()
        TextBox50.Clear()
        TextBox35.Clear()
        TextBox37.Clear()
        TextBox3.Clear()
        TextBox24.Clear()
        TextBox17.Clear()
        TextBox36.SelectedIndex = -1
        ComboBox8.SelectedIndex = -1
        TextBox25.Clear()
    End Sub

    ''' <summary>
    ''' Closes at once when browsing; with Edit at 0 or 1 it asks first. StartInAddMode is cleared
    ''' whether or not the window actually closed, so a later open starts in browse mode.
    ''' </summary>
    Public Sub CloseWindow()
        If Edit = -1 Then
            Close()
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Close()
        End If
        AppSettings.StartInAddMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the panel. Negative row handles are not data rows, so
    ''' nothing happens for them.
    ''' </summary>
    Public Sub LoadSelectedRow()
        If GridView1.FocusedRowHandle >= 0 Then
            RecordIdLabel.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            Label28.Text = CStr(GridView1.GetFocusedRowCellValue("Kode"))
            TextBox22.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox42.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            ComboBox5.SelectedValue = GridView1.GetFocusedRowCellValue("")
            TextBox7.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            AddressBox.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            OwnerBox.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox28.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            RegisterNumberBox.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox52.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox31.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            CountryBox.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            ComboBox9.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox30.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox41.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox1.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            ' A DBNull date unchecks the picker; SaveRecord and UpdateRecord later turn an
            ' unchecked picker back into DBNull, so nulls survive a round trip.
            If IsDBNull(GridView1.GetFocusedRowCellValue("")) Then
                DateTimePicker2.Checked = False
            Else
                DateTimePicker2.Checked = True
                DateTimePicker2.Value = CDate(GridView1.GetFocusedRowCellValue(""))
            End If
            If IsDBNull(GridView1.GetFocusedRowCellValue("")) Then
                DateTimePicker1.Checked = False
            Else
                DateTimePicker1.Checked = True
                DateTimePicker1.Value = CDate(GridView1.GetFocusedRowCellValue(""))
            End If
            TextBox27.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox45.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox46.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            GenderBox.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox49.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox48.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox50.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox35.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox37.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox3.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox24.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox17.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            TextBox36.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            ComboBox8.Text = CStr(GridView1.GetFocusedRowCellValue(""))
            ' The cell must hold a value that CBool accepts; the other cells go through CStr,
            ' which needs a convertible value too.
            CheckBox1.Checked = CBool(GridView1.GetFocusedRowCellValue(""))
            ' Same role-code lookup as CommitRecord. The two byob results fill TextBox25 and
            ' ComboBox2, which decide on the next save whether and how CommitRecord runs its
            ' follow-up statements.
            Dim kode As String = CStr(AppSettings.RoleDatabases.Tables(0).Rows(My.Forms.SessionInfo.CurrentRole.SelectedIndex)(""))
            Query = "" + kode + "" + CStr(Val(RecordIdLabel.Text))
            TextBox25.Text = CStr(EU.byob(Query))
            Query = "" + kode + "" + CStr(Val(RecordIdLabel.Text))
            ComboBox2.Text = CStr(EU.byob(Query))
        End If
    End Sub

    ''' <summary>
    ''' Builds the next code from byob's result for this branch. Label28 gets the number; TextBox22
    ''' gets transtp, then a pad repeated 5 minus the trimmed length times, then the number. For
    ''' example, '42' gets three pad characters.
    ''' </summary>
    Public Sub UpdateIdPreview()
        Label28.Text = CStr(EU.byob("" + CStr(AppSettings.BranchNo)))
        TextBox22.Text = transtp + StrDup(5 - Trim(Label28.Text).Length, "") + Trim(Label28.Text)
    End Sub

    ''' <summary>
    ''' Sets ComboBox9 according to whether RegisterNumberBox equals HomeLocation. Both sides go
    ''' through UCase, so 'abc' and 'ABC' count as equal.
    ''' </summary>
    Public Sub UpdateProvinceFromCode()
        If UCase(AppSettings.HomeLocation) = UCase(RegisterNumberBox.Text) Then
            ComboBox9.Text = ""
        Else
            ComboBox9.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' True when a record with the same trimmed TextBox22 code already exists in this branch. A
    ''' check on bwbg can skip the lookup and return False outright.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        If AppSettings.bwbg = "" Then
            Return False
        End If
        ' Add mode looks up by code and branch only; other modes also pass RecordIdLabel's id.
        ' Either way it is a duplicate only when byob returns text equal to the trimmed entry.
        If Edit = 1 Then
            OldData = CStr(EU.byob("" + QuoteSql(Trim(TextBox22.Text)) + "" + CStr(AppSettings.BranchNo)))
            If Trim(TextBox22.Text) = OldData Then
                Return True
            End If
            Return False
        End If
        OldData = CStr(EU.byob("" + CStr(Val(RecordIdLabel.Text)) + "" + QuoteSql(Trim(TextBox22.Text)) + "" + CStr(AppSettings.BranchNo)))
        If Trim(TextBox22.Text) = OldData Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same pattern as IsDuplicateCode, applied to the TextBox42 value and stored in OldData2.
    ''' DuplicateNameCheck 'Simpan' turns the check off.
    ''' </summary>
    Public Function IsDuplicateName() As Boolean
        If AppSettings.DuplicateNameCheck = "Simpan" Then
            Return False
        End If
        If Edit = 1 Then
            OldData2 = CStr(EU.byob("" + QuoteSql(Trim(TextBox42.Text)) + "" + CStr(AppSettings.BranchNo)))
            If Trim(TextBox42.Text) = OldData2 Then
                Return True
            End If
            Return False
        End If
        OldData2 = CStr(EU.byob("" + CStr(Val(RecordIdLabel.Text)) + "" + QuoteSql(Trim(TextBox42.Text)) + "" + CStr(AppSettings.BranchNo)))
        If Trim(TextBox42.Text) = OldData2 Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets up browse state. When StartInAddMode is on, it also enters add mode and presets
    ''' ComboBox5 from AddCaller, then applies the casing settings.
    ''' </summary>
    Private Sub RecordEntryForm7_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Autocomplete suggests from ComboBox5's own list items.
        ComboBox5.AutoCompleteMode = AutoCompleteMode.SuggestAppend
        ComboBox5.AutoCompleteSource = AutoCompleteSource.ListItems

        If AppSettings.StartInAddMode Then
            LoadDefaults()
            EnterAddMode()
            Select Case AppSettings.AddCaller
                Case "", "", "", "", "", "", "", "", ""
                    ComboBox5.SelectedValue = 11
                Case "", "", ""
                    ComboBox5.SelectedValue = 29
            End Select
        Else
            LoadDefaults()
        End If

        ' NameCasing chooses upper or lower casing for TextBox42; any other value leaves the
        ' designer's casing in place.
        Select Case UCase(AppSettings.NameCasing)
            Case ""
                TextBox42.CharacterCasing = CharacterCasing.Upper
            Case ""
                TextBox42.CharacterCasing = CharacterCasing.Lower
        End Select

        ' Runs after EnterAddMode, so it replaces the default that EnterAddMode put into
        ' TextBox31.
        TextBox31.Text = ""
        ' OwnerBox text is uppercased as it is typed.
        OwnerBox.CharacterCasing = CharacterCasing.Upper
    End Sub

    ''' <summary>
    ''' Add button. Role index 0 skips the HasAccess requirement, but And evaluates both sides, so
    ''' HasAccess is still called in that case.
    ''' </summary>
    Private Sub SimpleButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        ' Second gate: CanAdd for this form. Either failure shows a message and stops before the
        ' panel opens.
        If Not AppSettings.CanAdd("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        EnterAddMode()
    End Sub

    ''' <summary>
    ''' Edit button: the same two gates using CanEdit, then edit mode.
    ''' </summary>
    Private Sub SimpleButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.CanEdit("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        EnterEditMode()
    End Sub

    ''' <summary>
    ''' Save. Checks run in order, and the first one that fails focuses its control and stops, so
    ''' nothing is written until all of them pass.
    ''' </summary>
    Private Sub SimpleButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If Trim(TextBox22.Text) = "" Then
            MsgBox("Name is still empty!", MsgBoxStyle.Information)
            TextBox22.Focus()
            Return
        End If

        If Trim(TextBox42.Text) = "" Then
            MsgBox("Group is still empty!", MsgBoxStyle.Information)
            TextBox42.Focus()
            Return
        End If

        If ComboBox5.SelectedIndex = -1 Or Trim(ComboBox5.Text) = "" Then
            MsgBox("Initial is still empty!", MsgBoxStyle.Information)
            ComboBox5.Focus()
            Return
        End If

        ' The duplicate tests query the database, so they come after the cheap blank checks.
        If IsDuplicateCode() Then
            MsgBox("Bank already exist!", MsgBoxStyle.Critical)
            TextBox22.Focus()
            Return
        End If

        If IsDuplicateName() Then
            MsgBox("Account already exist!", MsgBoxStyle.Critical)
            TextBox42.Focus()
            Return
        End If

        ' Trim is applied to the Length, turned into text, so any non-blank TextBox41 must be
        ' exactly 10 characters long. For example, '12345' is refused.
        If Trim(TextBox41.Text) <> "" And Not Trim(TextBox41.Text.Length) = 10 Then
            MsgBox("TOP must be 10 !", MsgBoxStyle.Information)
            Return
        End If

        ' A non-zero TextBox25 makes CommitRecord act on ComboBox2, so ComboBox2 must then have a
        ' choice.
        If Val(TextBox25.Text) <> 0 Then
            If ComboBox2.SelectedIndex = -1 Or Trim(ComboBox2.Text) = "" Then
                MsgBox("Bank is still empty!", MsgBoxStyle.Information)
                ComboBox2.Focus()
                Return
            End If
        End If

        Dim initial As Object = ComboBox5.SelectedValue
        ' ComboBox5 values 6 and 11 require RegisterNumberBox; any other value skips this check.
        Select Case initial
            Case 6, 11
                If Trim(RegisterNumberBox.Text) = "" Then
                    MsgBox("ZipCode is still empty!", MsgBoxStyle.Information)
                    RegisterNumberBox.Focus()
                    Return
                End If
        End Select

        ' Edit 1 saves a new record; any other Edit value goes to UpdateRecord.
        If Edit = 1 Then

            SaveRecord()
            ' Opened from another form: fetches the saved record's id by quoted code and branch.
            ' It then copies the id, TextBox42 and, for most callers, a joined address and
            ' RegisterNumberBox into fields of the form that AddCaller selects.
            If AppSettings.StartInAddMode Then
                Select Case AppSettings.AddCaller
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citp.bbwh.Text = CStr(EU.byob(Query))
                        My.Forms.citp.bbwi.Text = TextBox42.Text
                        ' Joined text: TextBox7, then each of AddressBox, OwnerBox, TextBox30 and
                        ' TextBox41, but only when non-blank, each added after a separator.
                        My.Forms.citp.bbww.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citp.bbwu.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citp.bbxf.Text = CStr(EU.byob(Query))
                        My.Forms.citp.bbxg.Text = TextBox42.Text
                        My.Forms.citp.bbxd.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citp.bbxh.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citp.bbxa.Text = CStr(EU.byob(Query))
                        My.Forms.citp.bbxb.Text = TextBox42.Text
                        My.Forms.citp.bbwy.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citp.bbxi.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citp.bbxw.Text = CStr(EU.byob(Query))
                        My.Forms.citp.bbxo.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citq.bcjp.Text = CStr(EU.byob(Query))
                        My.Forms.citq.bcjq.Text = TextBox42.Text
                        My.Forms.citq.bckb.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citq.bcjz.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citq.bckk.Text = CStr(EU.byob(Query))
                        My.Forms.citq.bckl.Text = TextBox42.Text
                        My.Forms.citq.bcki.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citq.bckm.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citq.bckf.Text = CStr(EU.byob(Query))
                        My.Forms.citq.bckg.Text = TextBox42.Text
                        My.Forms.citq.bckd.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.citq.bckn.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citq.bckw.Text = CStr(EU.byob(Query))
                        My.Forms.citq.bckt.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.cito.bblv.Text = CStr(EU.byob(Query))
                        My.Forms.cito.bblw.Text = TextBox42.Text
                        My.Forms.cito.bbmp.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.cito.bbmn.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.cito.bbmy.Text = CStr(EU.byob(Query))
                        My.Forms.cito.bbmz.Text = TextBox42.Text
                        My.Forms.cito.bbmw.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.cito.bbna.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.cito.bbmt.Text = CStr(EU.byob(Query))
                        My.Forms.cito.bbmu.Text = TextBox42.Text
                        My.Forms.cito.bbmr.Text = Trim(TextBox7.Text) & IIf(Trim(AddressBox.Text).Length > 0, "" + Trim(AddressBox.Text), "") & IIf(Trim(OwnerBox.Text).Length > 0, "" + Trim(OwnerBox.Text), "") & IIf(Trim(TextBox30.Text).Length > 0, "" + Trim(TextBox30.Text), "") & IIf(Trim(TextBox41.Text).Length > 0, "" + Trim(TextBox41.Text), "")
                        My.Forms.cito.bbnb.Text = RegisterNumberBox.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.cito.bbny.Text = CStr(EU.byob(Query))
                        My.Forms.cito.bbnh.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citk.babb.Text = CStr(EU.byob(Query))
                        My.Forms.citk.babi.Text = TextBox42.Text
                        ' This caller gets ComboBox5's selected value instead of an address.
                        My.Forms.citk.babs.Text = CStr(ComboBox5.SelectedValue)
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.citk.baad.Text = CStr(EU.byob(Query))
                        My.Forms.citk.babg.Text = TextBox42.Text
                        My.Forms.citk.babr.Text = CStr(ComboBox5.SelectedValue)
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqt.zwd.Text = CStr(EU.byob(Query))
                        My.Forms.ciqt.zvw.Text = TextBox42.Text
                        My.Forms.ciqt.zxc.Text = CStr(ComboBox5.SelectedValue)
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqu.aaik.Text = CStr(EU.byob(Query))
                        My.Forms.ciqu.aaio.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqt.zwf.Text = CStr(EU.byob(Query))
                        My.Forms.ciqt.zwj.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqu.aaid.Text = CStr(EU.byob(Query))
                        My.Forms.ciqu.aaim.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqt.zwx.Text = CStr(EU.byob(Query))
                        My.Forms.ciqt.zwh.Text = TextBox42.Text
                    Case ""
                        Query = "" + QuoteSql(TextBox22.Text) + "" + CStr(AppSettings.BranchNo)
                        My.Forms.ciqv.aawf.Text = CStr(EU.byob(Query))
                        My.Forms.ciqv.aawo.Text = TextBox42.Text
                End Select
                ' Edit is reset first so that CloseWindow closes without asking for confirmation.
                Edit = -1
                CloseWindow()
                Return
            End If
        Else
            UpdateRecord()
        End If
        ' Reached after an update, or after an add when the form was not started in add mode.
        ClearEntryFields()

    End Sub

    ''' <summary>
    ''' Delete: two permission gates, then three byob checks on RecordIdLabel's id. Any result above
    ''' 0 blocks the delete with a message; only then is a Yes confirmation asked.
    ''' </summary>
    Private Sub SimpleButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        Query = "" + CStr(Val(RecordIdLabel.Text)) + ""
        If EU.byob(Query) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        Query = "" + CStr(Val(RecordIdLabel.Text))
        If EU.byob(Query) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        Query = "" + CStr(Val(RecordIdLabel.Text)) + ""
        If EU.byob(Query) > 0 Then
            MsgBox("", MsgBoxStyle.Information)
            Return
        End If
        ' ResetEntryFields reloads the grid so the deleted row disappears, and locks the panel.
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            DeleteCurrentRecord()
            ResetEntryFields()
        End If
    End Sub

    ''' <summary>
    ''' Cancel: discards the panel contents without saving anything.
    ''' </summary>
    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LockEntryFields()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseWindow()
    End Sub

    ''' <summary>
    ''' Single click shows the row and enables Edit, Delete and Cancel while disabling Save and Add,
    ''' so an unedited row cannot be saved straight from a click.
    ''' </summary>
    Private Sub GridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            SimpleButton4.Enabled = True
            SimpleButton7.Enabled = True
            SimpleButton6.Enabled = True
            SimpleButton1.Enabled = False
            SimpleButton5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Double click loads the row before the permission gates, so the panel shows the row even when
    ''' editing is refused.
    ''' </summary>
    Private Sub GridView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        If GridView1.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.HasAccess("") Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            If Not AppSettings.CanEdit("") Then
                MsgBox("", MsgBoxStyle.Information)
                Return
            End If
            EnterEditMode()
        End If
    End Sub

    ''' <summary>
    ''' KeyUp mirrors the click, so arrow-key navigation also loads the focused row.
    ''' </summary>
    Private Sub GridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If GridView1.GetSelectedRows.Length <> 0 Then
            LoadSelectedRow()
            SimpleButton4.Enabled = True
            SimpleButton7.Enabled = True
            SimpleButton6.Enabled = True
            SimpleButton1.Enabled = False
            SimpleButton5.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Enter moves on only when the code is non-blank, matching the first Save check.
    ''' </summary>
    Private Sub TextBox22_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) AndAlso Trim(TextBox22.Text) <> "" Then
            TextBox42.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Same rule for TextBox42, moving focus to ComboBox5.
    ''' </summary>
    Private Sub TextBox42_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) AndAlso Trim(TextBox42.Text) <> "" Then
            ComboBox5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared Enter handler for combos. CallByName reads properties by name at run time, and a
    ''' simulated Tab moves focus only when the first read is not -1 and the second is non-blank.
    ''' </summary>
    Private Sub Combo_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) AndAlso Not (CallByName(sender, "", CallType.Get) = -1 Or Trim(CallByName(sender, "", CallType.Get)) = "") Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter acts as Tab, moving to the next control in tab order.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Enter tabs onward when a property read is non-blank. A letter or digit (ASCII A-Z, a-z or
    ''' 0-9; And binds tighter than Or) then opens LookupForm modally.
    ''' </summary>
    Private Sub RegisterNumberBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) And CallByName(sender, "", CallType.Get) <> "" Then
            If Trim(CallByName(sender, "", CallType.Get)) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("{TAB}")
        End If
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            ' KeyPress fires before the character reaches Text, so typing 'C' after 'AB' sets
            ' LookupStartText to 'C' and bvyi to 'AB*'.
            AppSettings.LookupStartText = CStr(e.KeyChar)
            If sender.Equals(RegisterNumberBox) Then
                AppSettings.bvyi = sender.Text & "*"
                My.Forms.LookupForm.ShowDialog()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter tabs on and backspace (8) passes through; any other key that IsNumericKey rejects is
    ''' cancelled by setting KeyChar to ChrW(0).
    ''' </summary>
    Private Sub Number_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar <> Chr(8) Then
            If AppSettings.IsNumericKey(Asc(e.KeyChar)) = False Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Run-time setup on entering a combo: sets one property to True, and when one property reads
    ''' -1 while a nested property is above 0, sets the first property to 0.
    ''' </summary>
    Private Sub Combo_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
        CallByName(sender, "", CallType.Let, True)
        If CallByName(sender, "", CallType.Get) = -1 And CallByName(CallByName(sender, "", CallType.Get), "", CallType.Get) > 0 Then
            CallByName(sender, "", CallType.Let, 0)
        End If
    End Sub

    ''' <summary>
    ''' Numeric entry that allows one decimal point, tracked through the shared dot field.
    ''' </summary>
    Private Sub Decimal_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = Chr(Keys.Enter) Then
            If Trim(CallByName(sender, "", CallType.Get)) = "" Then
                CallByName(sender, "", CallType.Let, "")
            End If
            SendKeys.Send("{TAB}")
        End If
        If e.KeyChar = Chr(8) Then
            Exit Sub
        End If
        ' dot is cleared whenever this nested method call returns False, so the next '.' can be
        ' accepted again.
        If Not CallByName(CallByName(sender, "", CallType.Get), "", CallType.Method, "") Then
            dot = False
        End If
        ' The first '.' while dot is False is accepted and sets dot; later ones fall through to
        ' the IsNumericKey test.
        If e.KeyChar = "."c And Not dot Then
            dot = True
            Exit Sub
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
        If Not AppSettings.IsNumericKey(Asc(e.KeyChar)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' Each validation of ComboBox5 reads its text again to enable or disable TextBox50.
    ''' </summary>
    Private Sub ComboBox5_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If ComboBox5.Text = "" Then
            TextBox50.Enabled = True
        Else
            TextBox50.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' F1 opens LookupForm with the control's text plus '*'. F2 checks the value against the lookup
    ''' entries for the control's name.
    ''' </summary>
    Private Sub Lookup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.bvyi = sender.Text & "*"
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(CallByName(sender, "", CallType.Get)) = "" Then
                    MsgBox("field " & sender.Name, MsgBoxStyle.Information)
                    Return
                End If
                ' A missing value is logged through RunCommand with the control name and value
                ' before the message is shown.
                If Not AppSettings.LookupEntryExists(sender.Name, Trim(CallByName(sender, "", CallType.Get))) Then
                    RunCommand(sender.Name, Trim(CallByName(sender, "", CallType.Get)))
                    MsgBox(sender.Name & " belum ada!", MsgBoxStyle.Information)
                    Return
                End If
                MsgBox(sender.Name & " telah ada!", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Double click opens the same lookup as F1.
    ''' </summary>
    Private Sub Lookup_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs)
        AppSettings.bvyi = sender.Text & "*"
        My.Forms.LookupForm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a notice, then on Yes opens the file dialog, with FileName reset so no earlier choice
    ''' is prefilled. The import itself runs in OpenFileDialog1_FileOk once a file is confirmed.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MsgBox("option not yet available !", MsgBoxStyle.Information)
        If MsgBox("Move this data ?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            OpenFileDialog1.Filter = "csv files (*.csv)|*.csv|All files (*.*)|*.*"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Import: reads rows into dsImport, blanks DBNull text cells, sends each row to one of two
    ''' stored procedures according to column 0, then reports two counts.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim dsImport As DataSet = New DataSet
        dsImport.Clear()
        ' The chosen path goes through QuoteSql before it is placed in the statement text.
        EU.FillFromConnection("", dsImport, "SELECT * INTO OUTFILE " + QuoteSql(OpenFileDialog1.FileName) + " FIELDS TERMINATED BY '--' FROM TM0027")

        Dim deltiga As Integer = 0
        Dim deltiga2 As Integer = 0

        ' DBNull in String columns becomes text so the VarChar parameters receive strings; columns
        ' of other types keep DBNull.
        For baris = 0 To dsImport.Tables(0).Rows.Count - 1
            For kolom = 0 To dsImport.Tables(0).Columns.Count - 1
                If IsDBNull(dsImport.Tables(0).Rows(baris).Item(kolom)) AndAlso dsImport.Tables(0).Columns(kolom).DataType Is GetType(String) Then
                    dsImport.Tables(0).Rows(baris).Item(kolom) = ""
                End If
            Next
        Next

        For baris = 0 To dsImport.Tables(0).Rows.Count - 1
            ' Column 0 selects the path. A value of 0 goes to the first procedure and counts in
            ' deltiga; above 0 goes to the second, with x as the final parameter, and counts in
            ' deltiga2. Negative values are skipped and counted nowhere.
            Dim x = dsImport.Tables(0).Rows(baris).Item(0)
            If x = 0 Then
                EU.SetCommand("", CommandKind.StoredProcedure)
                ' Columns 1 to 35 map in order, skipping column 5.
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(1), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(2), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(3), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(4), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(6), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(7), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(8), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(9), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(10), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(11), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(12), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(13), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(14), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(15), ParamDirection.Input, True)
                ' Convert.ToString turns DBNull into empty text, so a null or blank date sends
                ' DBNull.
                If Convert.ToString(dsImport.Tables(0).Rows(baris).Item(16)) = "" Then
                    EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    EU.AddParameter("", SqlDataType.DateTime, dsImport.Tables(0).Rows(baris).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(dsImport.Tables(0).Rows(baris).Item(17)) = "" Then
                    EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    EU.AddParameter("", SqlDataType.DateTime, dsImport.Tables(0).Rows(baris).Item(17), ParamDirection.Input, True)
                End If
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(18), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(19), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(20), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(21), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(22), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(23), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(24), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(25), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(26), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(27), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(28), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(29), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(30), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(31), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(32), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(33), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(34), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(35), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, AppSettings.BranchNo, ParamDirection.Input, True)
                EU.ExecuteCommand()

                deltiga = deltiga + 1

            ElseIf x > 0 Then
                EU.SetCommand("", CommandKind.StoredProcedure)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(1), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(2), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(3), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(4), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(6), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(7), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(8), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(9), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(10), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(11), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(12), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(13), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(14), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(15), ParamDirection.Input, True)
                If Convert.ToString(dsImport.Tables(0).Rows(baris).Item(16)) = "" Then
                    EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    EU.AddParameter("", SqlDataType.DateTime, dsImport.Tables(0).Rows(baris).Item(16), ParamDirection.Input, True)
                End If
                If Convert.ToString(dsImport.Tables(0).Rows(baris).Item(17)) = "" Then
                    EU.AddParameter("", SqlDataType.DateTime, DBNull.Value, ParamDirection.Input, True)
                Else
                    EU.AddParameter("", SqlDataType.DateTime, dsImport.Tables(0).Rows(baris).Item(17), ParamDirection.Input, True)
                End If
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(18), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(19), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(20), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(21), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(22), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(23), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(24), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(25), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(26), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(27), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(28), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(29), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(30), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(31), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(32), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(33), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.VarChar, dsImport.Tables(0).Rows(baris).Item(34), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(35), ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, AppSettings.BranchNo, ParamDirection.Input, True)
                EU.AddParameter("", SqlDataType.Int, dsImport.Tables(0).Rows(baris).Item(0), ParamDirection.Input, True)
                EU.ExecuteCommand()

                deltiga2 = deltiga2 + 1

            End If
        Next

        ' Shows deltiga first and deltiga2 second.
        MsgBox("Berhasil Simpan : " + CStr(deltiga) + " Kagagalan Simpan : " + CStr(deltiga2), MsgBoxStyle.Information)
    End Sub

    ''' <summary>
    ''' Leaving RegisterNumberBox refreshes ComboBox9.
    ''' </summary>
    Private Sub RegisterNumberBox_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        UpdateProvinceFromCode()
    End Sub

    ''' <summary>
    ''' Every validation of TextBox52 asks before the web lookup, so leaving the field always
    ''' prompts.
    ''' </summary>
    Private Sub TextBox52_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        If MessageBox.Show("", "", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            LoadPersonFromWeb()
        End If
    End Sub

    ''' <summary>
    ''' Sets ServicePointManager.SecurityProtocol, which applies to the whole process, so later
    ''' requests anywhere in the app use these protocols. The URL includes TextBox52's text and the
    ''' body is read whole. GetResponse raises WebException on an error status, and this method does
    ''' not catch it.
    ''' </summary>
    Public Sub LoadPersonFromWeb()
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or CType(768, SecurityProtocolType) Or CType(3072, SecurityProtocolType)
        Dim result As String = String.Empty
        Dim response As HttpWebResponse = DirectCast(DirectCast(WebRequest.Create("" + TextBox52.Text + ""), HttpWebRequest).GetResponse(), HttpWebResponse)
        Using response
            Using stream As Stream = response.GetResponseStream()
                Using reader As StreamReader = New StreamReader(stream)
                    result = reader.ReadToEnd()
                End Using
            End Using
        End Using
        ' A blank body leaves the fields unchanged. Any non-blank body must be valid JSON
        ' containing the nested properties, or Parse or the indexers fail.
        If result.ToString().Trim() <> "" Then
            Dim person As JObject = JObject.Parse(result)
            TextBox42.Text = person("")("").ToString()
            TextBox7.Text = person("")("")("")("").ToString()
        End If
    End Sub

    ''' <summary>
    ''' Shared focus highlight through late-bound BackColor. ControlLib_LostFocus sets White
    ''' afterward rather than the control's earlier colour.
    ''' </summary>
    Private Sub ControlLib_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = System.Drawing.Color.Aquamarine
    End Sub

    Private Sub ControlLib_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        sender.BackColor = System.Drawing.Color.White
    End Sub

    ''' <summary>
    ''' Reloads the grid with the literal argument instead of DefaultFilter.
    ''' </summary>
    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LoadRecords("")
    End Sub

    ''' <summary>
    ''' F1 on the grid shows one cell of the focused row.
    ''' </summary>
    Private Sub GridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            MsgBox(GridView1.GetFocusedRowCellValue(""), MsgBoxStyle.OkOnly)
        End If
    End Sub
End Class
