' Maintains rows of Tra_Code_Parameters through a grid-and-details form. The grid shows up to 100
' records, and selecting a row copies its cells into the text boxes. Add or Edit then unlocks
' those boxes until Save, Delete or Cancel returns the form to its idle state. The shared editMode
' field links the steps: SetNewMode sets 1, SetEditMode sets 0 and every reset sets -1, so
' SaveButton_Click can choose insert or update and CloseRecordForm can decide whether to confirm.
' The selected record's key is carried in NoticeLabel's text, which the update, delete and photo
' code read back with Val.
Imports System.IO

Public Class RecordForm
    ''' <summary>
    ''' Holds the grid's rows; LoadRecords clears and refills it, and the grid binds to the default
    ''' view of its first table.
    ''' </summary>
    Dim recordData As New DataSet
    Dim lookupData As New DataSet
    Dim db As New DataAccess3
    ''' <summary>
    ''' Scratch text for the statements built by several methods; each builder overwrites it right
    ''' before use, so no value survives between calls.
    ''' </summary>
    Dim sqlText As String
    ''' <summary>
    ''' Form state: -1 means idle (nothing being entered), 1 means a new record is being entered and
    ''' 0 means an existing record is being edited; Save, Close and the duplicate check all branch
    ''' on it.
    ''' </summary>
    Dim editMode As Integer = -1
    ''' <summary>
    ''' Receives the scalar returned by the duplicate query in IsDuplicateCode so it can be compared
    ''' with the typed code.
    ''' </summary>
    Dim existingCode As String
    ''' <summary>
    ''' Set by SetEditMode to the trimmed code as it stood when editing began.
    ''' </summary>
    Dim originalCode As String
    Dim isChanged As Boolean = False
    Dim filterText As String = ""

#Region "Methodds"
    ''' <summary>
    ''' Applies fixed column settings after every reload: it hides a block of columns, centers one
    ''' column's cell text and renames four captions. Each column is looked up by name, so a name
    ''' the result set lacks makes the indexer fail.
    ''' </summary>
    Public Sub ConfigureGridColumns()
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        RecordGridView.Columns("").Caption = ""
        RecordGridView.Columns("").Caption = ""
        RecordGridView.Columns("").Caption = ""
        RecordGridView.Columns("").Caption = ""
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
        RecordGridView.Columns("").Visible = False
    End Sub

    ''' <summary>
    ''' Reloads the grid from scratch and must run before any column tweak, because the columns are
    ''' generated from the query result.
    ''' </summary>
    Public Sub LoadRecords()
        ' DataSet.Clear removes the rows of every table, so repeated reloads replace the grid
        ' contents instead of adding rows.
        recordData.Clear()
        ' TOP 100 with ORDER BY Code DESC keeps only the 100 highest codes; older records fall
        ' outside the grid once the table grows past that.
        sqlText = "SELECT TOP 100 * FROM Tra_Code_Parameters ORDER BY Code DESC"
        db.FillDataSet(sqlText, recordData)
        ' Binding to Tables(0) assumes the fill call left at least one table in recordData.
        RecordGrid.DataSource = recordData.Tables(0).DefaultView
        ' With auto width off, the widths chosen by BestFitColumns are kept and the grid scrolls
        ' sideways instead of squeezing columns to fit.
        RecordGridView.OptionsView.ColumnAutoWidth = False
        RecordGridView.BestFitColumns()
        ' One column shows a Count summary in the footer, giving the number of loaded rows (at
        ' most 100).
        RecordGridView.Columns("").SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
        RecordGridView.Columns("").SummaryItem.DisplayFormat = ""
        ' Column setup runs after best-fit and before the saved layout, so the stored layout is
        ' applied last.
        ConfigureGridColumns()
        AppSettings.ApplyGridLayout(RecordGridView, "")
    End Sub

    ''' <summary>
    ''' Sends the trimmed contents of every detail box, plus the company id, to the insert procedure
    ''' as input parameters. The parameter order must match the procedure's list; note that it
    ''' differs from ExecuteUpdateRecord.
    ''' </summary>
    Public Sub ExecuteInsertRecord()
        db.PrepareCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        ' Every text value is passed through Trim, so leading or trailing spaces typed by the user
        ' never reach the database.
        db.AddParameter("", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(FullNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ShortNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ProvinceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(GeneratedNoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(MobileBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SerialNoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(DistrictBox.Text), ParamDirection.Input, True)
        ' Fixed literal values fill the parameter slots that have no box on this form.
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondaryRefBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NationalIdBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerAddressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerPhoneBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerFaxBox.Text), ParamDirection.Input, True)
        ' The five remark fields go as nvarchar, so Unicode text in them is kept; the other text
        ' fields are sent as varchar.
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark1Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark2Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark3Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark4Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark5Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AddressLineBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LoginNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LoginPasswordBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerEmailBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerWebBox.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Executes a statement built from a table name, a value and the company id. Only value has
    ''' each single quote doubled (O'Neil becomes O''Neil) so it can sit inside a quoted literal;
    ''' tableName is placed as given.
    ''' </summary>
    Public Sub WriteAuditEntry(ByVal tableName As String, ByVal value As String)
        sqlText = "" & tableName & "" & Replace(value, "'", "''") & "" & CStr(AppSettings.CompanyId) & ""
        db.ExecuteSql(sqlText)
    End Sub

    ''' <summary>
    ''' Mirrors ExecuteInsertRecord but sends the four owner fields after the remark block instead
    ''' of before it, and appends the record key from NoticeLabel as a final int. Each list must
    ''' stay in step with its own procedure.
    ''' </summary>
    Public Sub ExecuteUpdateRecord()
        db.PrepareCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.int, AppSettings.CompanyId, ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(CodeBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(FullNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ShortNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(TitleBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ProvinceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(GeneratedNoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(MobileBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(CityBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(PhoneBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SerialNoBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(EmailBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(DistrictBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(SecondaryRefBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(NationalIdBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark1Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark2Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark3Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark4Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, Trim(Remark5Box.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.nvarchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerAddressBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerPhoneBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerFaxBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(PhotoPathBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(AddressLineBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(ReferenceBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LoginNameBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(LoginPasswordBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerEmailBox.Text), ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.varchar, Trim(OwnerWebBox.Text), ParamDirection.Input, True)
        ' Val reads the leading number of the label, so the key sent is numeric even if the label
        ' holds trailing text.
        db.AddParameter("", SqlDataType.int, Val(NoticeLabel.Text), ParamDirection.Input, True)
        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' Removes the selected record by appending its numeric key to a fixed statement.
    ''' CStr(Val(...)) means only digits reach the SQL: a label of 12abc gives 12, and text with no
    ''' leading number gives 0.
    ''' </summary>
    Public Sub ExecuteDeleteRecord()
        sqlText = "" & CStr(Val(NoticeLabel.Text))
        db.ExecuteSql(sqlText)
    End Sub

    ''' <summary>
    ''' Idle state with fresh data: it reloads the grid, leaves only Add, Cancel and Close usable
    ''' and locks the detail boxes. It does not change editMode.
    ''' </summary>
    Public Sub SetViewMode()
        LoadRecords()
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        RecordGrid.Enabled = True
        DetailsGroup.Enabled = False
    End Sub

    ''' <summary>
    ''' Enters new-record entry: it unlocks the boxes, locks the grid so the selection cannot change
    ''' mid-entry, and leaves Save as the only way forward besides Cancel and Close.
    ''' </summary>
    Public Sub SetNewMode()
        DetailsGroup.Enabled = True
        RecordGrid.Enabled = False
        AddButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        ' The preparation hook runs before GeneratedNoBox is filled, so the generated number is
        ' written last and is not overwritten by it.
        PrepareNewRecord()
        CodeBox.Focus()
        GeneratedNoBox.Text = AppSettings.GeneratedNumber
        ' Setting 1 makes Save insert and makes IsDuplicateCode use the new-record query.
        editMode = 1
    End Sub

    ''' <summary>
    ''' Unlike SetNewMode, this keeps the box contents, which the grid Click, KeyUp or DoubleClick
    ''' handler loaded from the selected row before Edit could be used.
    ''' </summary>
    Public Sub SetEditMode()
        DetailsGroup.Enabled = True
        RecordGrid.Enabled = False
        AddButton.Enabled = False
        EditButton.Enabled = False
        SaveButton.Enabled = True
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        editMode = 0
        originalCode = Trim(CodeBox.Text)
        CodeBox.Focus()
    End Sub

    ''' <summary>
    ''' Runs after a successful save: it reloads the grid so the change shows, returns the buttons
    ''' to idle, empties every detail box and the photo, and sets editMode to -1 so Close no longer
    ''' asks for confirmation.
    ''' </summary>
    Public Sub ResetAfterSave()
        LoadRecords()
        DetailsGroup.Enabled = False
        RecordGrid.Enabled = True
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        AddButton.Focus()
        CodeBox.Clear()
        FullNameBox.Clear()
        Remark1Box.Clear()
        Remark2Box.Clear()
        Remark3Box.Clear()
        Remark4Box.Clear()
        Remark5Box.Clear()
        ShortNameBox.Clear()
        TitleBox.Clear()
        ProvinceBox.Clear()
        MobileBox.Clear()
        GeneratedNoBox.Clear()
        NationalIdBox.Clear()
        DistrictBox.Clear()
        CityBox.Clear()
        EmailBox.Clear()
        PhoneBox.Clear()
        SerialNoBox.Clear()
        AddressLineBox.Clear()
        ReferenceBox.Clear()
        SecondaryRefBox.Clear()
        OwnerNameBox.Clear()
        OwnerAddressBox.Clear()
        OwnerFaxBox.Clear()
        OwnerPhoneBox.Clear()
        PhotoPathBox.Clear()
        LoginNameBox.Clear()
        LoginPasswordBox.Clear()
        OwnerEmailBox.Clear()
        OwnerWebBox.Clear()
        PhotoBox.Image = Nothing
        editMode = -1
    End Sub

    ''' <summary>
    ''' Same end state as ResetAfterSave, reached after a delete; the grid is reloaded so the
    ''' removed row disappears.
    ''' </summary>
    Public Sub ResetAfterDelete()
        LoadRecords()
        DetailsGroup.Enabled = False
        RecordGrid.Enabled = True
        AddButton.Enabled = True
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = True
        CloseButton.Enabled = True
        AddButton.Focus()
        CodeBox.Clear()
        FullNameBox.Clear()
        SecondaryRefBox.Clear()
        Remark1Box.Clear()
        Remark2Box.Clear()
        Remark3Box.Clear()
        Remark4Box.Clear()
        Remark5Box.Clear()
        ShortNameBox.Clear()
        TitleBox.Clear()
        ProvinceBox.Clear()
        MobileBox.Clear()
        EmailBox.Clear()
        GeneratedNoBox.Clear()
        NationalIdBox.Clear()
        DistrictBox.Clear()
        CityBox.Clear()
        PhoneBox.Clear()
        SerialNoBox.Clear()
        AddressLineBox.Clear()
        ReferenceBox.Clear()
        OwnerNameBox.Clear()
        OwnerAddressBox.Clear()
        OwnerFaxBox.Clear()
        OwnerPhoneBox.Clear()
        PhotoPathBox.Clear()
        LoginNameBox.Clear()
        LoginPasswordBox.Clear()
        OwnerEmailBox.Clear()
        OwnerWebBox.Clear()
        PhotoBox.Image = Nothing
        editMode = -1
    End Sub

    ''' <summary>
    ''' Cancels without touching the database: there is no reload, so the grid keeps its current
    ''' rows. Cancel is disabled here as well, unlike both reset methods, which leave it enabled.
    ''' </summary>
    Public Sub ClearInputs()
        DetailsGroup.Enabled = False
        RecordGrid.Enabled = True
        AddButton.Enabled = True
        AddButton.Focus()
        EditButton.Enabled = False
        SaveButton.Enabled = False
        DeleteButton.Enabled = False
        CancelButton.Enabled = False
        CloseButton.Enabled = True
        editMode = -1
        CodeBox.Clear()
        FullNameBox.Clear()
        ReferenceBox.Clear()
        AddressLineBox.Clear()
        SecondaryRefBox.Clear()
        Remark1Box.Clear()
        Remark2Box.Clear()
        Remark3Box.Clear()
        Remark4Box.Clear()
        Remark5Box.Clear()
        ShortNameBox.Clear()
        TitleBox.Clear()
        ProvinceBox.Clear()
        MobileBox.Clear()
        EmailBox.Clear()
        GeneratedNoBox.Clear()
        NationalIdBox.Clear()
        DistrictBox.Clear()
        CityBox.Clear()
        PhoneBox.Clear()
        SerialNoBox.Clear()
        OwnerNameBox.Clear()
        OwnerAddressBox.Clear()
        OwnerFaxBox.Clear()
        OwnerPhoneBox.Clear()
        PhotoPathBox.Clear()
        LoginNameBox.Clear()
        LoginPasswordBox.Clear()
        OwnerEmailBox.Clear()
        OwnerWebBox.Clear()
        PhotoBox.Image = Nothing
    End Sub

    ''' <summary>
    ''' Closes at once when idle (editMode -1); otherwise the user must answer Yes before unsaved
    ''' input is dropped. A No answer keeps the form open.
    ''' </summary>
    Public Sub CloseRecordForm()
        If editMode = -1 Then
            Me.Close()
        ElseIf MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Me.Close()
        End If
        ' Cleared on either path, so the next opening of the form starts in view mode unless a
        ' caller sets the flag again.
        AppSettings.OpenInNewMode = False
    End Sub

    ''' <summary>
    ''' Copies the focused grid row into the detail boxes and its key into NoticeLabel, which later
    ''' update, delete and photo calls read.
    ''' </summary>
    Public Sub LoadSelectedRowIntoFields()
        ' Negative row handles (no row, group rows) are skipped, so the boxes keep their previous
        ' contents.
        If RecordGridView.FocusedRowHandle >= 0 Then
            ' Convert.ToString turns database nulls into empty text instead of throwing, so sparse
            ' rows still load.
            NoticeLabel.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            CodeBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            FullNameBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            ShortNameBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            TitleBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue("Əlaqə"))
            ProvinceBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            MobileBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            GeneratedNoBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            CityBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            NationalIdBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            DistrictBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            PhoneBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            SerialNoBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            EmailBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            SecondaryRefBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            Remark1Box.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            Remark2Box.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            Remark3Box.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            Remark4Box.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            Remark5Box.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerNameBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerAddressBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerPhoneBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerFaxBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            PhotoPathBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            LoginNameBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            LoginPasswordBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerEmailBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
            OwnerWebBox.Text = Convert.ToString(RecordGridView.GetFocusedRowCellValue(""))
        End If
    End Sub

    Public Sub PrepareNewRecord()
    End Sub

    ''' <summary>
    ''' Returns True when the typed code already exists for the company. The new-record query uses
    ''' company and code; the edit query also includes the current record key. Save rejects a blank
    ''' code before calling this, so a blank scalar result never counts as a match.
    ''' </summary>
    Public Function IsDuplicateCode() As Boolean
        ' When the duplicate-check setting equals this literal, the check is skipped and any code
        ' is accepted.
        If AppSettings.DuplicateCheckMode = "" Then
            Return False
        End If
        If editMode = 1 Then
            ' Example: typing ABC in new mode returns True only if the scalar comes back as ABC
            ' exactly, because the comparison is against the trimmed typed text.
            existingCode = CStr(db.ExecuteScalar("" & CStr(AppSettings.CompanyId) & "" & Replace(Trim(CodeBox.Text), "'", "''") & ""))
            If Trim(CodeBox.Text) = existingCode Then
                Return True
            End If
            Return False
        End If
        existingCode = CStr(db.ExecuteScalar("" & CStr(AppSettings.CompanyId) & "" & CStr(Val(NoticeLabel.Text)) & "" & Replace(Trim(CodeBox.Text), "'", "''") & ""))
        If Trim(CodeBox.Text) = existingCode Then
            Return True
        End If
        Return False
    End Function
#End Region

    ''' <summary>
    ''' With OpenInNewMode set, SetViewMode runs first so the grid is loaded before the form
    ''' switches straight into new-record entry.
    ''' </summary>
    Private Sub RecordForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If AppSettings.OpenInNewMode Then
            SetViewMode()
            SetNewMode()
        Else
            SetViewMode()
        End If
        ' Province text is forced to upper case while typing, so it is stored in one case.
        ProvinceBox.CharacterCasing = CharacterCasing.Upper
    End Sub

    Private Sub AddButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddButton.Click
        ' Permission gate: without the add right the user sees a message and the form stays in its
        ' current state.
        If Not AppSettings.CanAdd("TP71A") Then
            MsgBox("1-ci səviyyələr (A planı) üzrə əməliyyat açmaq üçün icazəniz yoxdur!", MsgBoxStyle.Information)
            Exit Sub
        End If
        SetNewMode()
    End Sub

    Private Sub EditButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditButton.Click
        ' Edit has its own permission code, separate from add.
        If Not AppSettings.CanEdit("TP71B") Then
            MsgBox("1-ci səviyyələr (B planı) üzrə əməliyyat açmaq üçün icazəniz yoxdur!", MsgBoxStyle.Information)
            Exit Sub
        End If
        SetEditMode()
    End Sub

    ''' <summary>
    ''' Validates in a fixed order: blank code, blank full name, duplicate code, then the login
    ''' pair. The first failure shows a message, focuses the field and stops, so nothing is written
    ''' until every check passes.
    ''' </summary>
    Private Sub SaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        If Trim(CodeBox.Text) = "" Then MsgBox("Daxil etdiyiniz əlaqə kodunu qeyd olunmayıb!", MsgBoxStyle.Information) : CodeBox.Focus() : Exit Sub
        If Trim(FullNameBox.Text) = "" Then MsgBox("Daxil etdiyiniz əlaqə adı qeyd olunmayıb!", MsgBoxStyle.Information) : FullNameBox.Focus() : Exit Sub

        If IsDuplicateCode() Then MsgBox("Bu məlumatlar artıq daxil edilib!", MsgBoxStyle.Critical) : CodeBox.Focus() : Exit Sub
        ' Login name and password must be both filled or both empty: a name with a blank password
        ' gives True Xor False, so the save is refused. These two boxes are not trimmed here, so a
        ' space counts as filled.
        If LoginNameBox.Text = "" Xor LoginPasswordBox.Text = "" Then MsgBox("", MsgBoxStyle.Critical) : LoginNameBox.Focus() : Exit Sub

        ' editMode 1 inserts; 0 (edit) updates the record whose key sits in NoticeLabel.
        If editMode = 1 Then
            ExecuteInsertRecord()
        Else
            ExecuteUpdateRecord()
        End If

        ResetAfterSave()
    End Sub

    ''' <summary>
    ''' Deletion needs both the delete permission and a Yes answer; only then is the record removed
    ''' and the form reset.
    ''' </summary>
    Private Sub DeleteButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click
        If Not AppSettings.CanDelete("") Then
            MsgBox("", MsgBoxStyle.Information)
            Exit Sub
        End If
        If MsgBox("", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ExecuteDeleteRecord()
            ResetAfterDelete()
        End If
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ClearInputs()
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        CloseRecordForm()
    End Sub

    ''' <summary>
    ''' A mouse click on a selected row loads it and switches the buttons to record actions: Edit,
    ''' Delete and Cancel are enabled, while Add and Save are disabled.
    ''' </summary>
    Private Sub RecordGridView_Click(sender As Object, e As EventArgs) Handles RecordGridView.Click
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' A double-click loads the row first, then checks two permissions before entering edit mode.
    ''' The fields stay filled even when a check fails.
    ''' </summary>
    Private Sub RecordGridView_DoubleClick(sender As Object, e As EventArgs) Handles RecordGridView.DoubleClick
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()

            ' Users whose current role index is not 0 also need the access right; role index 0
            ' passes this check.
            If My.Forms.SessionInfo.CurrentRole.SelectedIndex <> 0 And Not AppSettings.CanAccess("DC0007") Then
                MsgBox("Düzəliş et əməliyyatınıza icazə verilmemişdir!", MsgBoxStyle.Information)
                Exit Sub
            End If

            If Not AppSettings.CanEdit("DC0007") Then
                MsgBox("Heç biri seçilməyib!", MsgBoxStyle.Information)
                Exit Sub
            End If

            SetEditMode()
        End If
    End Sub

    ''' <summary>
    ''' Same as the click handler, so moving through rows with the keyboard keeps the detail boxes
    ''' in step with the selection.
    ''' </summary>
    Private Sub RecordGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles RecordGridView.KeyUp
        If RecordGridView.GetSelectedRows().Length <> 0 Then
            LoadSelectedRowIntoFields()
            CancelButton.Enabled = True
            EditButton.Enabled = True
            DeleteButton.Enabled = True
            SaveButton.Enabled = False
            AddButton.Enabled = False
        End If
    End Sub

#Region "Instantation"
    ''' <summary>
    ''' Enter moves on from the code box only once it holds non-blank text, so a required field
    ''' cannot be skipped with Enter.
    ''' </summary>
    Private Sub CodeBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CodeBox.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso Trim(CodeBox.Text) <> "" Then
            FullNameBox.Focus()
        End If
    End Sub

    Private Sub FullNameBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles FullNameBox.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso Trim(FullNameBox.Text) <> "" Then
            ShortNameBox.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter in these boxes sends a Tab keystroke, moving focus to the next control in tab order.
    ''' </summary>
    Private Sub InputBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles EmailBox.KeyPress, PhoneBox.KeyPress, MobileBox.KeyPress, CityBox.KeyPress,
        ProvinceBox.KeyPress, TitleBox.KeyPress, ShortNameBox.KeyPress, SerialNoBox.KeyPress, DistrictBox.KeyPress, NationalIdBox.KeyPress, OwnerWebBox.KeyPress,
        OwnerEmailBox.KeyPress, LoginPasswordBox.KeyPress, LoginNameBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Besides Enter-to-Tab, typing an ASCII letter or digit opens the lookup dialog with that
    ''' character as the search text. For example, 7 (code 55) opens it while a hyphen (45) does
    ''' not.
    ''' </summary>
    Private Sub LookupBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles GeneratedNoBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{tab}")
        End If
        ' And binds tighter than Or, so this reads as A-Z or a-z or 0-9.
        If Asc(e.KeyChar) >= 65 And Asc(e.KeyChar) <= 90 Or Asc(e.KeyChar) >= 97 And Asc(e.KeyChar) <= 122 Or Asc(e.KeyChar) >= 48 And Asc(e.KeyChar) <= 57 Then
            AppSettings.SearchText = CStr(e.KeyChar)
            ' sender is typed Object, so .Tag is resolved at run time; the box's Tag selects which
            ' lookup query runs.
            AppSettings.LookupQuery = CStr("" & sender.Tag & "")
            My.Forms.LookupForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Has no Handles clause; its EventHandler signature lets it be attached with AddHandler to
    ''' reload the grid.
    ''' </summary>
    Private Sub RefreshRecords(sender As Object, e As EventArgs)
        LoadRecords()
    End Sub
#End Region

    ''' <summary>
    ''' F1 opens the lookup dialog for the box's Tag. F2 checks the typed value: blank text only
    ''' shows a message, an unknown value is written through WriteAuditEntry with the Tag as table
    ''' name, and a known value only shows a message.
    ''' </summary>
    Private Sub LookupBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CityBox.KeyDown, GeneratedNoBox.KeyDown, ProvinceBox.KeyDown
        Select Case e.KeyCode
            Case Keys.F1
                AppSettings.LookupQuery = CStr("" & sender.Tag & "")
                My.Forms.LookupForm.ShowDialog()
            Case Keys.F2
                If Trim(sender.Text) = "" Then
                    MsgBox("" & sender.Tag, MsgBoxStyle.Information)
                    Exit Sub
                End If
                If Not AppSettings.LookupValueExists(sender.Tag, Trim(sender.Text)) Then
                    WriteAuditEntry(sender.Tag, Trim(sender.Text))
                    MsgBox(sender.Tag & "", MsgBoxStyle.Information)
                    Exit Sub
                End If
                MsgBox(sender.Tag & "", MsgBoxStyle.Information)
        End Select
    End Sub

    ''' <summary>
    ''' Double-clicking a lookup box opens the same dialog as F1.
    ''' </summary>
    Private Sub LookupBox_DoubleClick(sender As Object, e As EventArgs) Handles CityBox.DoubleClick, GeneratedNoBox.DoubleClick, ProvinceBox.DoubleClick
        AppSettings.LookupQuery = CStr("" & sender.Tag & "")
        My.Forms.LookupForm.ShowDialog()
    End Sub

#Region "Ka_mage"
    ''' <summary>
    ''' The path returned by the picker is shown and also assigned to ImageLocation, which makes the
    ''' picture box load the image from that path.
    ''' </summary>
    Private Sub PhotoPathBox_DoubleClick(sender As Object, e As EventArgs) Handles PhotoPathBox.DoubleClick
        PhotoPathBox.Text = AppSettings.BrowseImage(Me)
        PhotoBox.ImageLocation = PhotoPathBox.Text
    End Sub

    Private Sub PhotoPathBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles PhotoPathBox.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SendKeys.Send("{tab}")
        End If
    End Sub

    ''' <summary>
    ''' Delete asks for confirmation, then clears the picture and path and sets the photo column to
    ''' Null for the numeric key, and finally returns the form to idle. F1 picks a new image the
    ''' same way as a double-click.
    ''' </summary>
    Private Sub PhotoPathBox_KeyDown(sender As Object, e As KeyEventArgs) Handles PhotoPathBox.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                If MsgBox("Surəti silmək istəyirsiniz?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    PhotoBox.Image = Nothing
                    PhotoPathBox.Clear()

                    sqlText = "UPDATE Tra_Code_Parameters SET photo=Null WHERE Code=" & CStr(Val(NoticeLabel.Text)) & " "
                    db.ExecuteSql(sqlText)

                    ClearInputs()
                End If
            Case Keys.F1
                PhotoPathBox.Text = AppSettings.BrowseImage(Me)
                PhotoBox.ImageLocation = PhotoPathBox.Text
        End Select
    End Sub

    ''' <summary>
    ''' Passes the image for record id to a stored procedure as JPEG bytes, or a database null when
    ''' no picture is shown. The fingerprint and signature parameters are always null.
    ''' </summary>
    Public Sub SavePhoto(ByVal id As Integer)
        db.PrepareCommand("", CommandKind.StoredProcedure)
        db.AddParameter("", SqlDataType.varchar, "", ParamDirection.Input, True)
        db.AddParameter("", SqlDataType.int, id, ParamDirection.Input, True)

        If IsNothing(PhotoBox.Image) Then
            db.AddParameter("photo", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)
        Else
            Dim pic As MemoryStream = New MemoryStream()
            ' The bytes are re-read from the file at PhotoPathBox, not taken from the picture box,
            ' so that path must still point to a readable image or the Bitmap constructor throws.
            Dim photoImage As New Bitmap(Trim(PhotoPathBox.Text))
            photoImage.Save(pic, System.Drawing.Imaging.ImageFormat.Jpeg)
            ' The bitmap is disposed right after encoding, releasing the image file before the
            ' database call.
            photoImage.Dispose()
            Dim photo As Byte() = pic.ToArray()
            pic.Close()
            db.AddParameter("photo", SqlDataType.img, photo, ParamDirection.Input, True)
        End If

        db.AddParameter("fingerprint", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)

        db.AddParameter("img_signature", SqlDataType.img, DBNull.Value, ParamDirection.Input, True)

        db.ExecuteCommand()
    End Sub

    ''' <summary>
    ''' With a non-blank path, it runs three steps for the same key in order: a statement keyed by
    ''' the numeric record id, SavePhoto for that id, then a statement holding the path with its
    ''' quotes doubled. The last statement uses the raw label text rather than its Val.
    ''' </summary>
    Private Sub SavePhotoButton_Click(sender As Object, e As EventArgs) Handles SavePhotoButton.Click
        If Trim(PhotoPathBox.Text).Length > 0 Then
            sqlText = "" & CStr(Val(NoticeLabel.Text)) & ""
            db.ExecuteSql(sqlText)

            SavePhoto(CInt(Val(NoticeLabel.Text)))

            db.ExecuteSql("" & Replace(PhotoPathBox.Text, "'", "''") & "" & NoticeLabel.Text)

            MsgBox("Şəkil yükləndi", MsgBoxStyle.Information)
        Else
            MsgBox("Not added", MsgBoxStyle.Information)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Exports the current grid view, with its visible columns and layout, through the shared
    ''' export helper.
    ''' </summary>
    Private Sub ExportMenuItem_Click(sender As Object, e As EventArgs) Handles ExportMenuItem.Click
        AppSettings.ExportGrid(RecordGridView, "", Me)
    End Sub

End Class
