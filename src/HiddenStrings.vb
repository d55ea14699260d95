' Holders of the program's hidden strings: stored-procedure and parameter names, column names, SQL
' texts and messages that the code reads through a key or a member name instead of writing them out.
' The repository does not hold those texts and nothing here decodes them. Each holder returns a
' stand-in made only from what it is given: a keyed member returns its key as decimal text (the same
' key always gives the same text), and a named member returns its own name. The jobs that send these
' names to the database or show them therefore do not work; see the README.

' [Module].up ... ut(Of T)(key), Text1-5, ReadStringA-E; unqualified up ... ut(key), InputbyVal(key) and DataVal(key).
Friend Module [Module]

    ''' <summary>
    ''' Turns the key into decimal text with CStr, boxes it as Object, then converts that Object to
    ''' T. The detour through Object is needed because Visual Basic allows no direct conversion from
    ''' String to an unconstrained type parameter. With T as String the caller gets the digits
    ''' unchanged: key 4711 gives "4711" and key -3 gives "-3".
    ''' </summary>
    Public Function up(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Has the same body as up(Of T), so the two differ only in name. Equal keys give equal text
    ''' across them: uq(Of String)(7) and up(Of String)(7) both return "7".
    ''' </summary>
    Public Function uq(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Keeps no state between calls, so the result depends on the key alone and does not change
    ''' with call order or with how often it is called.
    ''' </summary>
    Public Function ur(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Every Long has a text form, so no key makes the CStr step fail. Long.MinValue gives
    ''' "-9223372036854775808".
    ''' </summary>
    Public Function us(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' The caller fixes T with an explicit type argument, because no argument of type T exists from
    ''' which it could be inferred.
    ''' </summary>
    Public Function ut(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Text1 is also declared on StringPool. Outside that class, an unqualified call reaches this
    ''' module member, while the StringPool one must be written with its class name.
    ''' </summary>
    Public Function Text1(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Follows the same conversion as up(Of T). Distinct keys give distinct digit strings, so key
    ''' 10 and key 100 stay apart as "10" and "100".
    ''' </summary>
    Public Function Text2(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function Text3(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function Text4(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function Text5(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Key is declared as Long, so Integer, Short or Byte arguments widen into it without a cast. A
    ''' Double argument would need an explicit conversion.
    ''' </summary>
    Public Function ReadStringA(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function ReadStringB(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function ReadStringC(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Matches ReadStringA through ReadStringC in body, so swapping one of these names for another
    ''' at a call site leaves the returned value unchanged.
    ''' </summary>
    Public Function ReadStringD(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Function ReadStringE(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Non-generic overload of up. A call with no type argument, such as up(12), lands here because
    ''' T in the generic overload cannot be inferred from a Long, and it returns "12" as a String.
    ''' </summary>
    Public Function up(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Function uq(ByVal key As Long) As String
        Return CStr(key)
    End Function

    ''' <summary>
    ''' Like up(key), it returns String with no conversion step. Writing ur(Of String)(key) instead
    ''' reaches the generic overload and yields the same text.
    ''' </summary>
    Public Function ur(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Function us(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Function ut(ByVal key As Long) As String
        Return CStr(key)
    End Function

    ''' <summary>
    ''' Depends only on its key, like the other keyed members: InputbyVal(250) returns "250" on
    ''' every call.
    ''' </summary>
    Public Function InputbyVal(ByVal key As Long) As String
        Return CStr(key)
    End Function

    ''' <summary>
    ''' A zero key returns "0" and a negative key keeps its minus sign, so no key produces text
    ''' without digits.
    ''' </summary>
    Public Function DataVal(ByVal key As Long) As String
        Return CStr(key)
    End Function
End Module

' Txt.One ... Five(Of T)(key).
Friend NotInheritable Class Txt

    ''' <summary>
    ''' The private constructor and NotInheritable together leave the Shared members as the only way
    ''' to use Txt. No instance can be made from outside, and no subclass can be declared.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Uses the same key-to-text-to-T conversion as the module's generic members. A call must name
    ''' the class, as in Txt.One(Of String)(5), which returns "5".
    ''' </summary>
    Public Shared Function One(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Two(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Three(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Four(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Identical in body to One through Four, so the member chosen at a call site has no effect on
    ''' the text produced for a given key.
    ''' </summary>
    Public Shared Function Five(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function
End Class

' StringPool.Text1 ... Text5(Of T)(key).
Friend NotInheritable Class StringPool

    ''' <summary>
    ''' Cannot be instantiated from outside, so StringPool.Text1 and its siblings are always reached
    ''' through the class name rather than through an instance.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Has the same name as the module's Text1(Of T) and the same body. Either one returns "42" for
    ''' key 42, so the qualified and unqualified forms agree.
    ''' </summary>
    Public Shared Function Text1(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Text2(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Text3(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function Text4(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    ''' <summary>
    ''' Boxes and converts the text exactly as Text1 does. Only the name differs.
    ''' </summary>
    Public Shared Function Text5(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function
End Class

' StringTable.GetA ... GetE(Of T)(key).
Friend NotInheritable Class StringTable

    ''' <summary>
    ''' Like the other holder classes, StringTable has only Shared members and a private
    ''' constructor, so no instance can be made.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' GetA(Of String)(9) returns "9". Other members of this class and of the module give the same
    ''' text for the same key.
    ''' </summary>
    Public Shared Function GetA(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function GetB(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function GetC(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function GetD(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function GetE(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function
End Class

' ProtectedText.ReadA ... ReadE(Of T)(key).
Friend NotInheritable Class ProtectedText

    ''' <summary>
    ''' The private constructor keeps ProtectedText from being instantiated, so its members are used
    ''' only as ProtectedText.ReadA and so on.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Uses the same conversion as the other generic holders: decimal text of the key, boxed as
    ''' Object, then converted to T.
    ''' </summary>
    Public Shared Function ReadA(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function ReadB(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function ReadC(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function ReadD(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function

    Public Shared Function ReadE(Of T)(ByVal key As Long) As T
        Return CType(CObj(CStr(key)), T)
    End Function
End Class

' Constants.up ... ut(key). The name hides Microsoft.VisualBasic.Constants: write vbCrLf and the like
' unqualified, or through ControlChars.
Friend NotInheritable Class Constants

    ''' <summary>
    ''' The private constructor and NotInheritable leave Constants usable only through its Shared
    ''' members, for example Constants.up(3).
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Returns String directly and has no generic overload, unlike the module's up. Callers that
    ''' need another type must convert the text themselves.
    ''' </summary>
    Public Shared Function up(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Shared Function uq(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Shared Function ur(ByVal key As Long) As String
        Return CStr(key)
    End Function

    Public Shared Function us(ByVal key As Long) As String
        Return CStr(key)
    End Function

    ''' <summary>
    ''' Gives the same text as the module's ut(key) for the same key, so a call that resolves to
    ''' either one produces the same result.
    ''' </summary>
    Public Shared Function ut(ByVal key As Long) As String
        Return CStr(key)
    End Function
End Class

' nc.* (DataEntryForm6.UpdateAndSetup.vb).
Friend NotInheritable Class nc

    ''' <summary>
    ''' Holds only Const fields, so no instance is needed and the private constructor prevents one
    ''' from being made.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Each constant's value repeats its name, so nc.bahj yields "bahj". The names stay in
    ''' alphabetical order, and a duplicate name, compared without regard to case in Visual Basic,
    ''' will not compile.
    ''' </summary>
    Public Const bahj As String = "bahj"
    Public Const bbws As String = "bbws"
    Public Const bbz As String = "bbz"
    Public Const bbzb As String = "bbzb"
    Public Const bci As String = "bci"
    Public Const bcnm As String = "bcnm"
    Public Const bcox As String = "bcox"
    Public Const bfgi As String = "bfgi"
    Public Const bfgs As String = "bfgs"
    Public Const bfh As String = "bfh"
    Public Const bfhr As String = "bfhr"
    Public Const bftp As String = "bftp"
    Public Const bftw As String = "bftw"
    Public Const bfv As String = "bfv"
    Public Const bhv As String = "bhv"
    Public Const bil As String = "bil"
    Public Const bjbp As String = "bjbp"
    Public Const bjnj As String = "bjnj"
    Public Const bjo As String = "bjo"
    Public Const bke As String = "bke"
    Public Const bkv As String = "bkv"
    Public Const blfo As String = "blfo"
    Public Const bmc As String = "bmc"
    Public Const bmh As String = "bmh"
    Public Const bmw As String = "bmw"
    Public Const bnk As String = "bnk"
    Public Const bobl As String = "bobl"
    Public Const bofa As String = "bofa"
    Public Const boha As String = "boha"
    Public Const bohg As String = "bohg"
    Public Const bojm As String = "bojm"
    Public Const bol As String = "bol"
    Public Const bomg As String = "bomg"
    Public Const bomt As String = "bomt"
    Public Const bonq As String = "bonq"
    Public Const bonv As String = "bonv"
    Public Const bopa As String = "bopa"
    Public Const boqk As String = "boqk"
    Public Const boqn As String = "boqn"
    Public Const boqo As String = "boqo"
    Public Const borx As String = "borx"
    Public Const bose As String = "bose"
    Public Const bota As String = "bota"
    Public Const bots As String = "bots"
    Public Const boty As String = "boty"
    Public Const boua As String = "boua"
    Public Const boub As String = "boub"
    Public Const bouc As String = "bouc"
    Public Const boud As String = "boud"
    Public Const boue As String = "boue"
    Public Const bouf As String = "bouf"
    Public Const boug As String = "boug"
    Public Const bouh As String = "bouh"
    Public Const boui As String = "boui"
    Public Const bouj As String = "bouj"
    Public Const bouk As String = "bouk"
    Public Const boul As String = "boul"
    Public Const boum As String = "boum"
    Public Const boun As String = "boun"
    Public Const bouo As String = "bouo"
    Public Const boup As String = "boup"
    Public Const bouq As String = "bouq"
    Public Const bour As String = "bour"
    Public Const bous As String = "bous"
    Public Const bout As String = "bout"
    Public Const bouu As String = "bouu"
    Public Const bouv As String = "bouv"
    Public Const bouw As String = "bouw"
    Public Const boux As String = "boux"
    Public Const bouy As String = "bouy"
    Public Const bouz As String = "bouz"
    Public Const bovb As String = "bovb"
    Public Const bovc As String = "bovc"
    Public Const bovg As String = "bovg"
    Public Const bovh As String = "bovh"
    Public Const bovi As String = "bovi"
    Public Const bovj As String = "bovj"
    Public Const bovk As String = "bovk"
    Public Const bovl As String = "bovl"
    Public Const bovm As String = "bovm"
    Public Const bovo As String = "bovo"
    Public Const bovq As String = "bovq"
    Public Const bovr As String = "bovr"
    Public Const bovs As String = "bovs"
    Public Const bovt As String = "bovt"
    Public Const bovv As String = "bovv"
    Public Const bovw As String = "bovw"
    Public Const bovx As String = "bovx"
    Public Const bowf As String = "bowf"
    Public Const bown As String = "bown"
    Public Const bowo As String = "bowo"
    Public Const bows As String = "bows"
    Public Const boxu As String = "boxu"
    Public Const boxz As String = "boxz"
    Public Const boyd As String = "boyd"
    Public Const boyl As String = "boyl"
    Public Const boyq As String = "boyq"
    Public Const boyr As String = "boyr"
    Public Const boza As String = "boza"
    Public Const boze As String = "boze"
    Public Const bpa As String = "bpa"
    Public Const bpad As String = "bpad"
    Public Const bpb As String = "bpb"
    Public Const bpc As String = "bpc"
    Public Const bpd As String = "bpd"
    Public Const bpe As String = "bpe"
    Public Const bpf As String = "bpf"
    Public Const bpg As String = "bpg"
    Public Const bphe As String = "bphe"
    Public Const bphg As String = "bphg"
    Public Const bphi As String = "bphi"
    Public Const bpi As String = "bpi"
    Public Const bpj As String = "bpj"
    Public Const bpk As String = "bpk"
    Public Const bpl As String = "bpl"
    Public Const bple As String = "bple"
    Public Const bpm As String = "bpm"
    Public Const bpn As String = "bpn"
    Public Const bpo As String = "bpo"
    Public Const bpq As String = "bpq"
    Public Const bpr As String = "bpr"
    Public Const bpsx As String = "bpsx"
    Public Const bpug As String = "bpug"
    Public Const bpuq As String = "bpuq"
    Public Const bqck As String = "bqck"
    Public Const bqk As String = "bqk"
    Public Const bqyx As String = "bqyx"
    Public Const bsh As String = "bsh"
    Public Const bshg As String = "bshg"
    Public Const bshi As String = "bshi"
    Public Const bsic As String = "bsic"
    Public Const bslc As String = "bslc"
    Public Const bste As String = "bste"
    Public Const bsty As String = "bsty"
    Public Const bsxg As String = "bsxg"
    Public Const bttb As String = "bttb"
    Public Const bucu As String = "bucu"
    Public Const bvhv As String = "bvhv"
    Public Const bvx As String = "bvx"
    Public Const bwje As String = "bwje"
    Public Const bwva As String = "bwva"
    Public Const bwvb As String = "bwvb"
    Public Const bxe As String = "bxe"
    ''' <summary>
    ''' As a Const, each value is compiled into the places that use it. A changed value therefore
    ''' reaches callers only when they are rebuilt.
    ''' </summary>
    Public Const bxel As String = "bxel"
End Class

' sq.* (ReportForm5.FreightVoucher.vb).
Friend NotInheritable Class sq

    ''' <summary>
    ''' Has Const fields only and a private constructor, like nc, so members are read as sq.uqq and
    ''' so on.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Each value equals its name, so sq.uqq yields "uqq". The names follow alphabetical order,
    ''' which helps spot a duplicate before the compiler rejects it.
    ''' </summary>
    Public Const uqq As String = "uqq"
    Public Const uqv As String = "uqv"
    Public Const urs As String = "urs"
    Public Const urt As String = "urt"
    Public Const usu As String = "usu"
    Public Const usw As String = "usw"
    Public Const usy As String = "usy"
    Public Const usz As String = "usz"
    Public Const uta As String = "uta"
    Public Const utc As String = "utc"
    Public Const utf As String = "utf"
    Public Const utg As String = "utg"
    Public Const utq As String = "utq"
    Public Const utr As String = "utr"
    Public Const utt As String = "utt"
    Public Const utv As String = "utv"
    Public Const utw As String = "utw"
    Public Const utx As String = "utx"
    Public Const uty As String = "uty"
    Public Const utz As String = "utz"
    Public Const uuc As String = "uuc"
    Public Const uui As String = "uui"
    Public Const uun As String = "uun"
    Public Const uut As String = "uut"
    Public Const uuu As String = "uuu"
    Public Const uuv As String = "uuv"
    Public Const uuw As String = "uuw"
    Public Const uux As String = "uux"
    Public Const uuy As String = "uuy"
    Public Const uuz As String = "uuz"
    Public Const uvb As String = "uvb"
    Public Const uvc As String = "uvc"
    Public Const uvd As String = "uvd"
    Public Const uvf As String = "uvf"
    Public Const uvh As String = "uvh"
    Public Const uvi As String = "uvi"
    Public Const uvj As String = "uvj"
    Public Const uvk As String = "uvk"
    Public Const uvq As String = "uvq"
    Public Const uvr As String = "uvr"
    Public Const uvs As String = "uvs"
    Public Const uvt As String = "uvt"
    Public Const uvu As String = "uvu"
    Public Const uvv As String = "uvv"
    Public Const uvw As String = "uvw"
    Public Const uvx As String = "uvx"
    Public Const uvy As String = "uvy"
    Public Const uvz As String = "uvz"
    Public Const uwa As String = "uwa"
    Public Const uwb As String = "uwb"
    Public Const uwd As String = "uwd"
    Public Const uwe As String = "uwe"
    Public Const uwf As String = "uwf"
    Public Const uwg As String = "uwg"
    Public Const uwh As String = "uwh"
    Public Const uwi As String = "uwi"
    Public Const uwj As String = "uwj"
    Public Const uwk As String = "uwk"
    Public Const uwm As String = "uwm"
    Public Const uwn As String = "uwn"
    Public Const uwo As String = "uwo"
    Public Const uwp As String = "uwp"
    Public Const uwq As String = "uwq"
    Public Const uws As String = "uws"
    Public Const uwt As String = "uwt"
    Public Const uwu As String = "uwu"
    Public Const uwv As String = "uwv"
    Public Const uww As String = "uww"
    Public Const uwx As String = "uwx"
    Public Const uwy As String = "uwy"
    Public Const uwz As String = "uwz"
    Public Const uxa As String = "uxa"
    Public Const uxb As String = "uxb"
    Public Const uxc As String = "uxc"
    Public Const uxd As String = "uxd"
    Public Const uxe As String = "uxe"
    Public Const uxf As String = "uxf"
    Public Const uxg As String = "uxg"
    Public Const uxs As String = "uxs"
    Public Const uxy As String = "uxy"
    Public Const uxz As String = "uxz"
    Public Const uyh As String = "uyh"
    Public Const uys As String = "uys"
    Public Const uyx As String = "uyx"
    Public Const uyz As String = "uyz"
    Public Const uzc As String = "uzc"
    Public Const uzf As String = "uzf"
    Public Const xee As String = "xee"
    Public Const xef As String = "xef"
    Public Const xeg As String = "xeg"
    Public Const xeh As String = "xeh"
    Public Const xei As String = "xei"
    Public Const xej As String = "xej"
    Public Const xek As String = "xek"
    Public Const xel As String = "xel"
    Public Const xem As String = "xem"
    Public Const xen As String = "xen"
    Public Const xeo As String = "xeo"
    Public Const xep As String = "xep"
    Public Const xeq As String = "xeq"
    Public Const xer As String = "xer"
    Public Const xes As String = "xes"
    ''' <summary>
    ''' Because sq and nc are separate classes, a name may appear in both without a clash, and each
    ''' must be qualified by its own class.
    ''' </summary>
    Public Const xet As String = "xet"
End Class

' vw.* (TypedDataSet.LorryReceiptColumns.Designer.vb): 137 columns of one table take their names from these 13, so each
' is empty and the table names its columns itself (Column1, Column2, ...).
Friend NotInheritable Class vw

    ''' <summary>
    ''' The private constructor prevents instances, so vw is used only as a source of its Const
    ''' values.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>
    ''' All thirteen constants share one value, so any of them can replace another at a use site
    ''' without changing behaviour, and the value alone cannot tell which name was written.
    ''' </summary>
    Public Const gw As String = ""
    Public Const hb As String = ""
    Public Const hfg As String = ""
    Public Const hkg As String = ""
    Public Const kn As String = ""
    Public Const ko As String = ""
    Public Const kp As String = ""
    Public Const kr As String = ""
    Public Const ks As String = ""
    Public Const kt As String = ""
    Public Const ku As String = ""
    Public Const kv As String = ""
    Public Const nv As String = ""
End Class
