Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

' RecordEntryForm4's view. Its pieces declare the controls and call InitializeComponent, which the first
' commit does not hold; this one creates the controls the code uses in the plainest layout
' (CreateDeclaredControls), creates its data access objects and wires the load, buttons and list of the
' piece that names them (RecordEntryForm4.ContainerInvoice: the container voucher list).
Partial Public Class RecordEntryForm4
    Inherits System.Windows.Forms.Form

    ' Used by the pieces and declared by none.
    Friend PartnerLookup, ParentLookup As LookUpEdit
    ''' <summary>
    ''' This is a DevExpress SearchLookUpEdit with no initializer, so it is Nothing until something
    ''' assigns it. Friend access lets any code in the assembly reach it, not only this class's
    ''' pieces.
    ''' </summary>
    Friend ActiveSearchLookup As SearchLookUpEdit
    ''' <summary>
    ''' One statement declares three TextBox fields, and all three start as Nothing. Any piece that
    ''' reads their Text before they are created gets a NullReferenceException.
    ''' </summary>
    Friend RecordIdBox, IdTextBox, ResultBox As TextBox
    ''' <summary>
    ''' InitializeComponent below wires no Click handler to Button07; only the Add, Edit, Save,
    ''' Delete and Undo buttons get one.
    ''' </summary>
    Friend Button07 As Button
    ''' <summary>
    ''' This GridView field is separate from RecordGridView. The FocusedRowChanged, DoubleClick and
    ''' KeyDown handlers are attached to RecordGridView, so they do not fire for a view held only
    ''' here.
    ''' </summary>
    Friend _mainGridView As GridView
    ''' <summary>
    ''' This dialog is not put into _components in InitializeComponent, so that container does not
    ''' dispose it.
    ''' </summary>
    Friend _openFileDialog As OpenFileDialog
    ''' <summary>
    ''' This is the only field here with an initializer. It runs when the form is constructed, so
    ''' _settingsData holds an empty DataSet rather than Nothing until something reassigns it.
    ''' </summary>
    Private _settingsData As New DataSet

    ' The names the pieces give their procedures, parameters, captions and lookups without holding the
    ' texts (hidden strings, see the README): each stands for its own name.
    Private Const giao As String = "giao", giophutgiay As String = "giophutgiay", hbqu As String = "hbqu", hbqv As String = "hbqv", hbqw As String = "hbqw", hbqx As String = "hbqx"
    ''' <summary>
    ''' Each statement declares six constants separated by commas. Being Const, each value is
    ''' compiled into every place it is used, in whichever piece of the class uses it.
    ''' </summary>
    Private Const hbqy As String = "hbqy", hbqz As String = "hbqz", hbra As String = "hbra", hbrb As String = "hbrb", hbrc As String = "hbrc", hbrd As String = "hbrd"
    Private Const hbre As String = "hbre", hbrf As String = "hbrf", hbrg As String = "hbrg", hbro As String = "hbro", hbrq As String = "hbrq", hbrs As String = "hbrs"
    Private Const hbru As String = "hbru", hbrv As String = "hbrv", hbrw As String = "hbrw", hbrx As String = "hbrx", hbry As String = "hbry", hbrz As String = "hbrz"
    Private Const hbsb As String = "hbsb", hbsc As String = "hbsc", hbsd As String = "hbsd", hbse As String = "hbse", hbsf As String = "hbsf", hbsg As String = "hbsg"
    Private Const hbsh As String = "hbsh", hbsi As String = "hbsi", hbsj As String = "hbsj", hbsk As String = "hbsk", hbsl As String = "hbsl", hbsm As String = "hbsm"
    Private Const hbsn As String = "hbsn", hbso As String = "hbso", hbsp As String = "hbsp", hbsq As String = "hbsq", hbsr As String = "hbsr", hbss As String = "hbss"
    ''' <summary>
    ''' The constants are Private, so every partial piece of RecordEntryForm4 can use them but no
    ''' other class can. The Friend fields above, by contrast, are visible to the whole assembly.
    ''' </summary>
    Private Const hbst As String = "hbst", hbsu As String = "hbsu", hbsv As String = "hbsv", hbsx As String = "hbsx", hbsy As String = "hbsy", hbsz As String = "hbsz"
    Private Const hbta As String = "hbta", hbtb As String = "hbtb", hbtc As String = "hbtc", hbtd As String = "hbtd", hbte As String = "hbte", hbtf As String = "hbtf"
    Private Const hbtg As String = "hbtg", hbth As String = "hbth", hbti As String = "hbti", hbtj As String = "hbtj", hbtk As String = "hbtk", hbtl As String = "hbtl"
    Private Const hbtm As String = "hbtm", hbtn As String = "hbtn", hbto As String = "hbto", hbtp As String = "hbtp", hbua As String = "hbua", hbub As String = "hbub"
    Private Const hbuc As String = "hbuc", hbud As String = "hbud", hbue As String = "hbue", hbuf As String = "hbuf", hbug As String = "hbug", hbuh As String = "hbuh"
    Private Const hbui As String = "hbui", hbuj As String = "hbuj", hbuk As String = "hbuk", hbul As String = "hbul", hbum As String = "hbum", hbun As String = "hbun"
    Private Const hbuo As String = "hbuo", hbup As String = "hbup", hbuq As String = "hbuq", hbur As String = "hbur", hbus As String = "hbus", hbut As String = "hbut"
    Private Const hbuu As String = "hbuu", hbuv As String = "hbuv", hbuw As String = "hbuw", hbux As String = "hbux", hbuy As String = "hbuy", hbuz As String = "hbuz"
    Private Const hbva As String = "hbva", hbvb As String = "hbvb", hbvc As String = "hbvc", hbvd As String = "hbvd", hbve As String = "hbve", hbvf As String = "hbvf"
    Private Const hbvg As String = "hbvg", hbvh As String = "hbvh", hbvi As String = "hbvi", hbvj As String = "hbvj", hbvk As String = "hbvk", hbvl As String = "hbvl"
    ''' <summary>
    ''' Each value equals its constant's own name. If a rename tool changes an identifier, the
    ''' string literal keeps the old text, so value and name drift apart unless the literal is
    ''' edited too.
    ''' </summary>
    Private Const hbvm As String = "hbvm", hbvn As String = "hbvn", hbvo As String = "hbvo", hbvp As String = "hbvp", hbvq As String = "hbvq", hbvr As String = "hbvr"
    Private Const hbvs As String = "hbvs", hbvt As String = "hbvt", hbvu As String = "hbvu", hbvv As String = "hbvv", hbvw As String = "hbvw", hbvx As String = "hbvx"
    Private Const hbvy As String = "hbvy", hbvz As String = "hbvz", hbwa As String = "hbwa", hbwb As String = "hbwb", hbwc As String = "hbwc", hbwd As String = "hbwd"
    Private Const hbwe As String = "hbwe", hbwf As String = "hbwf", hbwg As String = "hbwg", hbwh As String = "hbwh", hbwi As String = "hbwi", hbwj As String = "hbwj"
    Private Const hbwk As String = "hbwk", hbwl As String = "hbwl", hbwm As String = "hbwm", hbwn As String = "hbwn", hbwo As String = "hbwo", hbwp As String = "hbwp"
    Private Const hbwq As String = "hbwq", hbwr As String = "hbwr", hbws As String = "hbws", hbwt As String = "hbwt", hbwu As String = "hbwu", hbwv As String = "hbwv"
    Private Const hbww As String = "hbww", hbwx As String = "hbwx", hbwy As String = "hbwy", hbwz As String = "hbwz", hbxa As String = "hbxa", hbxb As String = "hbxb"
    Private Const hbxc As String = "hbxc", hbxd As String = "hbxd", hbxe As String = "hbxe", hbxf As String = "hbxf", hbxg As String = "hbxg", hbxh As String = "hbxh"
    Private Const hbxi As String = "hbxi", hbxj As String = "hbxj", hbxk As String = "hbxk", hbxl As String = "hbxl", hbxm As String = "hbxm", hbxn As String = "hbxn"
    Private Const hbxo As String = "hbxo", hbxp As String = "hbxp", hbxq As String = "hbxq", hbxr As String = "hbxr", hbxs As String = "hbxs", hbxt As String = "hbxt"
    ''' <summary>
    ''' Adding a constant means adding one more name-equals-text entry. The name must not already be
    ''' declared in any piece of the class, or the compiler reports a duplicate.
    ''' </summary>
    Private Const hbxu As String = "hbxu", hbxv As String = "hbxv", hbxw As String = "hbxw", hbxx As String = "hbxx", hbxy As String = "hbxy", hbxz As String = "hbxz"
    Private Const hbya As String = "hbya", hbyb As String = "hbyb", hbyc As String = "hbyc", hbyd As String = "hbyd", hbye As String = "hbye", hbyf As String = "hbyf"
    Private Const hbyg As String = "hbyg", hbyh As String = "hbyh", hbyi As String = "hbyi", hbyk As String = "hbyk", hbyl As String = "hbyl", hbym As String = "hbym"
    Private Const hbyn As String = "hbyn", hbyo As String = "hbyo", hbyp As String = "hbyp", hbyq As String = "hbyq", hbyr As String = "hbyr", hbys As String = "hbys"
    Private Const hbyt As String = "hbyt", hbyu As String = "hbyu", hbyv As String = "hbyv", hbyw As String = "hbyw", hbyx As String = "hbyx", hbyy As String = "hbyy"
    Private Const hbyz As String = "hbyz", hbza As String = "hbza", hbzb As String = "hbzb", hbzc As String = "hbzc", hbzd As String = "hbzd", hbze As String = "hbze"
    Private Const hbzf As String = "hbzf", hbzg As String = "hbzg", hbzh As String = "hbzh", hbzi As String = "hbzi", hbzj As String = "hbzj", hbzk As String = "hbzk"
    Private Const hbzl As String = "hbzl", hbzn As String = "hbzn", hbzo As String = "hbzo", hbzp As String = "hbzp", hbzq As String = "hbzq", hbzs As String = "hbzs"
    Private Const hbzt As String = "hbzt", hbzu As String = "hbzu", hbzv As String = "hbzv", hbzw As String = "hbzw", hbzx As String = "hbzx", hbzz As String = "hbzz"
    ''' <summary>
    ''' VB identifiers are case-insensitive, while the string values keep their case, so HoTen
    ''' yields "HoTen". No other member in any piece may share one of these names while differing
    ''' only in case.
    ''' </summary>
    Private Const hje As String = "hje", hmj As String = "hmj", HoTen As String = "HoTen", iaa As String = "iaa", iab As String = "iab", iac As String = "iac"
    Private Const iad As String = "iad", iae As String = "iae", iaf As String = "iaf", iag As String = "iag", iah As String = "iah", iai As String = "iai"
    Private Const iaj As String = "iaj", iak As String = "iak", ial As String = "ial", iam As String = "iam", ian As String = "ian", iao As String = "iao"
    Private Const iap As String = "iap", ibe As String = "ibe", ibf As String = "ibf", ibg As String = "ibg", ibh As String = "ibh", ibi As String = "ibi"
    Private Const ibj As String = "ibj", ibk As String = "ibk", ibl As String = "ibl", ibm As String = "ibm", ibn As String = "ibn", ibo As String = "ibo"
    Private Const ibp As String = "ibp", ibq As String = "ibq", ibr As String = "ibr", ibs As String = "ibs", ibt As String = "ibt", ibu As String = "ibu"
    Private Const ibv As String = "ibv", ibw As String = "ibw", ibx As String = "ibx", iby As String = "iby", ibz As String = "ibz", ica As String = "ica"
    Private Const icb As String = "icb", icc As String = "icc", icd As String = "icd", ice As String = "ice", icf As String = "icf", icg As String = "icg"
    Private Const ich As String = "ich", ici As String = "ici", icj As String = "icj", ick As String = "ick", icl As String = "icl", icm As String = "icm"
    ''' <summary>
    ''' Underscores and mixed case carry into the value exactly as written, so lk_XeTruyen yields
    ''' "lk_XeTruyen" with both capitals kept.
    ''' </summary>
    Private Const icn As String = "icn", ico As String = "ico", iep As String = "iep", lk_nguon As String = "lk_nguon", lk_xe As String = "lk_xe", lk_XeTruyen As String = "lk_XeTruyen"
    ''' <summary>
    ''' N1, N13 and N14 are string constants, so N13 yields the three-character text "N13", not the
    ''' number thirteen.
    ''' </summary>
    Private Const maNguon As String = "maNguon", MaNV As String = "MaNV", MaXe As String = "MaXe", N1 As String = "N1", N13 As String = "N13", N14 As String = "N14"
    ''' <summary>
    ''' These are the last of the name constants. InitializeComponent, which follows, creates the
    ''' three DataAccess3 objects and the controls before it attaches any handler, because
    ''' AddHandler on a control that is still Nothing throws.
    ''' </summary>
    Private Const Ngu As String = "Ngu", nhan As String = "nhan", nhap As String = "nhap"

    Private Sub InitializeComponent()
        _components = New System.ComponentModel.Container()
        DbHelper = New DataAccess3
        _db = New DataAccess3
        _dataAccess = New DataAccess3
        CreateDeclaredControls(Me)
        AddHandler Me.Load, AddressOf HandleFormLoad
        AddHandler AddButton.Click, AddressOf HandleAddClick
        AddHandler EditButton.Click, AddressOf HandleEditClick
        AddHandler SaveButton.Click, AddressOf HandleSaveClick
        AddHandler DeleteButton.Click, AddressOf HandleDeleteClick
        AddHandler UndoButton.Click, AddressOf HandleCancelClick
        AddHandler RecordGridView.FocusedRowChanged, AddressOf HandleGridFocusedRowChanged
        AddHandler RecordGridView.DoubleClick, AddressOf HandleGridDoubleClick
        AddHandler RecordGridView.KeyDown, AddressOf HandleGridKeyDown
    End Sub
End Class
