' Hosts the application's MDI workspace. Loading hides this form and shows StartupForm;
' StartSession then builds the session state in AppSettings, checks menu items from ta_Report
' rows, fills both combo boxes, sets the period dates, tests the expiry date and decides which
' buttons show. Most menu items and buttons open one child form through its My.Forms default
' instance, with this form as MdiParent, many behind a role test and a get_Cursor code.
' StampLastAccess fills AppSettings.PeriodData, which is then read by the row matching
' _primaryCombo's index. Closing asks for confirmation, runs PrepareProcedure and ends the
' process.
Imports System.ComponentModel

Public Class MainForm3

    Dim sp As New DataAccess3
    ''' <summary>
    ''' Holds the SQL or command text of the most recent call built in this form. FillComboBox,
    ''' BuildMenuItems, LoadVersionInfo and the backup handler each overwrite it, so its value means
    ''' something only right after it is assigned.
    ''' </summary>
    Dim _StrCn As String
    ''' <summary>
    ''' Selected index of _primaryCombo, captured when either combo gains focus. The change handler
    ''' writes it back when child forms are open, which undoes the user's pick.
    ''' </summary>
    Dim idx As Integer
    ''' <summary>
    ''' Same as idx, but for _secondaryCombo. Both are captured together in the Enter handler, so a
    ''' refused change to one combo also restores the other.
    ''' </summary>
    Dim idxt As Integer
    ''' <summary>
    ''' Toggle flag for _contentPanel, used only by the toggle menu handler. It starts False, so the
    ''' first click shows the panel. The tab page handlers change the panel's Visible directly and
    ''' do not update this flag.
    ''' </summary>
    Dim dataSourceChanged As Boolean = False

    ''' <summary>
    ''' Runs from Forms_FormClosing on a confirmed exit, before End. The command is set up first,
    ''' then two input parameters carrying the server date-time and the current user id, and only
    ''' then is it executed. Keep any new parameter between BW_Cmd and BW_Exec.
    ''' </summary>
    Public Sub PrepareProcedure()
        '
        sp.BW_Cmd("", CommandKind.StoredProcedure)
        '
        sp.BW_Para("@PC_item", SqlDataType.DateTime, AppSettings.ServerDateTime(), ParamDirection.Input, True)
        sp.BW_Para("@PC_desc", SqlDataType.int, AppSettings.UserId, ParamDirection.Input, True)
        '
        sp.BW_Exec()
        '
    End Sub

    ' Basic *************************************************** CHANGE VALUE/ID MEMBER
    ' 1. QUERY SQL INTO DATASET
    ' 2. SET DATASOURCE, VALUEMEMBER & DISPLAYMEMBER
    Public Sub FillComboBox(ByVal cmb As ComboBox, ByVal strSql As String)
        'step 1
        Dim ds As DataSet = New DataSet
        ' ds is a fresh local DataSet on each call, so one combo's rows never mix with another's.
        ds.Clear()
        _StrCn = strSql
        ' The next lines read Tables(0) and its first two columns. strSql must therefore return a
        ' result set with at least two columns, or the indexing throws before the combo is bound.
        sp.BW_Qry(_StrCn, ds)
        'step 2
        cmb.DataSource = ds.Tables(0).DefaultView
        ' Column 0 becomes the value and column 1 the shown text; a query returning columns code
        ' and name gives ValueMember "code" and DisplayMember "name". Zero rows still bind, but a
        ' caller that then sets SelectedIndex = 0 throws ArgumentOutOfRangeException.
        cmb.ValueMember = ds.Tables(0).Columns(0).ToString()
        cmb.DisplayMember = ds.Tables(0).Columns(1).ToString()
        ' Disposal comes only after binding. The combo already holds the table's DefaultView that
        ' was assigned above.
        ds.Dispose()
    End Sub

    ' Checkable Menu Items *************************************************** MENU NAME
    ' 1. QUERY SQL INTO DATASET
    ' 2. LOOP DATASET ROW
    ' 3. CHECK ITEM (MENU NAME)
    Public Sub BuildMenuItems(ByVal c As String, ByVal bC As ToolStripMenuItem)
        ' b turns True once any row for this menu is visible. It starts False, so a menu group
        ' with no rows, or with only hidden rows, ends with bC.Visible = False after the loop.
        Dim b As Boolean
        b = False
        'step 1
        AppSettings.ReportData.Clear()
        ' Rows are picked by the company id and by c. Replace doubles each single quote in c so
        ' the value stays inside the quoted literal; for example, a'b becomes a''b.
        _StrCn = "SELECT * from ta_Report where rp_colectorid = '" & AppSettings.CompanyId & "'and rp_type = '" & Replace(c, "'", "''") & "' "
        sp.BW_Qry(_StrCn, AppSettings.ReportData)
        'step 2
        For ir As Integer = 0 To AppSettings.ReportData.Tables(0).Rows.Count - 1
            Dim dRow As DataRow
            ' Each row names one drop-down item in rp_ctrl. The string indexer of
            ' ToolStripItemCollection returns Nothing when no item has that name, so a row whose
            ' rp_ctrl matches no item makes the member access below throw.
            dRow = AppSettings.ReportData.Tables(0).Rows(ir)
            ' Visible rows check their item and all other rows uncheck it explicitly. A repeat
            ' call, such as Ctrl+F5, therefore also clears checks that an earlier call had set.
            If dRow("rp_visible") = True Then
                'step 3
                bC.DropDownItems.Item(dRow("rp_ctrl")).Checked = True
                b = True
                ' When the two quantity columns differ, the item's caption is replaced by
                ' rp_qty_used; rp_Qty 5 with rp_qty_used 3 gives the caption "3". When they are
                ' equal, the caption is left as it was, including any number written by an earlier
                ' call.
                If Not dRow("rp_Qty") = dRow("rp_qty_used") Then
                    bC.DropDownItems.Item(dRow("rp_ctrl")).Text = dRow("rp_qty_used")
                End If
            Else
                bC.DropDownItems.Item(dRow("rp_ctrl")).Checked = False
            End If 'rp_visible
        Next
        '
        ' Show/Hide Menu sub-group
        bC.Visible = b
    End Sub

    ' Set Background & Layout
    Public Sub ApplyBackgroundImage()
        ' Any failure here, such as a missing or unreadable image file, is swallowed. The
        ' assignment happens only after FromFile succeeds, so on failure the previous image and
        ' layout stay in place.
        Try
            ' The old image is kept so it can be disposed only after the form has switched to the
            ' new one. Disposing it first would leave the form holding a disposed image during the
            ' switch.
            Dim oldImage As Image = Me.BackgroundImage
            ' The file path comes from BR_Text. Image.FromFile keeps the file open until the image
            ' is disposed, so disposing the replaced image on the next line also releases its
            ' file.
            Me.BackgroundImage = Image.FromFile(CStr(sp.BR_Text("")))
            If oldImage IsNot Nothing Then oldImage.Dispose()
            ' PC_val selects one of five layouts. Any other value leaves BackgroundImageLayout
            ' unchanged, so a new image can appear with the previous layout.
            Select Case AppSettings.PC_val
                Case "None"
                    Me.BackgroundImageLayout = ImageLayout.None
                Case "Center"
                    Me.BackgroundImageLayout = ImageLayout.Center
                Case "Stretch"
                    Me.BackgroundImageLayout = ImageLayout.Stretch
                Case "Tile"
                    Me.BackgroundImageLayout = ImageLayout.Tile
                Case "Zoom"
                    Me.BackgroundImageLayout = ImageLayout.Zoom
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Public Sub StampLastAccess()
        ' PeriodData is cleared and refilled from a query that embeds the current time through
        ' Format(Now, ...). StartSession and the combo change handler read its rows by
        ' _primaryCombo's index, so this must run before them.
        AppSettings.PeriodData.Clear()
        sp.BW_Qry("" & Format(Now, "") & "", AppSettings.PeriodData)
    End Sub

    ''' <summary>
    ''' Shows or hides each shortcut button by its own get_Cursor code, JEDA-001 to JEDA-012 in
    ''' order. Several click handlers test the same code that decides a button's visibility;
    ''' btnLeftTab3 and SearchItem11 both use JEDA-001. Within this form it is called only at the
    ''' end of StartSession, so Ctrl+F5 does not refresh it.
    ''' </summary>
    Sub RefreshButtonVisibility()
        btnLeftTab3.Visible = AppSettings.get_Cursor("JEDA-001")
        btnLeftTab4.Visible = AppSettings.get_Cursor("JEDA-002")
        btnLeftTab5.Visible = AppSettings.get_Cursor("JEDA-003")
        btnResit.Visible = AppSettings.get_Cursor("JEDA-004")
        btnResitTakResmi.Visible = AppSettings.get_Cursor("JEDA-005")
        btnLadang.Visible = AppSettings.get_Cursor("JEDA-006")
        btnPembayaranDeposit.Visible = AppSettings.get_Cursor("JEDA-007")
        btnResitKasar.Visible = AppSettings.get_Cursor("JEDA-008")
        btnResitPendeposit.Visible = AppSettings.get_Cursor("JEDA-009")
        btnPenobatan.Visible = AppSettings.get_Cursor("JEDA-010")
        btnSampah.Visible = AppSettings.get_Cursor("JEDA-011")
        btnBayar.Visible = AppSettings.get_Cursor("JEDA-012")
    End Sub

    '====================   FORM SHOW   ======================

    Private Sub FrmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The container stays hidden while StartupForm takes over. Session setup lives in
        ' StartSession, not in Load.
        Me.Hide()
        My.Forms.StartupForm.Show()
    End Sub

    ''' <summary>
    ''' Several steps depend on earlier ones. PeriodData is filled before the period dates are read,
    ''' each combo is filled before its index is set, and the dates are assigned before the expiry
    ''' test. Nothing here catches exceptions, so a failing step stops all later ones.
    ''' </summary>
    Friend Sub StartSession()
        ' SiteCode is looked up for the company and later embedded, with its quotes doubled, in
        ' the query that fills _secondaryCombo, so it must be set before that fill.
        AppSettings.SiteCode = CStr(sp.BR_Text("" & AppSettings.CompanyId))
        ' All seven limits are reset to 1000 on each session start. Limit7 is assigned between
        ' Limit3 and Limit4, but the assignments are independent, so the order has no effect.
        AppSettings.Limit1 = 1000
        AppSettings.Limit2 = 1000
        AppSettings.Limit3 = 1000
        AppSettings.Limit7 = 1000
        AppSettings.Limit4 = 1000
        AppSettings.Limit5 = 1000
        AppSettings.Limit6 = 1000
        ' Each of the eight menu groups is checked and shown or hidden from its own ta_Report
        ' rows. FrmMain_KeyDown repeats the same eight calls for Ctrl+F5, so keep the two lists in
        ' step.
        BuildMenuItems("", _fileMenu)
        BuildMenuItems("", _reportsMenu)
        BuildMenuItems("", _searchMenu)
        BuildMenuItems("", _listsMenu)
        BuildMenuItems("", _toolsMenu)
        BuildMenuItems("", _helpMenu)
        BuildMenuItems("", _windowMenu)
        BuildMenuItems("", _viewMenu)
        AppSettings.LoadParameters()
        ' Fills PeriodData, which the period-date lines below read by row index.
        StampLastAccess()
        ' The secondary combo's query embeds SiteCode and the primary's embeds the current time.
        ' Both go through FillComboBox, so each query needs at least two columns.
        FillComboBox(_secondaryCombo, "" & Replace(AppSettings.SiteCode, "'", "''") & "")
        FillComboBox(_primaryCombo, "" & Format(Now, "") & "")
        ' Setting SelectedIndex to 0 throws ArgumentOutOfRangeException if the query returned no
        ' rows, and that ends StartSession at this point.
        _secondaryCombo.SelectedIndex = 0
        _primaryCombo.SelectedIndex = 0
        ' The dates come from the PeriodData row at the same position as _primaryCombo's selected
        ' item. The rows of PeriodData and of the query behind _primaryCombo must line up one for
        ' one; index 0 reads the first PeriodData row.
        AppSettings.PeriodStart = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)(""))
        AppSettings.PeriodEnd = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)(""))
        ' Same apply sequence as the combo change handler: the selection first, then the period,
        ' after the dates above are set.
        AppSettings.ApplySelection(_secondaryCombo.SelectedIndex)
        AppSettings.ApplyPeriod()
        ' The home menu item shows only when HomeAccess equals the compared value. HomeItem_Click
        ' opens the same HomeForm that the HomeSetting test further down may open at startup.
        If AppSettings.HomeAccess = "" Then
            _homeItem.Visible = True
        Else
            _homeItem.Visible = False
        End If
        AppSettings.set_ReportPath()
        LoadVersionInfo()
        ' The four dates are assigned only when ConfigurationLoader._isEnabled is False; otherwise
        ' they keep the values they already had. Every Edition branch assigns the same four
        ' fields, and Case Else covers any other edition.
        If Not ConfigurationLoader._isEnabled Then
            Select Case AppSettings.Edition
                Case "", ""
                    AppSettings.StartDate = CDate("")
                    AppSettings.ta_ExpiredDate = CDate("")
                    AppSettings.RenewDate = CDate("")
                    AppSettings.FinalDate = CDate("")
                Case "", ""
                    AppSettings.StartDate = CDate("")
                    AppSettings.ta_ExpiredDate = CDate("")
                    AppSettings.RenewDate = CDate("")
                    AppSettings.FinalDate = CDate("")
                Case "", ""
                    AppSettings.StartDate = CDate("")
                    AppSettings.ta_ExpiredDate = CDate("")
                    AppSettings.RenewDate = CDate("")
                    AppSettings.FinalDate = CDate("")
                Case Else
                    AppSettings.StartDate = CDate("")
                    AppSettings.ta_ExpiredDate = CDate("")
                    AppSettings.RenewDate = CDate("")
                    AppSettings.FinalDate = CDate("")
            End Select
        End If

        ' set Software System Date
        If Date.Compare(Date.Now, AppSettings.ta_ExpiredDate) > 0 Then
            ' Date.Compare > 0 means the current time is strictly later than ta_ExpiredDate. End
            ' stops the process at once without running Forms_FormClosing, so PrepareProcedure is
            ' not called on this path.
            MsgBox("Your Software EXPIRED please upgrade to our Full Version ! Thank You", MsgBoxStyle.Information)
            End
        End If

        ' The background is applied only when BackgroundSetting differs from the compared value.
        ' Ctrl+F5 repeats the same test.
        If AppSettings.BackgroundSetting <> "" Then
            ApplyBackgroundImage()
        End If

        If AppSettings.HomeSetting = "" Then
            ' MdiParent is set before Show so that HomeForm opens inside this container.
            My.Forms.HomeForm.MdiParent = Me
            My.Forms.HomeForm.Show()
        End If

        ' Trim makes a profile of only spaces compare like its trimmed form. The message is
        ' informational, and startup continues after it.
        If Trim(AppSettings.CompanyProfile) = "" Then
            MsgBox("", MsgBoxStyle.Information)
        End If

        ' Runs last, after LoadParameters and every other setup step above.
        RefreshButtonVisibility()
    End Sub

    ''' <summary>
    ''' Stores in AppSettings.VersionInfo the value BR_Text returns for _StrCn. CStr converts it, so
    ''' a result that cannot be converted to String throws here and stops StartSession.
    ''' </summary>
    Public Sub LoadVersionInfo()
        _StrCn = ""
        AppSettings.VersionInfo = CStr(sp.BR_Text(_StrCn))
    End Sub

    Private Sub ToggleContentItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toggleContentItem.Click
        ' Flips the flag and the panel together, so each click turns a shown panel hidden and a
        ' hidden one shown.
        If dataSourceChanged Then
            dataSourceChanged = False
            _contentPanel.Hide()
        Else
            _contentPanel.Show()
            dataSourceChanged = True
        End If
    End Sub

    ''' <summary>
    ''' Pattern used by the menu and button handlers below. My.Forms returns the same default
    ''' instance until it is disposed, so MdiParent is set before Show to place the form inside this
    ''' container. Activate brings an instance that is already open to the front instead of opening
    ''' a second copy.
    ''' </summary>
    Private Sub FileItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem14.Click
        My.Forms.FileForm14.MdiParent = Me
        My.Forms.FileForm14.Show()
        My.Forms.FileForm14.Activate()
    End Sub

    Private Sub FileItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem13.Click
        My.Forms.FileForm13.MdiParent = Me
        My.Forms.FileForm13.Show()
        My.Forms.FileForm13.Activate()
    End Sub

    Private Sub FileItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem21.Click
        My.Forms.FileForm21.MdiParent = Me
        My.Forms.FileForm21.Show()
        My.Forms.FileForm21.Activate()
    End Sub

    Private Sub FileItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem01.Click
        My.Forms.FileForm01.MdiParent = Me
        My.Forms.FileForm01.Show()
        My.Forms.FileForm01.Activate()
    End Sub

    Private Sub FileItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem03.Click
        My.Forms.FileForm03.MdiParent = Me
        My.Forms.FileForm03.Show()
        My.Forms.FileForm03.Activate()
    End Sub

    Private Sub FileItem22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem22.Click
        My.Forms.FileForm22.MdiParent = Me
        My.Forms.FileForm22.Show()
        My.Forms.FileForm22.Activate()
    End Sub

    Private Sub FileItem23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem23.Click
        My.Forms.FileForm23.MdiParent = Me
        My.Forms.FileForm23.Show()
        My.Forms.FileForm23.Activate()
    End Sub

    Private Sub FileItem24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem24.Click
        My.Forms.FileForm24.MdiParent = Me
        My.Forms.FileForm24.Show()
        My.Forms.FileForm24.Activate()
    End Sub

    ''' <summary>
    ''' AndAlso skips get_Cursor when the role test fails. The inner Or evaluates both role
    ''' comparisons, and the form opens only when the role equals neither compared value and
    ''' get_Cursor grants the code.
    ''' </summary>
    Private Sub FileItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem02.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.FileForm02.MdiParent = Me
            My.Forms.FileForm02.Show()
            My.Forms.FileForm02.Activate()
        End If
    End Sub

    Private Sub FileItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem12.Click
        My.Forms.FileForm12.MdiParent = Me
        My.Forms.FileForm12.Show()
        My.Forms.FileForm12.Activate()
    End Sub

    Private Sub FileItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem10.Click
        My.Forms.FileForm10.MdiParent = Me
        My.Forms.FileForm10.Show()
        My.Forms.FileForm10.Activate()
    End Sub

    Private Sub FileItem19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem19.Click
        My.Forms.FileForm19.MdiParent = Me
        My.Forms.FileForm19.Show()
        My.Forms.FileForm19.Activate()
    End Sub

    ''' <summary>
    ''' This entry opens LabelSetB rather than a FileForm, with no role or code check.
    ''' </summary>
    Private Sub FileItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem15.Click
        My.Forms.LabelSetB.MdiParent = Me
        My.Forms.LabelSetB.Show()
        My.Forms.LabelSetB.Activate()
    End Sub

    Private Sub FileItem18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem18.Click
        My.Forms.FileForm18.MdiParent = Me
        My.Forms.FileForm18.Show()
        My.Forms.FileForm18.Activate()
    End Sub

    Private Sub FileItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem20.Click
        My.Forms.FileForm20.MdiParent = Me
        My.Forms.FileForm20.Show()
        My.Forms.FileForm20.Activate()
    End Sub

    ''' <summary>
    ''' Opens LabelSetC with no role or code check.
    ''' </summary>
    Private Sub FileItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem04.Click
        My.Forms.LabelSetC.MdiParent = Me
        My.Forms.LabelSetC.Show()
        My.Forms.LabelSetC.Activate()
    End Sub

    ''' <summary>
    ''' Gated by get_Cursor alone; unlike FileItem02, there is no role test.
    ''' </summary>
    Private Sub FileItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem05.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.FileForm05.MdiParent = Me
            My.Forms.FileForm05.Show()
            My.Forms.FileForm05.Activate()
        End If
    End Sub

    Private Sub FileItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem06.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.FileForm06.MdiParent = Me
            My.Forms.FileForm06.Show()
            My.Forms.FileForm06.Activate()
        End If
    End Sub

    Private Sub FileItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem07.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.FileForm07.MdiParent = Me
            My.Forms.FileForm07.Show()
            My.Forms.FileForm07.Activate()
        End If
    End Sub

    Private Sub FileItem25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem25.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.FileForm25.MdiParent = Me
            My.Forms.FileForm25.Show()
            My.Forms.FileForm25.Activate()
        End If
    End Sub

    Private Sub FileItem27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem27.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.FileForm27.MdiParent = Me
            My.Forms.FileForm27.Show()
            My.Forms.FileForm27.Activate()
        End If
    End Sub

    Private Sub FileItem08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem08.Click
        My.Forms.FileForm08.MdiParent = Me
        My.Forms.FileForm08.Show()
        My.Forms.FileForm08.Activate()
    End Sub

    Private Sub FileItem09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem09.Click
        My.Forms.FileForm09.MdiParent = Me
        My.Forms.FileForm09.Show()
        My.Forms.FileForm09.Activate()
    End Sub

    Private Sub FileItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem16.Click
        My.Forms.FileForm16.MdiParent = Me
        My.Forms.FileForm16.Show()
        My.Forms.FileForm16.Activate()
    End Sub

    ''' <summary>
    ''' Uses the same role and code gate as FileItem02 and opens SearchForm13.
    ''' </summary>
    Private Sub SearchItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem13.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm13.MdiParent = Me
            My.Forms.SearchForm13.Show()
            My.Forms.SearchForm13.Activate()
        End If
    End Sub

    Private Sub FileItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem17.Click
        My.Forms.FileForm17.MdiParent = Me
        My.Forms.FileForm17.Show()
        My.Forms.FileForm17.Activate()
    End Sub

    ''' <summary>
    ''' Opens LabelSetD with no check.
    ''' </summary>
    Private Sub FileItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem11.Click
        My.Forms.LabelSetD.MdiParent = Me
        My.Forms.LabelSetD.Show()
        My.Forms.LabelSetD.Activate()
    End Sub

    Private Sub FileItem26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem26.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.FileForm26.MdiParent = Me
            My.Forms.FileForm26.Show()
            My.Forms.FileForm26.Activate()
        End If
    End Sub

    Private Sub FileItem28_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _fileItem28.Click
        My.Forms.FileForm28.MdiParent = Me
        My.Forms.FileForm28.Show()
        My.Forms.FileForm28.Activate()
    End Sub

    ''' <summary>
    ''' The report handlers call Show without Activate, so this handler does not bring a report form
    ''' that is already open to the front.
    ''' </summary>
    Private Sub ReportItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _reportItem1.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ReportForm1.MdiParent = Me
            My.Forms.ReportForm1.Show()
        End If
    End Sub

    Private Sub ReportItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _reportItem2.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ReportForm2.MdiParent = Me
            My.Forms.ReportForm2.Show()
        End If
    End Sub

    Private Sub ReportItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _reportItem3.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ReportForm3.MdiParent = Me
            My.Forms.ReportForm3.Show()
        End If
    End Sub

    Private Sub ReportItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _reportItem4.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ReportForm4.MdiParent = Me
            My.Forms.ReportForm4.Show()
        End If
    End Sub

    Private Sub SearchItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem01.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm01.MdiParent = Me
            My.Forms.SearchForm01.Show()
            My.Forms.SearchForm01.Activate()
        End If
    End Sub

    Private Sub SearchItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem02.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm02.MdiParent = Me
            My.Forms.SearchForm02.Show()
            My.Forms.SearchForm02.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens BaseLabelSet, the same instance that btnSampah opens.
    ''' </summary>
    Private Sub SearchItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem04.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.BaseLabelSet.MdiParent = Me
            My.Forms.BaseLabelSet.Show()
            My.Forms.BaseLabelSet.Activate()
        End If
    End Sub

    Private Sub SearchItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem03.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm03.MdiParent = Me
            My.Forms.SearchForm03.Show()
            My.Forms.SearchForm03.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Tests JEDA-012, the code that also decides whether btnBayar is shown. btnBayar opens the
    ''' same AltLabelSet instance.
    ''' </summary>
    Private Sub SearchItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem05.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-012") Then
            My.Forms.AltLabelSet.MdiParent = Me
            My.Forms.AltLabelSet.Show()
            My.Forms.AltLabelSet.Activate()
        End If
    End Sub

    Private Sub SearchItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem06.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm06.MdiParent = Me
            My.Forms.SearchForm06.Show()
            My.Forms.SearchForm06.Activate()
        End If
    End Sub

    ''' <summary>
    ''' JEDA-010 is also btnPenobatan's visibility code, and that button opens the same
    ''' SearchForm07.
    ''' </summary>
    Private Sub SearchItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem07.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-010") Then
            My.Forms.SearchForm07.MdiParent = Me
            My.Forms.SearchForm07.Show()
            My.Forms.SearchForm07.Activate()
        End If
    End Sub

    Private Sub SearchItem08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem08.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            ' Opens the AppSession form as an MDI child under the usual role and code gate.
            My.Forms.AppSession.MdiParent = Me
            My.Forms.AppSession.Show()
            My.Forms.AppSession.Activate()
        End If
    End Sub

    Private Sub SearchItem09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem09.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm09.MdiParent = Me
            My.Forms.SearchForm09.Show()
            My.Forms.SearchForm09.Activate()
        End If
    End Sub

    ''' <summary>
    ''' JEDA-002 also decides btnLeftTab4's visibility. That button and ListItem8 open this same
    ''' SearchForm10 instance.
    ''' </summary>
    Private Sub SearchItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem10.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-002") Then
            My.Forms.SearchForm10.MdiParent = Me
            My.Forms.SearchForm10.Show()
            My.Forms.SearchForm10.Activate()
        End If
    End Sub

    Private Sub SearchItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem17.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm17.MdiParent = Me
            My.Forms.SearchForm17.Show()
            My.Forms.SearchForm17.Activate()
        End If
    End Sub

    ''' <summary>
    ''' JEDA-001 also decides btnLeftTab3's visibility, and that button opens the same LabelSetE.
    ''' </summary>
    Private Sub SearchItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem11.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-001") Then
            My.Forms.LabelSetE.MdiParent = Me
            My.Forms.LabelSetE.Show()
            My.Forms.LabelSetE.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens ReceiptFields under the role and code gate.
    ''' </summary>
    Private Sub SearchItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem14.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ReceiptFields.MdiParent = Me
            My.Forms.ReceiptFields.Show()
            My.Forms.ReceiptFields.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Code check only, with no role test.
    ''' </summary>
    Private Sub SearchItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem15.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.SearchForm15.MdiParent = Me
            My.Forms.SearchForm15.Show()
            My.Forms.SearchForm15.Activate()
        End If
    End Sub

    Private Sub SearchItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem16.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.SearchForm16.MdiParent = Me
            My.Forms.SearchForm16.Show()
            My.Forms.SearchForm16.Activate()
        End If
    End Sub

    Private Sub SearchItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _searchItem12.Click
        ' Any role except the one named may open the form, and only when get_Cursor grants the
        ' code.
        If AppSettings.UserRole <> "" AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm12.MdiParent = Me
            My.Forms.SearchForm12.Show()
            My.Forms.SearchForm12.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The List entries each open their own ListForm under the role and code gate; ListItem8 is the
    ''' exception.
    ''' </summary>
    Private Sub ListItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem1.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm1.MdiParent = Me
            My.Forms.ListForm1.Show()
            My.Forms.ListForm1.Activate()
        End If
    End Sub

    Private Sub ListItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem2.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm2.MdiParent = Me
            My.Forms.ListForm2.Show()
            My.Forms.ListForm2.Activate()
        End If
    End Sub

    Private Sub ListItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem4.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm4.MdiParent = Me
            My.Forms.ListForm4.Show()
            My.Forms.ListForm4.Activate()
        End If
    End Sub

    Private Sub ListItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem5.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm5.MdiParent = Me
            My.Forms.ListForm5.Show()
            My.Forms.ListForm5.Activate()
        End If
    End Sub

    Private Sub ListItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem6.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm6.MdiParent = Me
            My.Forms.ListForm6.Show()
            My.Forms.ListForm6.Activate()
        End If
    End Sub

    Private Sub ListItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem7.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm7.MdiParent = Me
            My.Forms.ListForm7.Show()
            My.Forms.ListForm7.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens SearchForm10, not a ListForm. Its default instance is shared with SearchItem10 and
    ''' btnLeftTab4, so the first click opens it and later clicks only activate it.
    ''' </summary>
    Private Sub ListItem8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem8.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm10.MdiParent = Me
            My.Forms.SearchForm10.Show()
            My.Forms.SearchForm10.Activate()
        End If
    End Sub

    Private Sub ListItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _listItem3.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListForm3.MdiParent = Me
            My.Forms.ListForm3.Show()
            My.Forms.ListForm3.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The Tools entries check only a get_Cursor code, not the role.
    ''' </summary>
    Private Sub ToolsItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem02.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm02.MdiParent = Me
            My.Forms.ToolsForm02.Show()
            My.Forms.ToolsForm02.Activate()
        End If
    End Sub

    Private Sub ToolsItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem03.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm03.MdiParent = Me
            My.Forms.ToolsForm03.Show()
            My.Forms.ToolsForm03.Activate()
        End If
    End Sub

    Private Sub ToolsItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem05.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm05.MdiParent = Me
            My.Forms.ToolsForm05.Show()
            My.Forms.ToolsForm05.Activate()
        End If
    End Sub

    Private Sub ToolsItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem04.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm04.MdiParent = Me
            My.Forms.ToolsForm04.Show()
            My.Forms.ToolsForm04.Activate()
        End If
    End Sub

    Private Sub ToolsItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem10.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm10.MdiParent = Me
            My.Forms.ToolsForm10.Show()
            My.Forms.ToolsForm10.Activate()
        End If
    End Sub

    Private Sub ToolsItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem11.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm11.MdiParent = Me
            My.Forms.ToolsForm11.Show()
            My.Forms.ToolsForm11.Activate()
        End If
    End Sub

    Private Sub ToolsItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem12.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm12.MdiParent = Me
            My.Forms.ToolsForm12.Show()
            My.Forms.ToolsForm12.Activate()
        End If
    End Sub

    Private Sub ToolsItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem06.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm06.MdiParent = Me
            My.Forms.ToolsForm06.Show()
            My.Forms.ToolsForm06.Activate()
        End If
    End Sub

    Private Sub ToolsItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem07.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm07.MdiParent = Me
            My.Forms.ToolsForm07.Show()
            My.Forms.ToolsForm07.Activate()
        End If
    End Sub

    Private Sub ToolsItem08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem08.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm08.MdiParent = Me
            My.Forms.ToolsForm08.Show()
            My.Forms.ToolsForm08.Activate()
        End If
    End Sub

    Private Sub ToolsItem09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _toolsItem09.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm09.MdiParent = Me
            My.Forms.ToolsForm09.Show()
            My.Forms.ToolsForm09.Activate()
        End If
    End Sub

    Private Sub HelpItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem01.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm01.MdiParent = Me
            My.Forms.HelpForm01.Show()
            My.Forms.HelpForm01.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens ListingForm, the same instance that btnLadang opens.
    ''' </summary>
    Private Sub HelpItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem02.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ListingForm.MdiParent = Me
            My.Forms.ListingForm.Show()
            My.Forms.ListingForm.Activate()
        End If
    End Sub

    ''' <summary>
    ''' No Activate call here, unlike the neighbouring handlers.
    ''' </summary>
    Private Sub HelpItem18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem18.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm18.MdiParent = Me
            My.Forms.HelpForm18.Show()
        End If
    End Sub

    ''' <summary>
    ''' Opens HelpForm19 with no role or code check.
    ''' </summary>
    Private Sub HelpItem19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem19.Click
        My.Forms.HelpForm19.MdiParent = Me
        My.Forms.HelpForm19.Show()
        My.Forms.HelpForm19.Activate()
    End Sub

    Private Sub HelpItem20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem20.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm20.MdiParent = Me
            My.Forms.HelpForm20.Show()
            My.Forms.HelpForm20.Activate()
        End If
    End Sub

    Private Sub HelpItem21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem21.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm21.MdiParent = Me
            My.Forms.HelpForm21.Show()
            My.Forms.HelpForm21.Activate()
        End If
    End Sub

    Private Sub HelpItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem11.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm11.MdiParent = Me
            My.Forms.HelpForm11.Show()
            My.Forms.HelpForm11.Activate()
        End If
    End Sub

    ''' <summary>
    ''' btnPembayaranDeposit also opens HelpForm12, but it checks the role instead of a code.
    ''' </summary>
    Private Sub HelpItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem12.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm12.MdiParent = Me
            My.Forms.HelpForm12.Show()
            My.Forms.HelpForm12.Activate()
        End If
    End Sub

    Private Sub HelpItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem13.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm13.MdiParent = Me
            My.Forms.HelpForm13.Show()
            My.Forms.HelpForm13.Activate()
        End If
    End Sub

    Private Sub HelpItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem14.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm14.MdiParent = Me
            My.Forms.HelpForm14.Show()
            My.Forms.HelpForm14.Activate()
        End If
    End Sub

    Private Sub HelpItem15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem15.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm15.MdiParent = Me
            My.Forms.HelpForm15.Show()
            My.Forms.HelpForm15.Activate()
        End If
    End Sub

    Private Sub HelpItem16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem16.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm16.MdiParent = Me
            My.Forms.HelpForm16.Show()
            My.Forms.HelpForm16.Activate()
        End If
    End Sub

    Private Sub HelpItem17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem17.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm17.MdiParent = Me
            My.Forms.HelpForm17.Show()
            My.Forms.HelpForm17.Activate()
        End If
    End Sub

    Private Sub HelpItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem04.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm04.MdiParent = Me
            My.Forms.HelpForm04.Show()
            My.Forms.HelpForm04.Activate()
        End If
    End Sub

    Private Sub HelpItem03_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem03.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm03.MdiParent = Me
            My.Forms.HelpForm03.Show()
            My.Forms.HelpForm03.Activate()
        End If
    End Sub

    Private Sub HelpItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem06.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm06.MdiParent = Me
            My.Forms.HelpForm06.Show()
            My.Forms.HelpForm06.Activate()
        End If
    End Sub

    Private Sub HelpItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem05.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm05.MdiParent = Me
            My.Forms.HelpForm05.Show()
            My.Forms.HelpForm05.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The Window entries open their forms with no role or code check.
    ''' </summary>
    Private Sub WindowItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _windowItem1.Click
        My.Forms.WindowForm1.MdiParent = Me
        My.Forms.WindowForm1.Show()
        My.Forms.WindowForm1.Activate()
    End Sub

    Private Sub WindowItem3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _windowItem3.Click
        My.Forms.WindowForm3.MdiParent = Me
        My.Forms.WindowForm3.Show()
        My.Forms.WindowForm3.Activate()
    End Sub

    Private Sub WindowItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _windowItem4.Click
        My.Forms.WindowForm4.MdiParent = Me
        My.Forms.WindowForm4.Show()
        My.Forms.WindowForm4.Activate()
    End Sub

    Private Sub WindowItem5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _windowItem5.Click
        My.Forms.WindowForm5.MdiParent = Me
        My.Forms.WindowForm5.Show()
        My.Forms.WindowForm5.Activate()
    End Sub

    Private Sub WindowItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _windowItem6.Click
        My.Forms.WindowForm6.MdiParent = Me
        My.Forms.WindowForm6.Show()
        My.Forms.WindowForm6.Activate()
    End Sub

    ''' <summary>
    ''' View entries 01 to 12 open without checks; entries 13 and 14 test a get_Cursor code.
    ''' </summary>
    Private Sub ViewItem01_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem01.Click
        My.Forms.ViewForm01.MdiParent = Me
        My.Forms.ViewForm01.Show()
        My.Forms.ViewForm01.Activate()
    End Sub

    Private Sub ViewItem02_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem02.Click
        My.Forms.ViewForm02.MdiParent = Me
        My.Forms.ViewForm02.Show()
        My.Forms.ViewForm02.Activate()
    End Sub

    ''' <summary>
    ''' The dialog suggests the database name as the file name, and Cancel does nothing. On OK, one
    ''' statement is built from the database name and the chosen path, with each single quote
    ''' doubled, and BW_ExecSql runs it. If BW_ExecSql throws, the handler exits before the
    ''' confirmation message.
    ''' </summary>
    Private Sub BackupItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _backupItem.Click
        Dim dlg As SaveFileDialog = New SaveFileDialog
        dlg.FileName = AppSettings.DatabaseName
        dlg.Filter = ""
        If dlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            _StrCn = "" & AppSettings.DatabaseName & "" & Replace(dlg.FileName, "'", "''") & "" & AppSettings.DatabaseName & ""
            sp.BW_ExecSql(_StrCn)
            MsgBox("", MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub ViewItem04_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem04.Click
        My.Forms.ViewForm04.MdiParent = Me
        My.Forms.ViewForm04.Show()
        My.Forms.ViewForm04.Activate()
    End Sub

    Private Sub ViewItem05_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem05.Click
        My.Forms.ViewForm05.MdiParent = Me
        My.Forms.ViewForm05.Show()
        My.Forms.ViewForm05.Activate()
    End Sub

    Private Sub ViewItem06_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem06.Click
        My.Forms.ViewForm06.MdiParent = Me
        My.Forms.ViewForm06.Show()
        My.Forms.ViewForm06.Activate()
    End Sub

    Private Sub ViewItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem07.Click
        My.Forms.ViewForm07.MdiParent = Me
        My.Forms.ViewForm07.Show()
        My.Forms.ViewForm07.Activate()
    End Sub

    Private Sub ViewItem08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem08.Click
        My.Forms.ViewForm08.MdiParent = Me
        My.Forms.ViewForm08.Show()
        My.Forms.ViewForm08.Activate()
    End Sub

    Private Sub ViewItem09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem09.Click
        My.Forms.ViewForm09.MdiParent = Me
        My.Forms.ViewForm09.Show()
        My.Forms.ViewForm09.Activate()
    End Sub

    Private Sub ViewItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem10.Click
        My.Forms.ViewForm10.MdiParent = Me
        My.Forms.ViewForm10.Show()
        My.Forms.ViewForm10.Activate()
    End Sub

    ''' <summary>
    ''' Opens RecordFields, the same instance that btnResitKasar opens.
    ''' </summary>
    Private Sub ViewItem11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem11.Click
        My.Forms.RecordFields.MdiParent = Me
        My.Forms.RecordFields.Show()
        My.Forms.RecordFields.Activate()
    End Sub

    Private Sub ViewItem12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem12.Click
        My.Forms.ViewForm12.MdiParent = Me
        My.Forms.ViewForm12.Show()
        My.Forms.ViewForm12.Activate()
    End Sub

    Private Sub ViewItem13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem13.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ViewForm13.MdiParent = Me
            My.Forms.ViewForm13.Show()
            My.Forms.ViewForm13.Activate()
        End If
    End Sub

    Private Sub ViewItem14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _viewItem14.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.ViewForm14.MdiParent = Me
            My.Forms.ViewForm14.Show()
            My.Forms.ViewForm14.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same HomeForm instance that StartSession may show at startup. Activate brings it
    ''' forward if it is already open.
    ''' </summary>
    Private Sub HomeItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _homeItem.Click
        My.Forms.HomeForm.MdiParent = Me
        My.Forms.HomeForm.Show()
        My.Forms.HomeForm.Activate()
    End Sub

    Private Sub HelpItem07_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem07.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm07.MdiParent = Me
            My.Forms.HelpForm07.Show()
            My.Forms.HelpForm07.Activate()
        End If
    End Sub

    Private Sub HelpItem08_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem08.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm08.MdiParent = Me
            My.Forms.HelpForm08.Show()
            My.Forms.HelpForm08.Activate()
        End If
    End Sub

    Private Sub HelpItem09_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem09.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm09.MdiParent = Me
            My.Forms.HelpForm09.Show()
            My.Forms.HelpForm09.Activate()
        End If
    End Sub

    Private Sub HelpItem10_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _helpItem10.Click
        If AppSettings.get_Cursor("") Then
            My.Forms.HelpForm10.MdiParent = Me
            My.Forms.HelpForm10.Show()
            My.Forms.HelpForm10.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Only opens ExitForm as a child; the container itself closes through Forms_FormClosing.
    ''' </summary>
    Private Sub ExitItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _exitItem.Click
        My.Forms.ExitForm.MdiParent = Me
        My.Forms.ExitForm.Show()
    End Sub

    '====================   FORM CLOSING & EXIT   ====================
    Private Sub Forms_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Fires for any close of this form. Yes runs PrepareProcedure and then End, which stops
        ' the whole process at once. No sets e.Cancel, so the form and its children stay open.
        If (MsgBox("Exit Application...", MsgBoxStyle.YesNo, "Exit Confirmation") = MsgBoxResult.Yes) Then
            Me.PrepareProcedure()
            'application exit
            Try
                End

            Catch ex_Win32 As Win32Exception

            Catch ex As ArgumentException

            End Try

        Else
            'no action / cancel exit
            e.Cancel = True
        End If
    End Sub

    Private Sub FrmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' ModifierKeys must equal Control exactly, so Ctrl+Shift+F5 or Ctrl+Alt+F5 do nothing
        ' here.
        If Control.ModifierKeys <> Keys.Control Then
            Return
        End If
        Select Case e.KeyCode
            ' Ctrl+F5 repeats the menu, report path and background steps of StartSession. It does
            ' not reload parameters, combos, period dates or button visibility, and a throw in any
            ' step skips the success message.
            Case Keys.F5
                Call BuildMenuItems("", _fileMenu) 'ta_Report
                Call BuildMenuItems("", _reportsMenu)
                Call BuildMenuItems("", _searchMenu)
                Call BuildMenuItems("", _listsMenu)
                Call BuildMenuItems("", _toolsMenu)
                Call BuildMenuItems("", _helpMenu)
                Call BuildMenuItems("", _windowMenu)
                Call BuildMenuItems("", _viewMenu)
                Call AppSettings.set_ReportPath()
                If AppSettings.BackgroundSetting <> "" Then
                    Call ApplyBackgroundImage()
                End If
                MsgBox("Refresh Successfully.", MsgBoxStyle.Information)
        End Select

    End Sub

    ''' <summary>
    ''' Both combos share this handler. Entering either one records both current indexes in idx and
    ''' idxt, which the change handler uses to roll back a change made while child forms are open.
    ''' </summary>
    Private Sub cmbMesin_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _primaryCombo.Enter, _secondaryCombo.Enter
        '
        idx = _primaryCombo.SelectedIndex
        idxt = _secondaryCombo.SelectedIndex
        CallByName(sender, "", CallType.Let, True)
    End Sub

    ''' <summary>
    ''' Shared by both combos. With no MDI children open, the four period dates are read from the
    ''' PeriodData row at _primaryCombo's index, using columns Combo1, Textbox1, Datapicker1 and
    ''' Datapicker2, and then applied. With children open, the indexes saved on Enter are restored
    ''' and the change is refused.
    ''' </summary>
    Private Sub cmbMesin_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _primaryCombo.SelectedIndexChanged, _secondaryCombo.SelectedIndexChanged
        ' Every exception is swallowed, for example from an index of -1 or a null date.
        ' Assignments made before the failing line stay, so PeriodStart can change while
        ' PeriodEnd2 does not.
        Try
            If Me.MdiChildren.Length = 0 Then
                AppSettings.PeriodStart = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)("Combo1"))
                AppSettings.PeriodEnd = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)("Textbox1"))
                AppSettings.PeriodStart2 = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)("Datapicker1"))
                AppSettings.PeriodEnd2 = CDate(AppSettings.PeriodData.Tables(0).Rows(_primaryCombo.SelectedIndex)("Datapicker2"))
                AppSettings.ApplySelection(_secondaryCombo.SelectedIndex)
                AppSettings.ApplyPeriod()
            Else
                ' Restoring the changed combo raises this event again. In that nested run both
                ' indexes already match the saved ones, so it only shows the message, and the
                ' outer run then shows it as well.
                _primaryCombo.SelectedIndex = idx
                _secondaryCombo.SelectedIndex = idxt
                MsgBox("This Mesin No Already Exist.", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cmbMesin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _primaryCombo.Validating, _secondaryCombo.Validating
        If CallByName(sender, "", CallType.Get) = -1 Then


        End If
    End Sub

    ''' <summary>
    ''' Plain F5 on _secondaryCombo, with no modifier, refills the combo from its query and selects
    ''' the first row; this throws if the query returns no rows. Unlike the form's Ctrl+F5, it is
    ''' handled only while this combo has focus.
    ''' </summary>
    Private Sub cmbMesinNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _secondaryCombo.KeyDown
        If e.KeyCode = Keys.F5 Then
            FillComboBox(_secondaryCombo, "")
            _secondaryCombo.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Buttons mirror menu entries. This one opens the same LabelSetE as SearchItem11, under the
    ''' same JEDA-001 check.
    ''' </summary>
    Private Sub btnLeftTab3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeftTab3.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-001") Then
            My.Forms.LabelSetE.MdiParent = Me
            My.Forms.LabelSetE.Show()
            My.Forms.LabelSetE.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same SearchForm10 instance as SearchItem10 and ListItem8.
    ''' </summary>
    Private Sub btnLeftTab4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeftTab4.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm10.MdiParent = Me
            My.Forms.SearchForm10.Show()
            My.Forms.SearchForm10.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same SearchForm09 instance as SearchItem09.
    ''' </summary>
    Private Sub btnLeftTab5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeftTab5.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm09.MdiParent = Me
            My.Forms.SearchForm09.Show()
            My.Forms.SearchForm09.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same SearchForm07 as SearchItem07.
    ''' </summary>
    Private Sub btnPenobatan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPenobatan.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.SearchForm07.MdiParent = Me
            My.Forms.SearchForm07.Show()
            My.Forms.SearchForm07.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same BaseLabelSet as SearchItem04.
    ''' </summary>
    Private Sub btnSampah_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSampah.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.BaseLabelSet.MdiParent = Me
            My.Forms.BaseLabelSet.Show()
            My.Forms.BaseLabelSet.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same AltLabelSet as SearchItem05.
    ''' </summary>
    Private Sub btnBayar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBayar.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.AltLabelSet.MdiParent = Me
            My.Forms.AltLabelSet.Show()
            My.Forms.AltLabelSet.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens ToolsForm11. ToolsItem11 opens it with a code check only; this button adds the role
    ''' test.
    ''' </summary>
    Private Sub btnResit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResit.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm11.MdiParent = Me
            My.Forms.ToolsForm11.Show()
            My.Forms.ToolsForm11.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Same relation between this button and ToolsItem05 for ToolsForm05.
    ''' </summary>
    Private Sub btnResitTakResmi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResitTakResmi.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ToolsForm05.MdiParent = Me
            My.Forms.ToolsForm05.Show()
            My.Forms.ToolsForm05.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same ListingForm as HelpItem02, which has no role test.
    ''' </summary>
    Private Sub btnLadang_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLadang.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.ListingForm.MdiParent = Me
            My.Forms.ListingForm.Show()
            My.Forms.ListingForm.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The only button here with a role test and no get_Cursor check; it opens HelpForm12.
    ''' </summary>
    Private Sub btnPembayaranDeposit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPembayaranDeposit.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") Then
            My.Forms.HelpForm12.MdiParent = Me
            My.Forms.HelpForm12.Show()
            My.Forms.HelpForm12.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Opens the same RecordFields instance as ViewItem11, which has no checks.
    ''' </summary>
    Private Sub btnResitKasar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResitKasar.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("") Then
            My.Forms.RecordFields.MdiParent = Me
            My.Forms.RecordFields.Show()
            My.Forms.RecordFields.Activate()
        End If
    End Sub

    ''' <summary>
    ''' Tests JEDA-009, the same code that decides whether this button is shown. It opens
    ''' ViewForm10, which ViewItem10 also opens without checks.
    ''' </summary>
    Private Sub btnResitPendeposit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResitPendeposit.Click
        If Not (AppSettings.UserRole = "" Or AppSettings.UserRole = "") AndAlso AppSettings.get_Cursor("JEDA-009") Then
            My.Forms.ViewForm10.MdiParent = Me
            My.Forms.ViewForm10.Show()
            My.Forms.ViewForm10.Activate()
        End If
    End Sub

    Private Sub TabbedMdiManager_PageAdded(ByVal sender As Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles _tabbedMdiManager.PageAdded
        ' Any new tab page hides the panel, so opening two forms hides it once and keeps it
        ' hidden.
        _contentPanel.Visible = False
    End Sub

    Private Sub TabbedMdiManager_PageRemoved(ByVal sender As Object, ByVal e As DevExpress.XtraTabbedMdi.MdiTabPageEventArgs) Handles _tabbedMdiManager.PageRemoved
        ' The panel is shown again only when the last page closes; with two pages open, closing
        ' one leaves one page and the panel stays hidden. These handlers set Visible directly and
        ' leave dataSourceChanged untouched.
        If _tabbedMdiManager.Pages.Count = 0 Then
            _contentPanel.Visible = True
        End If
    End Sub

End Class
