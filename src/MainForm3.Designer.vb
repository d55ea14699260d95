<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm3
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim splashScreenManager1 As DevExpress.XtraSplashScreen.SplashScreenManager = New DevExpress.XtraSplashScreen.SplashScreenManager(Me, Nothing, True, True)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm3))
        Me._mainMenu = New System.Windows.Forms.MenuStrip()
        Me._toggleContentItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem22 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem23 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem24 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem25 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem26 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem27 = New System.Windows.Forms.ToolStripMenuItem()
        Me._fileItem28 = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._reportItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me._searchItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me._listItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._toolsItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem03 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem20 = New System.Windows.Forms.ToolStripMenuItem()
        Me._helpItem21 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me._windowItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem01 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem02 = New System.Windows.Forms.ToolStripMenuItem()
        Me._backupItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem04 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem05 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem06 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem07 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem08 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem09 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me._viewItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me._homeItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._exitItem = New System.Windows.Forms.ToolStripMenuItem()
        Me._primaryCombo = New System.Windows.Forms.ComboBox()
        Me._secondaryCombo = New System.Windows.Forms.ComboBox()
        Me._contentPanel = New System.Windows.Forms.Panel()
        Me.btnSampah = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBayar = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPenobatan = New DevExpress.XtraEditors.SimpleButton()
        Me.btnResitKasar = New DevExpress.XtraEditors.SimpleButton()
        Me.btnResitPendeposit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPembayaranDeposit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLadang = New DevExpress.XtraEditors.SimpleButton()
        Me.btnResitTakResmi = New DevExpress.XtraEditors.SimpleButton()
        Me.btnResit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLeftTab5 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLeftTab4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLeftTab3 = New DevExpress.XtraEditors.SimpleButton()
        Me._tabbedMdiManager = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me._mainMenu.SuspendLayout()
        Me._contentPanel.SuspendLayout()
        CType(Me._tabbedMdiManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me._mainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._toggleContentItem, Me._fileMenu, Me._reportsMenu, Me._searchMenu, Me._listsMenu, Me._toolsMenu, Me._helpMenu, Me._windowMenu, Me._viewMenu, Me._homeItem, Me._exitItem})
        Me._mainMenu.Location = New System.Drawing.Point(0, 0)
        Me._mainMenu.Name = "MenuStrip1"
        Me._mainMenu.Size = New System.Drawing.Size(1234, 28)
        Me._mainMenu.TabIndex = 0
        Me._mainMenu.Text = "MenuStrip1"
        '
        'btnMenu
        '
        Me._toggleContentItem.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toggleContentItem.ForeColor = System.Drawing.Color.FromArgb(192, 64, 0)
        Me._toggleContentItem.Image = CType(ImageResources.board_paper, System.Drawing.Image)
        Me._toggleContentItem.Name = "btnMenu"
        Me._toggleContentItem.Size = New System.Drawing.Size(78, 24)
        Me._toggleContentItem.Text = "Board"
        '
        Me._fileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._fileItem01, Me._fileItem02, Me._fileItem03, Me._fileItem04, Me._fileItem05, Me._fileItem06, Me._fileItem07, Me._fileItem08, Me._fileItem09, Me._fileItem10, Me._fileItem11, Me._fileItem12, Me._fileItem13, Me._fileItem14, Me._fileItem15, Me._fileItem16, Me._fileItem17, Me._fileItem18, Me._fileItem19, Me._fileItem20, Me._fileItem21, Me._fileItem22, Me._fileItem23, Me._fileItem24, Me._fileItem25, Me._fileItem26, Me._fileItem27, Me._fileItem28})
        Me._fileMenu.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._fileMenu.Image = CType(ImageResources.FileMenuImage, System.Drawing.Image)
        Me._fileMenu.Name = ""
        Me._fileMenu.Size = New System.Drawing.Size(82, 24)
        Me._fileMenu.Text = ""
        '
        Me._fileItem01.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._fileItem01.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem01.Name = ""
        Me._fileItem01.Size = New System.Drawing.Size(280, 24)
        Me._fileItem01.Text = ""
        '
        Me._fileItem02.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem02.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem02.Name = ""
        Me._fileItem02.Size = New System.Drawing.Size(280, 24)
        Me._fileItem02.Text = ""
        '
        Me._fileItem03.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem03.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem03.Name = ""
        Me._fileItem03.Size = New System.Drawing.Size(280, 24)
        Me._fileItem03.Text = ""
        '
        Me._fileItem04.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem04.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem04.Name = ""
        Me._fileItem04.Size = New System.Drawing.Size(280, 24)
        Me._fileItem04.Text = ""
        '
        Me._fileItem05.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem05.Name = ""
        Me._fileItem05.Size = New System.Drawing.Size(280, 24)
        Me._fileItem05.Text = ""
        '
        Me._fileItem06.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem06.Name = ""
        Me._fileItem06.Size = New System.Drawing.Size(280, 24)
        Me._fileItem06.Text = ""
        '
        Me._fileItem07.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem07.Name = ""
        Me._fileItem07.Size = New System.Drawing.Size(280, 24)
        Me._fileItem07.Text = ""
        '
        Me._fileItem08.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem08.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem08.Name = ""
        Me._fileItem08.Size = New System.Drawing.Size(280, 24)
        Me._fileItem08.Text = ""
        '
        Me._fileItem09.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._fileItem09.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem09.Name = ""
        Me._fileItem09.Size = New System.Drawing.Size(280, 24)
        Me._fileItem09.Text = ""
        '
        Me._fileItem10.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem10.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem10.Name = ""
        Me._fileItem10.Size = New System.Drawing.Size(280, 24)
        Me._fileItem10.Text = ""
        '
        Me._fileItem11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._fileItem11.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem11.Name = ""
        Me._fileItem11.Size = New System.Drawing.Size(280, 24)
        Me._fileItem11.Text = ""
        '
        Me._fileItem12.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem12.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem12.Name = ""
        Me._fileItem12.Size = New System.Drawing.Size(280, 24)
        Me._fileItem12.Text = ""
        '
        Me._fileItem13.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem13.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem13.Name = ""
        Me._fileItem13.Size = New System.Drawing.Size(280, 24)
        Me._fileItem13.Text = ""
        '
        Me._fileItem14.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem14.Image = CType(ImageResources.FileItem14Image, System.Drawing.Image)
        Me._fileItem14.Name = ""
        Me._fileItem14.Size = New System.Drawing.Size(280, 24)
        Me._fileItem14.Text = ""
        '
        Me._fileItem15.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem15.Image = CType(ImageResources.FileItem15Image, System.Drawing.Image)
        Me._fileItem15.Name = ""
        Me._fileItem15.Size = New System.Drawing.Size(280, 24)
        Me._fileItem15.Text = ""
        '
        Me._fileItem16.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem16.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem16.Name = ""
        Me._fileItem16.Size = New System.Drawing.Size(280, 24)
        Me._fileItem16.Text = ""
        '
        Me._fileItem17.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._fileItem17.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem17.Name = ""
        Me._fileItem17.Size = New System.Drawing.Size(280, 24)
        Me._fileItem17.Text = ""
        '
        Me._fileItem18.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem18.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem18.Name = ""
        Me._fileItem18.Size = New System.Drawing.Size(280, 24)
        Me._fileItem18.Text = ""
        '
        Me._fileItem19.Font = New System.Drawing.Font("", 9.75!)
        Me._fileItem19.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem19.Name = ""
        Me._fileItem19.Size = New System.Drawing.Size(280, 24)
        Me._fileItem19.Text = ""
        '
        Me._fileItem20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem20.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem20.Name = ""
        Me._fileItem20.Size = New System.Drawing.Size(280, 24)
        Me._fileItem20.Text = ""
        '
        Me._fileItem21.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem21.Image = CType(ImageResources.FileItem21Image, System.Drawing.Image)
        Me._fileItem21.Name = ""
        Me._fileItem21.Size = New System.Drawing.Size(280, 24)
        Me._fileItem21.Text = ""
        '
        Me._fileItem22.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem22.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem22.Name = ""
        Me._fileItem22.Size = New System.Drawing.Size(280, 24)
        Me._fileItem22.Text = ""
        '
        Me._fileItem23.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem23.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._fileItem23.Name = ""
        Me._fileItem23.Size = New System.Drawing.Size(280, 24)
        Me._fileItem23.Text = ""
        '
        Me._fileItem24.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._fileItem24.Name = ""
        Me._fileItem24.Size = New System.Drawing.Size(280, 24)
        Me._fileItem24.Text = ""
        '
        Me._fileItem25.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._fileItem25.Name = ""
        Me._fileItem25.Size = New System.Drawing.Size(280, 24)
        Me._fileItem25.Text = ""
        '
        Me._fileItem26.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem26.Name = ""
        Me._fileItem26.Size = New System.Drawing.Size(280, 24)
        Me._fileItem26.Text = ""
        '
        Me._fileItem27.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem27.Name = ""
        Me._fileItem27.Size = New System.Drawing.Size(280, 24)
        Me._fileItem27.Text = ""
        '
        Me._fileItem28.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fileItem28.Name = ""
        Me._fileItem28.Size = New System.Drawing.Size(280, 24)
        Me._fileItem28.Text = ""
        '
        Me._reportsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._reportItem1, Me._reportItem2, Me._reportItem3, Me._reportItem4})
        Me._reportsMenu.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportsMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._reportsMenu.Image = CType(ImageResources.SearchImage, System.Drawing.Image)
        Me._reportsMenu.Name = ""
        Me._reportsMenu.Size = New System.Drawing.Size(98, 24)
        Me._reportsMenu.Text = ""
        '
        Me._reportItem1.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportItem1.Name = ""
        Me._reportItem1.Size = New System.Drawing.Size(189, 22)
        Me._reportItem1.Text = ""
        '
        Me._reportItem2.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportItem2.Name = ""
        Me._reportItem2.Size = New System.Drawing.Size(189, 22)
        Me._reportItem2.Text = ""
        '
        Me._reportItem3.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportItem3.Name = ""
        Me._reportItem3.Size = New System.Drawing.Size(189, 22)
        Me._reportItem3.Text = ""
        '
        Me._reportItem4.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._reportItem4.Name = ""
        Me._reportItem4.Size = New System.Drawing.Size(189, 22)
        Me._reportItem4.Text = ""
        '
        'SearchTools
        '
        Me._searchMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._searchItem01, Me._searchItem02, Me._searchItem03, Me._searchItem04, Me._searchItem05, Me._searchItem06, Me._searchItem07, Me._searchItem08, Me._searchItem09, Me._searchItem10, Me._searchItem11, Me._searchItem12, Me._searchItem13, Me._searchItem14, Me._searchItem15, Me._searchItem16, Me._searchItem17})
        Me._searchMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._searchMenu.Image = CType(ImageResources.SearchImage, System.Drawing.Image)
        Me._searchMenu.Name = "SearchTools"
        Me._searchMenu.Size = New System.Drawing.Size(70, 24)
        Me._searchMenu.Text = "Carian"
        '
        Me._searchItem01.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem01.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem01.Name = ""
        Me._searchItem01.Size = New System.Drawing.Size(302, 22)
        Me._searchItem01.Text = ""
        '
        Me._searchItem02.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem02.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem02.Name = ""
        Me._searchItem02.Size = New System.Drawing.Size(302, 22)
        Me._searchItem02.Text = ""
        '
        Me._searchItem03.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem03.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem03.Name = ""
        Me._searchItem03.Size = New System.Drawing.Size(302, 22)
        Me._searchItem03.Text = ""
        '
        Me._searchItem04.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem04.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem04.Name = ""
        Me._searchItem04.Size = New System.Drawing.Size(302, 22)
        Me._searchItem04.Text = ""
        '
        Me._searchItem05.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem05.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem05.Name = ""
        Me._searchItem05.Size = New System.Drawing.Size(302, 22)
        Me._searchItem05.Text = ""
        '
        Me._searchItem06.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._searchItem06.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem06.Name = ""
        Me._searchItem06.Size = New System.Drawing.Size(302, 22)
        Me._searchItem06.Text = ""
        '
        Me._searchItem07.Font = New System.Drawing.Font("", 9.75!)
        Me._searchItem07.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem07.Name = ""
        Me._searchItem07.Size = New System.Drawing.Size(302, 22)
        Me._searchItem07.Text = ""
        '
        Me._searchItem08.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._searchItem08.Image = CType(ImageResources.SearchItem08Image, System.Drawing.Image)
        Me._searchItem08.Name = ""
        Me._searchItem08.Size = New System.Drawing.Size(302, 22)
        Me._searchItem08.Text = ""
        '
        Me._searchItem09.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem09.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem09.Name = ""
        Me._searchItem09.Size = New System.Drawing.Size(302, 22)
        Me._searchItem09.Text = ""
        '
        Me._searchItem10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem10.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem10.Name = ""
        Me._searchItem10.Size = New System.Drawing.Size(302, 22)
        Me._searchItem10.Text = ""
        '
        Me._searchItem11.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem11.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem11.Name = ""
        Me._searchItem11.Size = New System.Drawing.Size(302, 22)
        Me._searchItem11.Text = ""
        '
        Me._searchItem12.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._searchItem12.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem12.Name = ""
        Me._searchItem12.Size = New System.Drawing.Size(302, 22)
        Me._searchItem12.Text = ""
        '
        Me._searchItem13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._searchItem13.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem13.Name = ""
        Me._searchItem13.Size = New System.Drawing.Size(302, 22)
        Me._searchItem13.Text = ""
        '
        Me._searchItem14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._searchItem14.Image = CType(resources.GetObject(""), System.Drawing.Image)
        Me._searchItem14.Name = ""
        Me._searchItem14.Size = New System.Drawing.Size(302, 22)
        Me._searchItem14.Text = ""
        '
        Me._searchItem15.Font = New System.Drawing.Font("", 9.75!)
        Me._searchItem15.Name = ""
        Me._searchItem15.Size = New System.Drawing.Size(302, 22)
        Me._searchItem15.Text = ""
        '
        Me._searchItem16.Font = New System.Drawing.Font("", 9.75!)
        Me._searchItem16.Name = ""
        Me._searchItem16.Size = New System.Drawing.Size(302, 22)
        Me._searchItem16.Text = ""
        '
        Me._searchItem17.Font = New System.Drawing.Font("", 9.75!)
        Me._searchItem17.Name = ""
        Me._searchItem17.Size = New System.Drawing.Size(302, 22)
        Me._searchItem17.Text = ""
        '
        Me._listsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._listItem1, Me._listItem2, Me._listItem3, Me._listItem4, Me._listItem5, Me._listItem6, Me._listItem7, Me._listItem8})
        Me._listsMenu.Font = New System.Drawing.Font("", 11.25!)
        Me._listsMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._listsMenu.Image = CType(ImageResources.SearchImage, System.Drawing.Image)
        Me._listsMenu.Name = ""
        Me._listsMenu.Size = New System.Drawing.Size(70, 24)
        Me._listsMenu.Text = ""
        '
        Me._listItem1.Font = New System.Drawing.Font("", 9.75!)
        Me._listItem1.Name = ""
        Me._listItem1.Size = New System.Drawing.Size(200, 22)
        Me._listItem1.Text = ""
        '
        Me._listItem2.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._listItem2.Name = ""
        Me._listItem2.Size = New System.Drawing.Size(200, 22)
        Me._listItem2.Text = ""
        '
        Me._listItem3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._listItem3.Name = ""
        Me._listItem3.Size = New System.Drawing.Size(200, 22)
        Me._listItem3.Text = ""
        '
        Me._listItem4.Font = New System.Drawing.Font("", 9.75!)
        Me._listItem4.Name = ""
        Me._listItem4.Size = New System.Drawing.Size(200, 22)
        Me._listItem4.Text = ""
        '
        Me._listItem5.Font = New System.Drawing.Font("Georgia", 9.75!)
        Me._listItem5.Name = ""
        Me._listItem5.Size = New System.Drawing.Size(200, 22)
        Me._listItem5.Text = ""
        '
        Me._listItem6.Font = New System.Drawing.Font("", 9.75!)
        Me._listItem6.Name = ""
        Me._listItem6.Size = New System.Drawing.Size(200, 22)
        Me._listItem6.Text = ""
        '
        Me._listItem7.Font = New System.Drawing.Font("", 9.75!)
        Me._listItem7.Name = ""
        Me._listItem7.Size = New System.Drawing.Size(200, 22)
        Me._listItem7.Text = ""
        '
        Me._listItem8.Font = New System.Drawing.Font("", 9.75!)
        Me._listItem8.Name = ""
        Me._listItem8.Size = New System.Drawing.Size(200, 22)
        Me._listItem8.Text = ""
        '
        Me._toolsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._toolsItem01, Me._toolsItem02, Me._toolsItem03, Me._toolsItem04, Me._toolsItem05, Me._toolsItem06, Me._toolsItem07, Me._toolsItem08, Me._toolsItem09, Me._toolsItem10, Me._toolsItem11, Me._toolsItem12})
        Me._toolsMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._toolsMenu.Image = CType(ImageResources.ToolsMenuImage, System.Drawing.Image)
        Me._toolsMenu.Name = ""
        Me._toolsMenu.Size = New System.Drawing.Size(112, 24)
        Me._toolsMenu.Text = ""
        '
        Me._toolsItem01.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem01.Name = ""
        Me._toolsItem01.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem01.Text = ""
        '
        Me._toolsItem02.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem02.Name = ""
        Me._toolsItem02.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem02.Text = ""
        '
        Me._toolsItem03.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem03.Image = CType(ImageResources.ToolsItem03Image, System.Drawing.Image)
        Me._toolsItem03.Name = ""
        Me._toolsItem03.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem03.Text = ""
        '
        Me._toolsItem04.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem04.Name = ""
        Me._toolsItem04.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem04.Text = ""
        '
        Me._toolsItem05.Font = New System.Drawing.Font("", 9.75!)
        Me._toolsItem05.Name = ""
        Me._toolsItem05.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem05.Text = ""
        '
        Me._toolsItem06.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem06.Image = CType(ImageResources.ToolsItem06Image, System.Drawing.Image)
        Me._toolsItem06.Name = ""
        Me._toolsItem06.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem06.Text = ""
        '
        Me._toolsItem07.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem07.Name = ""
        Me._toolsItem07.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem07.Text = ""
        '
        Me._toolsItem08.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem08.Name = ""
        Me._toolsItem08.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem08.Text = ""
        '
        Me._toolsItem09.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem09.Name = ""
        Me._toolsItem09.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem09.Text = ""
        '
        Me._toolsItem10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._toolsItem10.Name = ""
        Me._toolsItem10.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem10.Text = ""
        '
        Me._toolsItem11.Font = New System.Drawing.Font("", 9.75!)
        Me._toolsItem11.Name = ""
        Me._toolsItem11.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem11.Text = ""
        '
        Me._toolsItem12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._toolsItem12.Name = ""
        Me._toolsItem12.Size = New System.Drawing.Size(188, 22)
        Me._toolsItem12.Text = ""
        '
        Me._helpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._helpItem01, Me._helpItem02, Me._helpItem03, Me._helpItem04, Me._helpItem05, Me._helpItem06, Me._helpItem07, Me._helpItem08, Me._helpItem09, Me._helpItem10, Me._helpItem11, Me._helpItem12, Me._helpItem13, Me._helpItem14, Me._helpItem15, Me._helpItem16, Me._helpItem17, Me._helpItem18, Me._helpItem19, Me._helpItem20, Me._helpItem21})
        Me._helpMenu.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._helpMenu.Image = CType(ImageResources.HelpMenuImage, System.Drawing.Image)
        Me._helpMenu.Name = ""
        Me._helpMenu.Size = New System.Drawing.Size(69, 24)
        Me._helpMenu.Text = ""
        '
        Me._helpItem01.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem01.Name = ""
        Me._helpItem01.Size = New System.Drawing.Size(196, 22)
        Me._helpItem01.Text = ""
        '
        Me._helpItem02.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem02.Image = CType(ImageResources.HelpItem02Image, System.Drawing.Image)
        Me._helpItem02.Name = ""
        Me._helpItem02.ShortcutKeys = CType((System.Windows.Forms.Keys.L Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me._helpItem02.Size = New System.Drawing.Size(196, 22)
        Me._helpItem02.Text = ""
        '
        Me._helpItem03.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem03.Name = ""
        Me._helpItem03.Size = New System.Drawing.Size(196, 22)
        Me._helpItem03.Text = ""
        '
        Me._helpItem04.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem04.Image = CType(ImageResources.HelpItem04Image, System.Drawing.Image)
        Me._helpItem04.Name = ""
        Me._helpItem04.Size = New System.Drawing.Size(196, 22)
        Me._helpItem04.Text = ""
        '
        Me._helpItem05.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem05.Name = ""
        Me._helpItem05.Size = New System.Drawing.Size(196, 22)
        Me._helpItem05.Text = ""
        '
        Me._helpItem06.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem06.Name = ""
        Me._helpItem06.Size = New System.Drawing.Size(196, 22)
        Me._helpItem06.Text = ""
        '
        Me._helpItem07.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem07.Name = ""
        Me._helpItem07.Size = New System.Drawing.Size(196, 22)
        Me._helpItem07.Text = ""
        '
        Me._helpItem08.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem08.Name = ""
        Me._helpItem08.Size = New System.Drawing.Size(196, 22)
        Me._helpItem08.Text = ""
        '
        Me._helpItem09.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem09.Name = ""
        Me._helpItem09.Size = New System.Drawing.Size(196, 22)
        Me._helpItem09.Text = ""
        '
        Me._helpItem10.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem10.Name = ""
        Me._helpItem10.Size = New System.Drawing.Size(196, 22)
        Me._helpItem10.Text = ""
        '
        Me._helpItem11.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem11.Name = ""
        Me._helpItem11.Size = New System.Drawing.Size(196, 22)
        Me._helpItem11.Text = ""
        '
        Me._helpItem12.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem12.Name = ""
        Me._helpItem12.Size = New System.Drawing.Size(196, 22)
        Me._helpItem12.Text = ""
        '
        Me._helpItem13.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem13.Name = ""
        Me._helpItem13.Size = New System.Drawing.Size(196, 22)
        Me._helpItem13.Text = ""
        '
        Me._helpItem14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._helpItem14.Name = ""
        Me._helpItem14.Size = New System.Drawing.Size(196, 22)
        Me._helpItem14.Text = ""
        '
        Me._helpItem15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._helpItem15.Name = ""
        Me._helpItem15.Size = New System.Drawing.Size(196, 22)
        Me._helpItem15.Text = ""
        '
        Me._helpItem16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._helpItem16.Name = ""
        Me._helpItem16.Size = New System.Drawing.Size(196, 22)
        Me._helpItem16.Text = ""
        '
        Me._helpItem17.Font = New System.Drawing.Font("", 9.75!)
        Me._helpItem17.Name = ""
        Me._helpItem17.Size = New System.Drawing.Size(196, 22)
        Me._helpItem17.Text = ""
        '
        Me._helpItem18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._helpItem18.Name = ""
        Me._helpItem18.Size = New System.Drawing.Size(196, 22)
        Me._helpItem18.Text = ""
        '
        Me._helpItem19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._helpItem19.Name = ""
        Me._helpItem19.Size = New System.Drawing.Size(196, 22)
        Me._helpItem19.Text = ""
        '
        Me._helpItem20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me._helpItem20.Name = ""
        Me._helpItem20.Size = New System.Drawing.Size(196, 22)
        Me._helpItem20.Text = ""
        '
        Me._helpItem21.Font = New System.Drawing.Font("", 9.75!)
        Me._helpItem21.Name = ""
        Me._helpItem21.Size = New System.Drawing.Size(196, 22)
        Me._helpItem21.Text = ""
        '
        Me._windowMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._windowItem1, Me._windowItem2, Me._windowItem3, Me._windowItem4, Me._windowItem5, Me._windowItem6})
        Me._windowMenu.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._windowMenu.Image = CType(ImageResources.WindowMenuImage, System.Drawing.Image)
        Me._windowMenu.Name = ""
        Me._windowMenu.Size = New System.Drawing.Size(88, 24)
        Me._windowMenu.Text = ""
        '
        Me._windowItem1.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem1.Image = CType(ImageResources.WindowItemImage, System.Drawing.Image)
        Me._windowItem1.Name = ""
        Me._windowItem1.Size = New System.Drawing.Size(193, 22)
        Me._windowItem1.Text = ""
        '
        Me._windowItem2.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem2.Image = CType(ImageResources.WindowItem2Image, System.Drawing.Image)
        Me._windowItem2.Name = ""
        Me._windowItem2.Size = New System.Drawing.Size(193, 22)
        Me._windowItem2.Text = ""
        '
        Me._windowItem3.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem3.Name = ""
        Me._windowItem3.Size = New System.Drawing.Size(193, 22)
        Me._windowItem3.Text = ""
        '
        Me._windowItem4.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem4.Name = ""
        Me._windowItem4.Size = New System.Drawing.Size(193, 22)
        Me._windowItem4.Text = ""
        '
        Me._windowItem5.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem5.Name = ""
        Me._windowItem5.Size = New System.Drawing.Size(193, 22)
        Me._windowItem5.Text = ""
        '
        Me._windowItem6.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._windowItem6.Image = CType(ImageResources.WindowItemImage, System.Drawing.Image)
        Me._windowItem6.Name = ""
        Me._windowItem6.ShortcutKeys = CType((System.Windows.Forms.Keys.T Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me._windowItem6.Size = New System.Drawing.Size(193, 22)
        Me._windowItem6.Text = ""
        '
        Me._viewMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._viewItem01, Me._viewItem02, Me._backupItem, Me._viewItem04, Me._viewItem05, Me._viewItem06, Me._viewItem07, Me._viewItem08, Me._viewItem09, Me._viewItem10, Me._viewItem11, Me._viewItem12, Me._viewItem13, Me._viewItem14})
        Me._viewMenu.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewMenu.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._viewMenu.Image = CType(ImageResources.ViewMenuImage, System.Drawing.Image)
        Me._viewMenu.Name = ""
        Me._viewMenu.Size = New System.Drawing.Size(76, 24)
        Me._viewMenu.Text = ""
        '
        Me._viewItem01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem01.Image = CType(ImageResources.ViewItem01Image, System.Drawing.Image)
        Me._viewItem01.Name = ""
        Me._viewItem01.Size = New System.Drawing.Size(204, 22)
        Me._viewItem01.Text = ""
        '
        Me._viewItem02.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem02.Image = CType(ImageResources.ViewItem02Image, System.Drawing.Image)
        Me._viewItem02.Name = ""
        Me._viewItem02.Size = New System.Drawing.Size(204, 22)
        Me._viewItem02.Text = ""
        '
        Me._backupItem.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._backupItem.Image = CType(ImageResources.BackupImage, System.Drawing.Image)
        Me._backupItem.Name = ""
        Me._backupItem.ShortcutKeys = CType((System.Windows.Forms.Keys.B Or System.Windows.Forms.Keys.Control), System.Windows.Forms.Keys)
        Me._backupItem.Size = New System.Drawing.Size(204, 22)
        Me._backupItem.Text = ""
        '
        Me._viewItem04.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem04.Name = ""
        Me._viewItem04.Size = New System.Drawing.Size(204, 22)
        Me._viewItem04.Text = ""
        '
        Me._viewItem05.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem05.Name = ""
        Me._viewItem05.Size = New System.Drawing.Size(204, 22)
        Me._viewItem05.Text = ""
        '
        Me._viewItem06.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem06.Name = ""
        Me._viewItem06.Size = New System.Drawing.Size(204, 22)
        Me._viewItem06.Text = ""
        '
        Me._viewItem07.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem07.Name = ""
        Me._viewItem07.Size = New System.Drawing.Size(204, 22)
        Me._viewItem07.Text = ""
        '
        Me._viewItem08.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem08.Name = ""
        Me._viewItem08.Size = New System.Drawing.Size(204, 22)
        Me._viewItem08.Text = ""
        '
        Me._viewItem09.Font = New System.Drawing.Font("", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem09.Name = ""
        Me._viewItem09.Size = New System.Drawing.Size(204, 22)
        Me._viewItem09.Text = ""
        '
        Me._viewItem10.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem10.Name = ""
        Me._viewItem10.Size = New System.Drawing.Size(204, 22)
        Me._viewItem10.Text = ""
        '
        Me._viewItem11.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._viewItem11.Name = ""
        Me._viewItem11.Size = New System.Drawing.Size(204, 22)
        Me._viewItem11.Text = ""
        '
        Me._viewItem12.Font = New System.Drawing.Font("", 9.75!)
        Me._viewItem12.Name = ""
        Me._viewItem12.Size = New System.Drawing.Size(204, 22)
        Me._viewItem12.Text = ""
        '
        Me._viewItem13.Font = New System.Drawing.Font("", 9.75!)
        Me._viewItem13.Name = ""
        Me._viewItem13.Size = New System.Drawing.Size(204, 22)
        Me._viewItem13.Text = ""
        '
        Me._viewItem14.Font = New System.Drawing.Font("", 9.75!)
        Me._viewItem14.Name = ""
        Me._viewItem14.Size = New System.Drawing.Size(204, 22)
        Me._viewItem14.Text = ""
        '
        Me._homeItem.Font = New System.Drawing.Font("", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._homeItem.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._homeItem.Image = CType(ImageResources.HomeImage, System.Drawing.Image)
        Me._homeItem.Name = ""
        Me._homeItem.ShortcutKeys = System.Windows.Forms.Keys.F12
        Me._homeItem.Size = New System.Drawing.Size(110, 24)
        Me._homeItem.Text = ""
        '
        Me._exitItem.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._exitItem.ForeColor = System.Drawing.Color.FromArgb(0, 0, 192)
        Me._exitItem.Image = CType(ImageResources.ExitImage, System.Drawing.Image)
        Me._exitItem.Name = ""
        Me._exitItem.Size = New System.Drawing.Size(78, 24)
        Me._exitItem.Text = ""
        '
        'LookupShort
        '
        Me._primaryCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._primaryCombo.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me._primaryCombo.Font = New System.Drawing.Font("Browallia New", 9.75!, System.Drawing.FontStyle.Bold)
        Me._primaryCombo.ForeColor = System.Drawing.Color.Navy
        Me._primaryCombo.FormattingEnabled = True
        Me._primaryCombo.Location = New System.Drawing.Point(1122, 2)
        Me._primaryCombo.Name = "LookupShort"
        Me._primaryCombo.Size = New System.Drawing.Size(109, 23)
        Me._primaryCombo.TabIndex = 1
        Me._primaryCombo.TabStop = False
        '
        'cmbMesin
        '
        Me._secondaryCombo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._secondaryCombo.BackColor = System.Drawing.Color.FromArgb(255, 255, 192)
        Me._secondaryCombo.Font = New System.Drawing.Font("Browallia New", 9.75!, System.Drawing.FontStyle.Bold)
        Me._secondaryCombo.ForeColor = System.Drawing.Color.Navy
        Me._secondaryCombo.FormattingEnabled = True
        Me._secondaryCombo.Location = New System.Drawing.Point(861, 2)
        Me._secondaryCombo.Name = "cmbMesin"
        Me._secondaryCombo.Size = New System.Drawing.Size(257, 23)
        Me._secondaryCombo.TabIndex = 15
        Me._secondaryCombo.TabStop = False
        '
        'Panel1
        '
        Me._contentPanel.BackgroundImage = CType(ImageResources.Lumba_Kuda__9_, System.Drawing.Image)
        Me._contentPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me._contentPanel.Controls.Add(Me.btnSampah)
        Me._contentPanel.Controls.Add(Me.btnBayar)
        Me._contentPanel.Controls.Add(Me.btnPenobatan)
        Me._contentPanel.Controls.Add(Me.btnResitKasar)
        Me._contentPanel.Controls.Add(Me.btnResitPendeposit)
        Me._contentPanel.Controls.Add(Me.btnPembayaranDeposit)
        Me._contentPanel.Controls.Add(Me.btnLadang)
        Me._contentPanel.Controls.Add(Me.btnResitTakResmi)
        Me._contentPanel.Controls.Add(Me.btnResit)
        Me._contentPanel.Controls.Add(Me.btnLeftTab5)
        Me._contentPanel.Controls.Add(Me.btnLeftTab4)
        Me._contentPanel.Controls.Add(Me.btnLeftTab3)
        Me._contentPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._contentPanel.Location = New System.Drawing.Point(0, 28)
        Me._contentPanel.Name = "Panel1"
        Me._contentPanel.Size = New System.Drawing.Size(1234, 533)
        Me._contentPanel.TabIndex = 17
        '
        'btnSampah
        '
        Me.btnSampah.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSampah.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSampah.Appearance.Options.UseFont = True
        Me.btnSampah.ImageOptions.Image = CType(resources.GetObject("btnSampah.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSampah.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnSampah.Location = New System.Drawing.Point(12, 73)
        Me.btnSampah.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btnSampah.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnSampah.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSampah.Name = "btnSampah"
        Me.btnSampah.Size = New System.Drawing.Size(70, 70)
        Me.btnSampah.TabIndex = 1
        Me.btnSampah.Text = "Sampah"
        Me.btnSampah.Visible = False
        '
        'btnBayar
        '
        Me.btnBayar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBayar.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBayar.Appearance.Options.UseFont = True
        Me.btnBayar.ImageOptions.Image = CType(resources.GetObject("btnBayar.ImageOptions.Image"), System.Drawing.Image)
        Me.btnBayar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnBayar.Location = New System.Drawing.Point(12, 149)
        Me.btnBayar.LookAndFeel.SkinName = "Money Twins"
        Me.btnBayar.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnBayar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnBayar.Name = "btnBayar"
        Me.btnBayar.Size = New System.Drawing.Size(70, 70)
        Me.btnBayar.TabIndex = 2
        Me.btnBayar.Text = "Bayar"
        Me.btnBayar.Visible = False
        '
        'btnPenobatan
        '
        Me.btnPenobatan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnPenobatan.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPenobatan.Appearance.Options.UseFont = True
        Me.btnPenobatan.ImageOptions.Image = CType(resources.GetObject("btnPenobatan.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPenobatan.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPenobatan.Location = New System.Drawing.Point(12, 225)
        Me.btnPenobatan.LookAndFeel.SkinName = "Office 2010 Black"
        Me.btnPenobatan.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnPenobatan.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPenobatan.Name = "btnPenobatan"
        Me.btnPenobatan.Size = New System.Drawing.Size(70, 70)
        Me.btnPenobatan.TabIndex = 1
        Me.btnPenobatan.Text = "Penobatan"
        Me.btnPenobatan.Visible = False
        '
        'btnResitKasar
        '
        Me.btnResitKasar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResitKasar.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResitKasar.Appearance.Options.UseFont = True
        Me.btnResitKasar.ImageOptions.Image = CType(resources.GetObject("btnResitKasar.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResitKasar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnResitKasar.Location = New System.Drawing.Point(1154, 311)
        Me.btnResitKasar.LookAndFeel.SkinName = "Caramel"
        Me.btnResitKasar.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnResitKasar.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnResitKasar.Name = "btnResitKasar"
        Me.btnResitKasar.Size = New System.Drawing.Size(70, 70)
        Me.btnResitKasar.TabIndex = 10
        Me.btnResitKasar.Text = "Resit Kasar"
        Me.btnResitKasar.Visible = False
        '
        'btnResitPendeposit
        '
        Me.btnResitPendeposit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResitPendeposit.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResitPendeposit.Appearance.Options.UseFont = True
        Me.btnResitPendeposit.ImageOptions.Image = CType(resources.GetObject("btnResitPendeposit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResitPendeposit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnResitPendeposit.Location = New System.Drawing.Point(1154, 387)
        Me.btnResitPendeposit.LookAndFeel.SkinName = "The Bezier"
        Me.btnResitPendeposit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnResitPendeposit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnResitPendeposit.Name = "btnResitPendeposit"
        Me.btnResitPendeposit.Size = New System.Drawing.Size(70, 70)
        Me.btnResitPendeposit.TabIndex = 11
        Me.btnResitPendeposit.Text = "Resit Pendeposit"
        Me.btnResitPendeposit.Visible = False
        '
        'btnPembayaranDeposit
        '
        Me.btnPembayaranDeposit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPembayaranDeposit.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPembayaranDeposit.Appearance.Options.UseFont = True
        Me.btnPembayaranDeposit.ImageOptions.Image = CType(resources.GetObject("btnPembayaranDeposit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPembayaranDeposit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnPembayaranDeposit.Location = New System.Drawing.Point(1154, 235)
        Me.btnPembayaranDeposit.LookAndFeel.SkinName = "The Bezier"
        Me.btnPembayaranDeposit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnPembayaranDeposit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPembayaranDeposit.Name = "btnPembayaranDeposit"
        Me.btnPembayaranDeposit.Size = New System.Drawing.Size(70, 70)
        Me.btnPembayaranDeposit.TabIndex = 9
        Me.btnPembayaranDeposit.Text = "Pembayaran Deposit"
        Me.btnPembayaranDeposit.Visible = False
        '
        'btnLadang
        '
        Me.btnLadang.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLadang.Appearance.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLadang.Appearance.Options.UseFont = True
        Me.btnLadang.ImageOptions.Image = CType(ImageResources.LadangImage, System.Drawing.Image)
        Me.btnLadang.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnLadang.Location = New System.Drawing.Point(1154, 159)
        Me.btnLadang.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.btnLadang.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnLadang.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnLadang.Name = "btnLadang"
        Me.btnLadang.Size = New System.Drawing.Size(70, 70)
        Me.btnLadang.TabIndex = 8
        Me.btnLadang.Text = "Ladang"
        Me.btnLadang.Visible = False
        '
        'btnResitTakResmi
        '
        Me.btnResitTakResmi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResitTakResmi.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResitTakResmi.Appearance.Options.UseFont = True
        Me.btnResitTakResmi.ImageOptions.Image = CType(ImageResources.ResitTakResmiImage, System.Drawing.Image)
        Me.btnResitTakResmi.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnResitTakResmi.Location = New System.Drawing.Point(1154, 84)
        Me.btnResitTakResmi.LookAndFeel.SkinName = "The Bezier"
        Me.btnResitTakResmi.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnResitTakResmi.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnResitTakResmi.Name = "btnResitTakResmi"
        Me.btnResitTakResmi.Size = New System.Drawing.Size(70, 70)
        Me.btnResitTakResmi.TabIndex = 7
        Me.btnResitTakResmi.Text = "Resit Tak Resmi"
        Me.btnResitTakResmi.Visible = False
        '
        'btnResit
        '
        Me.btnResit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResit.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResit.Appearance.Options.UseFont = True
        Me.btnResit.ImageOptions.Image = CType(resources.GetObject("btnResit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnResit.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnResit.Location = New System.Drawing.Point(1154, 9)
        Me.btnResit.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.btnResit.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnResit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnResit.Name = "btnResit"
        Me.btnResit.Size = New System.Drawing.Size(70, 70)
        Me.btnResit.TabIndex = 6
        Me.btnResit.Text = "Resit"
        Me.btnResit.Visible = False
        '
        Me.btnLeftTab5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLeftTab5.Appearance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftTab5.Appearance.Options.UseFont = True
        Me.btnLeftTab5.ImageOptions.Image = CType(ImageResources.LeftTab5Image, System.Drawing.Image)
        Me.btnLeftTab5.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnLeftTab5.Location = New System.Drawing.Point(12, 453)
        Me.btnLeftTab5.LookAndFeel.SkinName = "Office 2010 Silver"
        Me.btnLeftTab5.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnLeftTab5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnLeftTab5.Name = ""
        Me.btnLeftTab5.Size = New System.Drawing.Size(70, 70)
        Me.btnLeftTab5.TabIndex = 5
        Me.btnLeftTab5.Text = ""
        Me.btnLeftTab5.Visible = False
        '
        Me.btnLeftTab4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLeftTab4.Appearance.Font = New System.Drawing.Font("Calibri", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftTab4.Appearance.Options.UseFont = True
        Me.btnLeftTab4.ImageOptions.Image = CType(ImageResources.LeftTab4Image, System.Drawing.Image)
        Me.btnLeftTab4.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnLeftTab4.Location = New System.Drawing.Point(12, 377)
        Me.btnLeftTab4.LookAndFeel.SkinName = "Caramel"
        Me.btnLeftTab4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnLeftTab4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnLeftTab4.Name = ""
        Me.btnLeftTab4.Size = New System.Drawing.Size(70, 70)
        Me.btnLeftTab4.TabIndex = 4
        Me.btnLeftTab4.Text = ""
        Me.btnLeftTab4.Visible = False
        '
        Me.btnLeftTab3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLeftTab3.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLeftTab3.Appearance.Options.UseFont = True
        Me.btnLeftTab3.ImageOptions.Image = CType(ImageResources.LeftTab3Image, System.Drawing.Image)
        Me.btnLeftTab3.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.btnLeftTab3.Location = New System.Drawing.Point(12, 301)
        Me.btnLeftTab3.LookAndFeel.SkinName = "Caramel"
        Me.btnLeftTab3.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.btnLeftTab3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnLeftTab3.Name = ""
        Me.btnLeftTab3.Size = New System.Drawing.Size(70, 70)
        Me.btnLeftTab3.TabIndex = 3
        Me.btnLeftTab3.Text = ""
        Me.btnLeftTab3.Visible = False
        '
        'XtraTabbedMdiManager1
        '
        Me._tabbedMdiManager.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InActiveTabPageHeader
        Me._tabbedMdiManager.MdiParent = Me
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(ImageResources.Lumba_K, System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1234, 561)
        Me.Controls.Add(Me._contentPanel)
        Me.Controls.Add(Me._secondaryCombo)
        Me.Controls.Add(Me._primaryCombo)
        Me.Controls.Add(Me._mainMenu)
        Me.DoubleBuffered = True
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me._mainMenu
        Me.Name = "FrmMain"
        Me.Text = "Client Info"
        Me.Icon = ImageResources.Applications
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me._mainMenu.ResumeLayout(False)
        Me._mainMenu.PerformLayout()
        Me._contentPanel.ResumeLayout(False)
        CType(Me._tabbedMdiManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _mainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reportsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _primaryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _helpItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _exitItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _backupItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _homeItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _secondaryCombo As System.Windows.Forms.ComboBox
    Friend WithEvents _toolsItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reportItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reportItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reportItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _reportItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem03 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem04 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _windowItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toggleContentItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _contentPanel As System.Windows.Forms.Panel
    Friend WithEvents _tabbedMdiManager As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents _searchItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem01 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem09 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnLeftTab3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnResitTakResmi As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnResit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLeftTab5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLeftTab4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnLadang As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPembayaranDeposit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnResitKasar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnResitPendeposit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _helpItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem02 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _viewItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnSampah As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBayar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPenobatan As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents _listsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem05 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem06 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem07 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem26 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem27 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem08 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolsItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _listItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _searchItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _fileItem28 As System.Windows.Forms.ToolStripMenuItem

End Class
