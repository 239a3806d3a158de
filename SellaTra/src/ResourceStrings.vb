''' <summary>
''' SellaTra's hidden strings: each Shared field is read from its entry point in Ext_D06.dll (entry point name =
''' member name) and passed through ad, as in the other parts' string tables.
''' </summary>
Friend Class ResourceStrings

    ''' <summary>
    ''' A Declare with no Ansi, Unicode or Auto modifier marshals as Ansi. Lib names the library,
    ''' which is loaded when the first Get_ call is made. Alias is the exact export name looked up
    ''' in it. The returned char pointer is copied into a String, and the native buffer is released
    ''' with CoTaskMemFree, so the export must allocate it with CoTaskMemAlloc.
    ''' </summary>
    Private Declare Function Get_u Lib "Ext_D06.dll" Alias "u" () As String
    ''' <summary>
    ''' This initializer runs inside the class's type initializer, before the first read of any
    ''' ResourceStrings member. All initializers run in declaration order, from u down to DriveHW2.
    ''' Reading just this field therefore still calls every export in the class once.
    ''' </summary>
    Public Shared u As String = ad(Get_u())
    Private Declare Function Get_w Lib "Ext_D06.dll" Alias "w" () As String
    ''' <summary>
    ''' If the library cannot be found, the first Get_ call throws DllNotFoundException; if an
    ''' export is missing, that call throws EntryPointNotFoundException. Either one aborts the type
    ''' initializer. The class then stays unusable for the rest of the application domain, and every
    ''' access throws TypeInitializationException, even for fields whose calls had already
    ''' succeeded.
    ''' </summary>
    Public Shared w As String = ad(Get_w())
    Private Declare Function Get_y Lib "Ext_D06.dll" Alias "y" () As String
    ''' <summary>
    ''' The fields are Public, but the class is Friend, so only this assembly sees them. They are
    ''' not ReadOnly, so an assignment anywhere in the assembly replaces the value for every later
    ''' reader.
    ''' </summary>
    Public Shared y As String = ad(Get_y())
    Private Declare Function Get_aa Lib "Ext_D06.dll" Alias "aa" () As String
    Public Shared aa As String = ad(Get_aa())
    Private Declare Function Get_ac Lib "Ext_D06.dll" Alias "ac" () As String
    ''' <summary>
    ''' Order matters inside the initializer. An initializer that read a field declared further down
    ''' would still see Nothing, because that field's own initializer has not run yet. Any new field
    ''' built from existing fields has to be placed below them.
    ''' </summary>
    Public Shared ac As String = ad(Get_ac())
    Private Declare Function Get_ae Lib "Ext_D06.dll" Alias "ae" () As String
    Public Shared ae As String = ad(Get_ae())
    Private Declare Function Get_ag Lib "Ext_D06.dll" Alias "ag" () As String
    Public Shared ag As String = ad(Get_ag())
    Private Declare Function Get_ai Lib "Ext_D06.dll" Alias "ai" () As String
    Public Shared ai As String = ad(Get_ai())
    Private Declare Function Get_ak Lib "Ext_D06.dll" Alias "ak" () As String
    ''' <summary>
    ''' If an export returns a null pointer, the marshaller produces Nothing, and ad passes Nothing
    ''' through. The field then holds Nothing, not a string.
    ''' </summary>
    Public Shared ak As String = ad(Get_ak())
    Private Declare Function Get_am Lib "Ext_D06.dll" Alias "am" () As String
    Public Shared am As String = ad(Get_am())
    Private Declare Function Get_ao Lib "Ext_D06.dll" Alias "ao" () As String
    Public Shared ao As String = ad(Get_ao())
    Private Declare Function Get_aq Lib "Ext_D06.dll" Alias "aq" () As String
    Public Shared aq As String = ad(Get_aq())
    Private Declare Function Get_at Lib "Ext_D06.dll" Alias "at" () As String
    Public Shared at As String = ad(Get_at())
    Private Declare Function Get_av Lib "Ext_D06.dll" Alias "av" () As String
    ''' <summary>
    ''' Ansi marshalling decodes the bytes with the machine's default ANSI code page, so bytes above
    ''' 127 can read differently on PCs with other regional settings. The copy stops at the first
    ''' zero byte, so a value never contains an embedded null character.
    ''' </summary>
    Public Shared av As String = ad(Get_av())
    Private Declare Function Get_ax Lib "Ext_D06.dll" Alias "ax" () As String
    Public Shared ax As String = ad(Get_ax())
    Private Declare Function Get_az Lib "Ext_D06.dll" Alias "az" () As String
    Public Shared az As String = ad(Get_az())
    Private Declare Function Get_bb Lib "Ext_D06.dll" Alias "bb" () As String
    Public Shared bb As String = ad(Get_bb())
    Private Declare Function Get_bd Lib "Ext_D06.dll" Alias "bd" () As String
    Public Shared bd As String = ad(Get_bd())
    Private Declare Function Get_bf Lib "Ext_D06.dll" Alias "bf" () As String
    ''' <summary>
    ''' To add an entry, declare a Private Get_ function whose Alias is the export's exact name.
    ''' Then add a Public Shared field whose initializer passes that function's result through ad.
    ''' Placing the pair at the end keeps the rule that no initializer reads a field declared below
    ''' it.
    ''' </summary>
    Public Shared bf As String = ad(Get_bf())
    Private Declare Function Get_bh Lib "Ext_D06.dll" Alias "bh" () As String
    Public Shared bh As String = ad(Get_bh())
    Private Declare Function Get_bj Lib "Ext_D06.dll" Alias "bj" () As String
    Public Shared bj As String = ad(Get_bj())
    Private Declare Function Get_bl Lib "Ext_D06.dll" Alias "bl" () As String
    Public Shared bl As String = ad(Get_bl())
    Private Declare Function Get_bn Lib "Ext_D06.dll" Alias "bn" () As String
    Public Shared bn As String = ad(Get_bn())
    Private Declare Function Get_bp Lib "Ext_D06.dll" Alias "bp" () As String
    Public Shared bp As String = ad(Get_bp())
    Private Declare Function Get_br Lib "Ext_D06.dll" Alias "br" () As String
    Public Shared br As String = ad(Get_br())
    Private Declare Function Get_bt Lib "Ext_D06.dll" Alias "bt" () As String
    Public Shared bt As String = ad(Get_bt())
    Private Declare Function Get_bv Lib "Ext_D06.dll" Alias "bv" () As String
    Public Shared bv As String = ad(Get_bv())
    Private Declare Function Get_bx Lib "Ext_D06.dll" Alias "bx" () As String
    Public Shared bx As String = ad(Get_bx())
    Private Declare Function Get_ca Lib "Ext_D06.dll" Alias "ca" () As String
    ''' <summary>
    ''' Alias is matched case-sensitively against the export table, while VB identifiers ignore
    ''' case. Two exports whose names differ only by case can still be imported, but the field and
    ''' Get_ names of one of them must differ by more than case.
    ''' </summary>
    Public Shared ca As String = ad(Get_ca())
    Private Declare Function Get_cc Lib "Ext_D06.dll" Alias "cc" () As String
    Public Shared cc As String = ad(Get_cc())
    Private Declare Function Get_ce Lib "Ext_D06.dll" Alias "ce" () As String
    Public Shared ce As String = ad(Get_ce())
    Private Declare Function Get_cg Lib "Ext_D06.dll" Alias "cg" () As String
    Public Shared cg As String = ad(Get_cg())
    Private Declare Function Get_ci Lib "Ext_D06.dll" Alias "ci" () As String
    Public Shared ci As String = ad(Get_ci())
    Private Declare Function Get_ck Lib "Ext_D06.dll" Alias "ck" () As String
    Public Shared ck As String = ad(Get_ck())
    Private Declare Function Get_cm Lib "Ext_D06.dll" Alias "cm" () As String
    Public Shared cm As String = ad(Get_cm())
    Private Declare Function Get_co Lib "Ext_D06.dll" Alias "co" () As String
    Public Shared co As String = ad(Get_co())
    Private Declare Function Get_cq Lib "Ext_D06.dll" Alias "cq" () As String
    Public Shared cq As String = ad(Get_cq())
    Private Declare Function Get_cs Lib "Ext_D06.dll" Alias "cs" () As String
    Public Shared cs As String = ad(Get_cs())
    Private Declare Function Get_cu Lib "Ext_D06.dll" Alias "cu" () As String
    ''' <summary>
    ''' Every Get_ names the same Lib, so the library is loaded once, by the first call. It stays
    ''' loaded, and each later Get_ only looks up its own Alias.
    ''' </summary>
    Public Shared cu As String = ad(Get_cu())
    Private Declare Function Get_cw Lib "Ext_D06.dll" Alias "cw" () As String
    Public Shared cw As String = ad(Get_cw())
    Private Declare Function Get_cy Lib "Ext_D06.dll" Alias "cy" () As String
    Public Shared cy As String = ad(Get_cy())
    Private Declare Function Get_da Lib "Ext_D06.dll" Alias "da" () As String
    Public Shared da As String = ad(Get_da())
    Private Declare Function Get_dc Lib "Ext_D06.dll" Alias "dc" () As String
    Public Shared dc As String = ad(Get_dc())
    Private Declare Function Get_de Lib "Ext_D06.dll" Alias "de" () As String
    Public Shared de As String = ad(Get_de())
    Private Declare Function Get_dg Lib "Ext_D06.dll" Alias "dg" () As String
    Public Shared dg As String = ad(Get_dg())
    Private Declare Function Get_di Lib "Ext_D06.dll" Alias "di" () As String
    Public Shared di As String = ad(Get_di())
    Private Declare Function Get_dk Lib "Ext_D06.dll" Alias "dk" () As String
    Public Shared dk As String = ad(Get_dk())
    Private Declare Function Get_dm Lib "Ext_D06.dll" Alias "dm" () As String
    Public Shared dm As String = ad(Get_dm())
    Private Declare Function Get_dp Lib "Ext_D06.dll" Alias "dp" () As String
    ''' <summary>
    ''' Declare functions in a class are implicitly Shared. Being Private, they are called only by
    ''' these initializers, so each export runs exactly once per application domain. Reading a field
    ''' afterwards never calls the library again.
    ''' </summary>
    Public Shared dp As String = ad(Get_dp())
    Private Declare Function Get_dr Lib "Ext_D06.dll" Alias "dr" () As String
    Public Shared dr As String = ad(Get_dr())
    Private Declare Function Get_dt Lib "Ext_D06.dll" Alias "dt" () As String
    Public Shared dt As String = ad(Get_dt())
    Private Declare Function Get_dv Lib "Ext_D06.dll" Alias "dv" () As String
    Public Shared dv As String = ad(Get_dv())
    Private Declare Function Get_dx Lib "Ext_D06.dll" Alias "dx" () As String
    Public Shared dx As String = ad(Get_dx())
    Private Declare Function Get_dz Lib "Ext_D06.dll" Alias "dz" () As String
    Public Shared dz As String = ad(Get_dz())
    Private Declare Function Get_eb Lib "Ext_D06.dll" Alias "eb" () As String
    Public Shared eb As String = ad(Get_eb())
    Private Declare Function Get_ed Lib "Ext_D06.dll" Alias "ed" () As String
    Public Shared ed As String = ad(Get_ed())
    Private Declare Function Get_ef Lib "Ext_D06.dll" Alias "ef" () As String
    Public Shared ef As String = ad(Get_ef())
    Private Declare Function Get_eh Lib "Ext_D06.dll" Alias "eh" () As String
    Public Shared eh As String = ad(Get_eh())
    Private Declare Function Get_ej Lib "Ext_D06.dll" Alias "ej" () As String
    ''' <summary>
    ''' The CLR lets only one thread run the type initializer. Another thread that touches
    ''' ResourceStrings during the run waits until every field has been filled.
    ''' </summary>
    Public Shared ej As String = ad(Get_ej())
    Private Declare Function Get_el Lib "Ext_D06.dll" Alias "el" () As String
    Public Shared el As String = ad(Get_el())
    Private Declare Function Get_en Lib "Ext_D06.dll" Alias "en" () As String
    Public Shared en As String = ad(Get_en())
    Private Declare Function Get_ep Lib "Ext_D06.dll" Alias "ep" () As String
    Public Shared ep As String = ad(Get_ep())
    Private Declare Function Get_er Lib "Ext_D06.dll" Alias "er" () As String
    Public Shared er As String = ad(Get_er())
    Private Declare Function Get_et Lib "Ext_D06.dll" Alias "et" () As String
    Public Shared et As String = ad(Get_et())
    Private Declare Function Get_ev Lib "Ext_D06.dll" Alias "ev" () As String
    Public Shared ev As String = ad(Get_ev())
    Private Declare Function Get_ex Lib "Ext_D06.dll" Alias "ex" () As String
    Public Shared ex As String = ad(Get_ex())
    Private Declare Function Get_ez Lib "Ext_D06.dll" Alias "ez" () As String
    Public Shared ez As String = ad(Get_ez())
    Private Declare Function Get_fb Lib "Ext_D06.dll" Alias "fb" () As String
    Public Shared fb As String = ad(Get_fb())
    Private Declare Function Get_fd Lib "Ext_D06.dll" Alias "fd" () As String
    ''' <summary>
    ''' As Shared fields of a loaded type, these strings stay reachable, and in memory, for as long
    ''' as the application domain lives.
    ''' </summary>
    Public Shared fd As String = ad(Get_fd())
    Private Declare Function Get_ff Lib "Ext_D06.dll" Alias "ff" () As String
    Public Shared ff As String = ad(Get_ff())
    Private Declare Function Get_fh Lib "Ext_D06.dll" Alias "fh" () As String
    Public Shared fh As String = ad(Get_fh())
    Private Declare Function Get_fj Lib "Ext_D06.dll" Alias "fj" () As String
    Public Shared fj As String = ad(Get_fj())
    Private Declare Function Get_fl Lib "Ext_D06.dll" Alias "fl" () As String
    Public Shared fl As String = ad(Get_fl())
    Private Declare Function Get_fn Lib "Ext_D06.dll" Alias "fn" () As String
    Public Shared fn As String = ad(Get_fn())
    Private Declare Function Get_fp Lib "Ext_D06.dll" Alias "fp" () As String
    Public Shared fp As String = ad(Get_fp())
    Private Declare Function Get_fr Lib "Ext_D06.dll" Alias "fr" () As String
    Public Shared fr As String = ad(Get_fr())
    Private Declare Function Get_ft Lib "Ext_D06.dll" Alias "ft" () As String
    Public Shared ft As String = ad(Get_ft())
    Private Declare Function Get_fv Lib "Ext_D06.dll" Alias "fv" () As String
    Public Shared fv As String = ad(Get_fv())
    Private Declare Function Get_fx Lib "Ext_D06.dll" Alias "fx" () As String
    ''' <summary>
    ''' Each Get_ takes no arguments and uses the default Winapi calling convention, which is
    ''' stdcall on 32-bit Windows. Each export has to take no parameters and use that convention.
    ''' </summary>
    Public Shared fx As String = ad(Get_fx())
    Private Declare Function Get_fz Lib "Ext_D06.dll" Alias "fz" () As String
    Public Shared fz As String = ad(Get_fz())
    Private Declare Function Get_gb Lib "Ext_D06.dll" Alias "gb" () As String
    Public Shared gb As String = ad(Get_gb())
    Private Declare Function Get_gd Lib "Ext_D06.dll" Alias "gd" () As String
    Public Shared gd As String = ad(Get_gd())
    Private Declare Function Get_gf Lib "Ext_D06.dll" Alias "gf" () As String
    Public Shared gf As String = ad(Get_gf())
    Private Declare Function Get_gh Lib "Ext_D06.dll" Alias "gh" () As String
    Public Shared gh As String = ad(Get_gh())
    Private Declare Function Get_gj Lib "Ext_D06.dll" Alias "gj" () As String
    Public Shared gj As String = ad(Get_gj())
    Private Declare Function Get_gl Lib "Ext_D06.dll" Alias "gl" () As String
    Public Shared gl As String = ad(Get_gl())
    Private Declare Function Get_gn Lib "Ext_D06.dll" Alias "gn" () As String
    Public Shared gn As String = ad(Get_gn())
    Private Declare Function Get_gp Lib "Ext_D06.dll" Alias "gp" () As String
    Public Shared gp As String = ad(Get_gp())
    Private Declare Function Get_gr Lib "Ext_D06.dll" Alias "gr" () As String
    ''' <summary>
    ''' Any code that touches ResourceStrings can run only where Ext_D06.dll is present.
    ''' ConnessioneInternet.Connessione avoids it while chkConnessione returns True, because
    ''' ResourceStrings.abu is read only on the offline branch.
    ''' </summary>
    Public Shared gr As String = ad(Get_gr())
    Private Declare Function Get_gt Lib "Ext_D06.dll" Alias "gt" () As String
    Public Shared gt As String = ad(Get_gt())
    Private Declare Function Get_gv Lib "Ext_D06.dll" Alias "gv" () As String
    Public Shared gv As String = ad(Get_gv())
    Private Declare Function Get_gx Lib "Ext_D06.dll" Alias "gx" () As String
    Public Shared gx As String = ad(Get_gx())
    Private Declare Function Get_gz Lib "Ext_D06.dll" Alias "gz" () As String
    Public Shared gz As String = ad(Get_gz())
    Private Declare Function Get_hb Lib "Ext_D06.dll" Alias "hb" () As String
    Public Shared hb As String = ad(Get_hb())
    Private Declare Function Get_hd Lib "Ext_D06.dll" Alias "hd" () As String
    Public Shared hd As String = ad(Get_hd())
    Private Declare Function Get_hf Lib "Ext_D06.dll" Alias "hf" () As String
    Public Shared hf As String = ad(Get_hf())
    Private Declare Function Get_hh Lib "Ext_D06.dll" Alias "hh" () As String
    Public Shared hh As String = ad(Get_hh())
    Private Declare Function Get_hj Lib "Ext_D06.dll" Alias "hj" () As String
    Public Shared hj As String = ad(Get_hj())
    Private Declare Function Get_hl Lib "Ext_D06.dll" Alias "hl" () As String
    ''' <summary>
    ''' A field and its Get_ function are paired only by the initializer that calls it. The export
    ''' that supplies a value is fixed by the Alias, not by the Get_ name, so copying a line without
    ''' changing both names gives two fields the same value.
    ''' </summary>
    Public Shared hl As String = ad(Get_hl())
    Private Declare Function Get_hn Lib "Ext_D06.dll" Alias "hn" () As String
    Public Shared hn As String = ad(Get_hn())
    Private Declare Function Get_hp Lib "Ext_D06.dll" Alias "hp" () As String
    Public Shared hp As String = ad(Get_hp())
    Private Declare Function Get_hr Lib "Ext_D06.dll" Alias "hr" () As String
    Public Shared hr As String = ad(Get_hr())
    Private Declare Function Get_ht Lib "Ext_D06.dll" Alias "ht" () As String
    Public Shared ht As String = ad(Get_ht())
    Private Declare Function Get_hv Lib "Ext_D06.dll" Alias "hv" () As String
    Public Shared hv As String = ad(Get_hv())
    Private Declare Function Get_hx Lib "Ext_D06.dll" Alias "hx" () As String
    Public Shared hx As String = ad(Get_hx())
    Private Declare Function Get_hz Lib "Ext_D06.dll" Alias "hz" () As String
    Public Shared hz As String = ad(Get_hz())
    Private Declare Function Get_ib Lib "Ext_D06.dll" Alias "ib" () As String
    Public Shared ib As String = ad(Get_ib())
    Private Declare Function Get_id Lib "Ext_D06.dll" Alias "id" () As String
    Public Shared id As String = ad(Get_id())
    Private Declare Function Get_ig Lib "Ext_D06.dll" Alias "ig" () As String
    Public Shared ig As String = ad(Get_ig())
    Private Declare Function Get_ii Lib "Ext_D06.dll" Alias "ii" () As String
    Public Shared ii As String = ad(Get_ii())
    Private Declare Function Get_ik Lib "Ext_D06.dll" Alias "ik" () As String
    Public Shared ik As String = ad(Get_ik())
    Private Declare Function Get_im Lib "Ext_D06.dll" Alias "im" () As String
    Public Shared im As String = ad(Get_im())
    Private Declare Function Get_ip Lib "Ext_D06.dll" Alias "ip" () As String
    Public Shared ip As String = ad(Get_ip())
    Private Declare Function Get_ir Lib "Ext_D06.dll" Alias "ir" () As String
    Public Shared ir As String = ad(Get_ir())
    Private Declare Function Get_iu Lib "Ext_D06.dll" Alias "iu" () As String
    Public Shared iu As String = ad(Get_iu())
    Private Declare Function Get_iw Lib "Ext_D06.dll" Alias "iw" () As String
    Public Shared iw As String = ad(Get_iw())
    Private Declare Function Get_iy Lib "Ext_D06.dll" Alias "iy" () As String
    Public Shared iy As String = ad(Get_iy())
    Private Declare Function Get_ja Lib "Ext_D06.dll" Alias "ja" () As String
    Public Shared ja As String = ad(Get_ja())
    Private Declare Function Get_jc Lib "Ext_D06.dll" Alias "jc" () As String
    ''' <summary>
    ''' For example, the first read of ResourceStrings.abu inside Connessione runs every Get_ from u
    ''' to DriveHW2, and only then returns abu's value to that getter.
    ''' </summary>
    Public Shared jc As String = ad(Get_jc())
    Private Declare Function Get_je Lib "Ext_D06.dll" Alias "je" () As String
    Public Shared je As String = ad(Get_je())
    Private Declare Function Get_jg Lib "Ext_D06.dll" Alias "jg" () As String
    Public Shared jg As String = ad(Get_jg())
    Private Declare Function Get_ji Lib "Ext_D06.dll" Alias "ji" () As String
    Public Shared ji As String = ad(Get_ji())
    Private Declare Function Get_jk Lib "Ext_D06.dll" Alias "jk" () As String
    Public Shared jk As String = ad(Get_jk())
    Private Declare Function Get_jm Lib "Ext_D06.dll" Alias "jm" () As String
    Public Shared jm As String = ad(Get_jm())
    Private Declare Function Get_jo Lib "Ext_D06.dll" Alias "jo" () As String
    Public Shared jo As String = ad(Get_jo())
    Private Declare Function Get_jq Lib "Ext_D06.dll" Alias "jq" () As String
    Public Shared jq As String = ad(Get_jq())
    Private Declare Function Get_js Lib "Ext_D06.dll" Alias "js" () As String
    Public Shared js As String = ad(Get_js())
    Private Declare Function Get_ju Lib "Ext_D06.dll" Alias "ju" () As String
    Public Shared ju As String = ad(Get_ju())
    Private Declare Function Get_jw Lib "Ext_D06.dll" Alias "jw" () As String
    ''' <summary>
    ''' Removing a field breaks compilation of every reader that names it. Removing only the export
    ''' from the library still compiles, but fails when the type initializer runs.
    ''' </summary>
    Public Shared jw As String = ad(Get_jw())
    Private Declare Function Get_jy Lib "Ext_D06.dll" Alias "jy" () As String
    Public Shared jy As String = ad(Get_jy())
    Private Declare Function Get_ka Lib "Ext_D06.dll" Alias "ka" () As String
    Public Shared ka As String = ad(Get_ka())
    Private Declare Function Get_kc Lib "Ext_D06.dll" Alias "kc" () As String
    Public Shared kc As String = ad(Get_kc())
    Private Declare Function Get_ke Lib "Ext_D06.dll" Alias "ke" () As String
    Public Shared ke As String = ad(Get_ke())
    Private Declare Function Get_kg Lib "Ext_D06.dll" Alias "kg" () As String
    Public Shared kg As String = ad(Get_kg())
    Private Declare Function Get_ki Lib "Ext_D06.dll" Alias "ki" () As String
    Public Shared ki As String = ad(Get_ki())
    Private Declare Function Get_kk Lib "Ext_D06.dll" Alias "kk" () As String
    Public Shared kk As String = ad(Get_kk())
    Private Declare Function Get_km Lib "Ext_D06.dll" Alias "km" () As String
    Public Shared km As String = ad(Get_km())
    Private Declare Function Get_ko Lib "Ext_D06.dll" Alias "ko" () As String
    Public Shared ko As String = ad(Get_ko())
    Private Declare Function Get_kq Lib "Ext_D06.dll" Alias "kq" () As String
    ''' <summary>
    ''' These values are fields, not Const, so they cannot appear where VB needs a constant, such as
    ''' attribute arguments or Optional parameter defaults.
    ''' </summary>
    Public Shared kq As String = ad(Get_kq())
    Private Declare Function Get_ks Lib "Ext_D06.dll" Alias "ks" () As String
    Public Shared ks As String = ad(Get_ks())
    Private Declare Function Get_ku Lib "Ext_D06.dll" Alias "ku" () As String
    Public Shared ku As String = ad(Get_ku())
    Private Declare Function Get_kw Lib "Ext_D06.dll" Alias "kw" () As String
    Public Shared kw As String = ad(Get_kw())
    Private Declare Function Get_ky Lib "Ext_D06.dll" Alias "ky" () As String
    Public Shared ky As String = ad(Get_ky())
    Private Declare Function Get_la Lib "Ext_D06.dll" Alias "la" () As String
    Public Shared la As String = ad(Get_la())
    Private Declare Function Get_lc Lib "Ext_D06.dll" Alias "lc" () As String
    Public Shared lc As String = ad(Get_lc())
    Private Declare Function Get_le Lib "Ext_D06.dll" Alias "le" () As String
    Public Shared le As String = ad(Get_le())
    Private Declare Function Get_lg Lib "Ext_D06.dll" Alias "lg" () As String
    Public Shared lg As String = ad(Get_lg())
    Private Declare Function Get_li Lib "Ext_D06.dll" Alias "li" () As String
    Public Shared li As String = ad(Get_li())
    Private Declare Function Get_lk Lib "Ext_D06.dll" Alias "lk" () As String
    Public Shared lk As String = ad(Get_lk())
    Private Declare Function Get_lm Lib "Ext_D06.dll" Alias "lm" () As String
    Public Shared lm As String = ad(Get_lm())
    Private Declare Function Get_lo Lib "Ext_D06.dll" Alias "lo" () As String
    Public Shared lo As String = ad(Get_lo())
    Private Declare Function Get_lq Lib "Ext_D06.dll" Alias "lq" () As String
    Public Shared lq As String = ad(Get_lq())
    Private Declare Function Get_ls Lib "Ext_D06.dll" Alias "ls" () As String
    Public Shared ls As String = ad(Get_ls())
    Private Declare Function Get_lu Lib "Ext_D06.dll" Alias "lu" () As String
    Public Shared lu As String = ad(Get_lu())
    Private Declare Function Get_lw Lib "Ext_D06.dll" Alias "lw" () As String
    Public Shared lw As String = ad(Get_lw())
    Private Declare Function Get_ly Lib "Ext_D06.dll" Alias "ly" () As String
    Public Shared ly As String = ad(Get_ly())
    Private Declare Function Get_ma Lib "Ext_D06.dll" Alias "ma" () As String
    Public Shared ma As String = ad(Get_ma())
    Private Declare Function Get_mc Lib "Ext_D06.dll" Alias "mc" () As String
    Public Shared mc As String = ad(Get_mc())
    Private Declare Function Get_me Lib "Ext_D06.dll" Alias "me" () As String
    ''' <summary>
    ''' Me is a VB keyword, so the field name is bracketed. Get_me needs no brackets because the
    ''' prefix makes it an ordinary identifier, and the Alias keeps the plain export name.
    ''' </summary>
    Public Shared [me] As String = ad(Get_me())
    Private Declare Function Get_mg Lib "Ext_D06.dll" Alias "mg" () As String
    Public Shared mg As String = ad(Get_mg())
    Private Declare Function Get_mi Lib "Ext_D06.dll" Alias "mi" () As String
    Public Shared mi As String = ad(Get_mi())
    Private Declare Function Get_mk Lib "Ext_D06.dll" Alias "mk" () As String
    Public Shared mk As String = ad(Get_mk())
    Private Declare Function Get_mm Lib "Ext_D06.dll" Alias "mm" () As String
    Public Shared mm As String = ad(Get_mm())
    Private Declare Function Get_mo Lib "Ext_D06.dll" Alias "mo" () As String
    Public Shared mo As String = ad(Get_mo())
    Private Declare Function Get_mq Lib "Ext_D06.dll" Alias "mq" () As String
    Public Shared mq As String = ad(Get_mq())
    Private Declare Function Get_ms Lib "Ext_D06.dll" Alias "ms" () As String
    Public Shared ms As String = ad(Get_ms())
    Private Declare Function Get_mu Lib "Ext_D06.dll" Alias "mu" () As String
    Public Shared mu As String = ad(Get_mu())
    Private Declare Function Get_mw Lib "Ext_D06.dll" Alias "mw" () As String
    Public Shared mw As String = ad(Get_mw())
    Private Declare Function Get_my Lib "Ext_D06.dll" Alias "my" () As String
    Public Shared my As String = ad(Get_my())
    Private Declare Function Get_na Lib "Ext_D06.dll" Alias "na" () As String
    Public Shared na As String = ad(Get_na())
    Private Declare Function Get_nc Lib "Ext_D06.dll" Alias "nc" () As String
    Public Shared nc As String = ad(Get_nc())
    Private Declare Function Get_ne Lib "Ext_D06.dll" Alias "ne" () As String
    Public Shared ne As String = ad(Get_ne())
    Private Declare Function Get_ng Lib "Ext_D06.dll" Alias "ng" () As String
    Public Shared ng As String = ad(Get_ng())
    Private Declare Function Get_ni Lib "Ext_D06.dll" Alias "ni" () As String
    Public Shared ni As String = ad(Get_ni())
    Private Declare Function Get_nk Lib "Ext_D06.dll" Alias "nk" () As String
    Public Shared nk As String = ad(Get_nk())
    Private Declare Function Get_nm Lib "Ext_D06.dll" Alias "nm" () As String
    Public Shared nm As String = ad(Get_nm())
    Private Declare Function Get_no Lib "Ext_D06.dll" Alias "no" () As String
    Public Shared no As String = ad(Get_no())
    Private Declare Function Get_nq Lib "Ext_D06.dll" Alias "nq" () As String
    Public Shared nq As String = ad(Get_nq())
    Private Declare Function Get_ns Lib "Ext_D06.dll" Alias "ns" () As String
    Public Shared ns As String = ad(Get_ns())
    Private Declare Function Get_nu Lib "Ext_D06.dll" Alias "nu" () As String
    Public Shared nu As String = ad(Get_nu())
    Private Declare Function Get_nw Lib "Ext_D06.dll" Alias "nw" () As String
    Public Shared nw As String = ad(Get_nw())
    Private Declare Function Get_ny Lib "Ext_D06.dll" Alias "ny" () As String
    Public Shared ny As String = ad(Get_ny())
    Private Declare Function Get_oa Lib "Ext_D06.dll" Alias "oa" () As String
    Public Shared oa As String = ad(Get_oa())
    Private Declare Function Get_oc Lib "Ext_D06.dll" Alias "oc" () As String
    Public Shared oc As String = ad(Get_oc())
    Private Declare Function Get_oe Lib "Ext_D06.dll" Alias "oe" () As String
    Public Shared oe As String = ad(Get_oe())
    Private Declare Function Get_og Lib "Ext_D06.dll" Alias "og" () As String
    Public Shared og As String = ad(Get_og())
    Private Declare Function Get_oi Lib "Ext_D06.dll" Alias "oi" () As String
    Public Shared oi As String = ad(Get_oi())
    Private Declare Function Get_ok Lib "Ext_D06.dll" Alias "ok" () As String
    Public Shared ok As String = ad(Get_ok())
    Private Declare Function Get_om Lib "Ext_D06.dll" Alias "om" () As String
    Public Shared om As String = ad(Get_om())
    Private Declare Function Get_op Lib "Ext_D06.dll" Alias "op" () As String
    Public Shared op As String = ad(Get_op())
    Private Declare Function Get_os Lib "Ext_D06.dll" Alias "os" () As String
    Public Shared os As String = ad(Get_os())
    Private Declare Function Get_ou Lib "Ext_D06.dll" Alias "ou" () As String
    Public Shared ou As String = ad(Get_ou())
    Private Declare Function Get_ow Lib "Ext_D06.dll" Alias "ow" () As String
    Public Shared ow As String = ad(Get_ow())
    Private Declare Function Get_oy Lib "Ext_D06.dll" Alias "oy" () As String
    Public Shared oy As String = ad(Get_oy())
    Private Declare Function Get_pa Lib "Ext_D06.dll" Alias "pa" () As String
    Public Shared pa As String = ad(Get_pa())
    Private Declare Function Get_pc Lib "Ext_D06.dll" Alias "pc" () As String
    Public Shared pc As String = ad(Get_pc())
    Private Declare Function Get_pe Lib "Ext_D06.dll" Alias "pe" () As String
    Public Shared pe As String = ad(Get_pe())
    Private Declare Function Get_pg Lib "Ext_D06.dll" Alias "pg" () As String
    Public Shared pg As String = ad(Get_pg())
    Private Declare Function Get_pi Lib "Ext_D06.dll" Alias "pi" () As String
    Public Shared pi As String = ad(Get_pi())
    Private Declare Function Get_pk Lib "Ext_D06.dll" Alias "pk" () As String
    Public Shared pk As String = ad(Get_pk())
    Private Declare Function Get_pm Lib "Ext_D06.dll" Alias "pm" () As String
    Public Shared pm As String = ad(Get_pm())
    Private Declare Function Get_po Lib "Ext_D06.dll" Alias "po" () As String
    Public Shared po As String = ad(Get_po())
    Private Declare Function Get_pq Lib "Ext_D06.dll" Alias "pq" () As String
    Public Shared pq As String = ad(Get_pq())
    Private Declare Function Get_ps Lib "Ext_D06.dll" Alias "ps" () As String
    Public Shared ps As String = ad(Get_ps())
    Private Declare Function Get_pu Lib "Ext_D06.dll" Alias "pu" () As String
    Public Shared pu As String = ad(Get_pu())
    Private Declare Function Get_pw Lib "Ext_D06.dll" Alias "pw" () As String
    Public Shared pw As String = ad(Get_pw())
    Private Declare Function Get_py Lib "Ext_D06.dll" Alias "py" () As String
    Public Shared py As String = ad(Get_py())
    Private Declare Function Get_qa Lib "Ext_D06.dll" Alias "qa" () As String
    Public Shared qa As String = ad(Get_qa())
    Private Declare Function Get_qc Lib "Ext_D06.dll" Alias "qc" () As String
    Public Shared qc As String = ad(Get_qc())
    Private Declare Function Get_qe Lib "Ext_D06.dll" Alias "qe" () As String
    Public Shared qe As String = ad(Get_qe())
    Private Declare Function Get_qg Lib "Ext_D06.dll" Alias "qg" () As String
    Public Shared qg As String = ad(Get_qg())
    Private Declare Function Get_qi Lib "Ext_D06.dll" Alias "qi" () As String
    Public Shared qi As String = ad(Get_qi())
    Private Declare Function Get_qk Lib "Ext_D06.dll" Alias "qk" () As String
    Public Shared qk As String = ad(Get_qk())
    Private Declare Function Get_qm Lib "Ext_D06.dll" Alias "qm" () As String
    Public Shared qm As String = ad(Get_qm())
    Private Declare Function Get_qo Lib "Ext_D06.dll" Alias "qo" () As String
    Public Shared qo As String = ad(Get_qo())
    Private Declare Function Get_qq Lib "Ext_D06.dll" Alias "qq" () As String
    Public Shared qq As String = ad(Get_qq())
    Private Declare Function Get_qs Lib "Ext_D06.dll" Alias "qs" () As String
    Public Shared qs As String = ad(Get_qs())
    Private Declare Function Get_qu Lib "Ext_D06.dll" Alias "qu" () As String
    Public Shared qu As String = ad(Get_qu())
    Private Declare Function Get_qw Lib "Ext_D06.dll" Alias "qw" () As String
    Public Shared qw As String = ad(Get_qw())
    Private Declare Function Get_qy Lib "Ext_D06.dll" Alias "qy" () As String
    Public Shared qy As String = ad(Get_qy())
    Private Declare Function Get_ra Lib "Ext_D06.dll" Alias "ra" () As String
    Public Shared ra As String = ad(Get_ra())
    Private Declare Function Get_rc Lib "Ext_D06.dll" Alias "rc" () As String
    Public Shared rc As String = ad(Get_rc())
    Private Declare Function Get_re Lib "Ext_D06.dll" Alias "re" () As String
    Public Shared re As String = ad(Get_re())
    Private Declare Function Get_rg Lib "Ext_D06.dll" Alias "rg" () As String
    Public Shared rg As String = ad(Get_rg())
    Private Declare Function Get_ri Lib "Ext_D06.dll" Alias "ri" () As String
    Public Shared ri As String = ad(Get_ri())
    Private Declare Function Get_rk Lib "Ext_D06.dll" Alias "rk" () As String
    Public Shared rk As String = ad(Get_rk())
    Private Declare Function Get_rm Lib "Ext_D06.dll" Alias "rm" () As String
    Public Shared rm As String = ad(Get_rm())
    Private Declare Function Get_ro Lib "Ext_D06.dll" Alias "ro" () As String
    Public Shared ro As String = ad(Get_ro())
    Private Declare Function Get_rq Lib "Ext_D06.dll" Alias "rq" () As String
    Public Shared rq As String = ad(Get_rq())
    Private Declare Function Get_rs Lib "Ext_D06.dll" Alias "rs" () As String
    Public Shared rs As String = ad(Get_rs())
    Private Declare Function Get_ru Lib "Ext_D06.dll" Alias "ru" () As String
    Public Shared ru As String = ad(Get_ru())
    Private Declare Function Get_rw Lib "Ext_D06.dll" Alias "rw" () As String
    Public Shared rw As String = ad(Get_rw())
    Private Declare Function Get_ry Lib "Ext_D06.dll" Alias "ry" () As String
    Public Shared ry As String = ad(Get_ry())
    Private Declare Function Get_sa Lib "Ext_D06.dll" Alias "sa" () As String
    Public Shared sa As String = ad(Get_sa())
    Private Declare Function Get_sc Lib "Ext_D06.dll" Alias "sc" () As String
    Public Shared sc As String = ad(Get_sc())
    Private Declare Function Get_se Lib "Ext_D06.dll" Alias "se" () As String
    Public Shared se As String = ad(Get_se())
    Private Declare Function Get_sg Lib "Ext_D06.dll" Alias "sg" () As String
    Public Shared sg As String = ad(Get_sg())
    Private Declare Function Get_si Lib "Ext_D06.dll" Alias "si" () As String
    Public Shared si As String = ad(Get_si())
    Private Declare Function Get_sk Lib "Ext_D06.dll" Alias "sk" () As String
    Public Shared sk As String = ad(Get_sk())
    Private Declare Function Get_sm Lib "Ext_D06.dll" Alias "sm" () As String
    Public Shared sm As String = ad(Get_sm())
    Private Declare Function Get_so Lib "Ext_D06.dll" Alias "so" () As String
    Public Shared so As String = ad(Get_so())
    Private Declare Function Get_sq Lib "Ext_D06.dll" Alias "sq" () As String
    Public Shared sq As String = ad(Get_sq())
    Private Declare Function Get_ss Lib "Ext_D06.dll" Alias "ss" () As String
    Public Shared ss As String = ad(Get_ss())
    Private Declare Function Get_su Lib "Ext_D06.dll" Alias "su" () As String
    Public Shared su As String = ad(Get_su())
    Private Declare Function Get_sw Lib "Ext_D06.dll" Alias "sw" () As String
    Public Shared sw As String = ad(Get_sw())
    Private Declare Function Get_sy Lib "Ext_D06.dll" Alias "sy" () As String
    Public Shared sy As String = ad(Get_sy())
    Private Declare Function Get_ta Lib "Ext_D06.dll" Alias "ta" () As String
    Public Shared ta As String = ad(Get_ta())
    Private Declare Function Get_tc Lib "Ext_D06.dll" Alias "tc" () As String
    Public Shared tc As String = ad(Get_tc())
    Private Declare Function Get_te Lib "Ext_D06.dll" Alias "te" () As String
    Public Shared te As String = ad(Get_te())
    Private Declare Function Get_tg Lib "Ext_D06.dll" Alias "tg" () As String
    Public Shared tg As String = ad(Get_tg())
    Private Declare Function Get_ti Lib "Ext_D06.dll" Alias "ti" () As String
    Public Shared ti As String = ad(Get_ti())
    Private Declare Function Get_tk Lib "Ext_D06.dll" Alias "tk" () As String
    Public Shared tk As String = ad(Get_tk())
    Private Declare Function Get_tm Lib "Ext_D06.dll" Alias "tm" () As String
    Public Shared tm As String = ad(Get_tm())
    Private Declare Function Get_to Lib "Ext_D06.dll" Alias "to" () As String
    ''' <summary>
    ''' To is reserved as well, so it is bracketed in the same way.
    ''' </summary>
    Public Shared [to] As String = ad(Get_to())
    Private Declare Function Get_tq Lib "Ext_D06.dll" Alias "tq" () As String
    Public Shared tq As String = ad(Get_tq())
    Private Declare Function Get_ts Lib "Ext_D06.dll" Alias "ts" () As String
    Public Shared ts As String = ad(Get_ts())
    Private Declare Function Get_tu Lib "Ext_D06.dll" Alias "tu" () As String
    Public Shared tu As String = ad(Get_tu())
    Private Declare Function Get_tw Lib "Ext_D06.dll" Alias "tw" () As String
    Public Shared tw As String = ad(Get_tw())
    Private Declare Function Get_ty Lib "Ext_D06.dll" Alias "ty" () As String
    Public Shared ty As String = ad(Get_ty())
    Private Declare Function Get_ua Lib "Ext_D06.dll" Alias "ua" () As String
    Public Shared ua As String = ad(Get_ua())
    Private Declare Function Get_uc Lib "Ext_D06.dll" Alias "uc" () As String
    Public Shared uc As String = ad(Get_uc())
    Private Declare Function Get_ue Lib "Ext_D06.dll" Alias "ue" () As String
    Public Shared ue As String = ad(Get_ue())
    Private Declare Function Get_ug Lib "Ext_D06.dll" Alias "ug" () As String
    Public Shared ug As String = ad(Get_ug())
    Private Declare Function Get_ui Lib "Ext_D06.dll" Alias "ui" () As String
    Public Shared ui As String = ad(Get_ui())
    Private Declare Function Get_uk Lib "Ext_D06.dll" Alias "uk" () As String
    Public Shared uk As String = ad(Get_uk())
    Private Declare Function Get_um Lib "Ext_D06.dll" Alias "um" () As String
    Public Shared um As String = ad(Get_um())
    Private Declare Function Get_uo Lib "Ext_D06.dll" Alias "uo" () As String
    Public Shared uo As String = ad(Get_uo())
    Private Declare Function Get_uq Lib "Ext_D06.dll" Alias "uq" () As String
    Public Shared uq As String = ad(Get_uq())
    Private Declare Function Get_us Lib "Ext_D06.dll" Alias "us" () As String
    Public Shared us As String = ad(Get_us())
    Private Declare Function Get_uu Lib "Ext_D06.dll" Alias "uu" () As String
    Public Shared uu As String = ad(Get_uu())
    Private Declare Function Get_uw Lib "Ext_D06.dll" Alias "uw" () As String
    Public Shared uw As String = ad(Get_uw())
    Private Declare Function Get_uy Lib "Ext_D06.dll" Alias "uy" () As String
    Public Shared uy As String = ad(Get_uy())
    Private Declare Function Get_va Lib "Ext_D06.dll" Alias "va" () As String
    Public Shared va As String = ad(Get_va())
    Private Declare Function Get_vc Lib "Ext_D06.dll" Alias "vc" () As String
    Public Shared vc As String = ad(Get_vc())
    Private Declare Function Get_ve Lib "Ext_D06.dll" Alias "ve" () As String
    Public Shared ve As String = ad(Get_ve())
    Private Declare Function Get_vg Lib "Ext_D06.dll" Alias "vg" () As String
    Public Shared vg As String = ad(Get_vg())
    Private Declare Function Get_vi Lib "Ext_D06.dll" Alias "vi" () As String
    Public Shared vi As String = ad(Get_vi())
    Private Declare Function Get_vk Lib "Ext_D06.dll" Alias "vk" () As String
    Public Shared vk As String = ad(Get_vk())
    Private Declare Function Get_vm Lib "Ext_D06.dll" Alias "vm" () As String
    Public Shared vm As String = ad(Get_vm())
    Private Declare Function Get_vo Lib "Ext_D06.dll" Alias "vo" () As String
    Public Shared vo As String = ad(Get_vo())
    Private Declare Function Get_vq Lib "Ext_D06.dll" Alias "vq" () As String
    Public Shared vq As String = ad(Get_vq())
    Private Declare Function Get_vs Lib "Ext_D06.dll" Alias "vs" () As String
    Public Shared vs As String = ad(Get_vs())
    Private Declare Function Get_vu Lib "Ext_D06.dll" Alias "vu" () As String
    Public Shared vu As String = ad(Get_vu())
    Private Declare Function Get_vw Lib "Ext_D06.dll" Alias "vw" () As String
    Public Shared vw As String = ad(Get_vw())
    Private Declare Function Get_vy Lib "Ext_D06.dll" Alias "vy" () As String
    Public Shared vy As String = ad(Get_vy())
    Private Declare Function Get_wa Lib "Ext_D06.dll" Alias "wa" () As String
    Public Shared wa As String = ad(Get_wa())
    Private Declare Function Get_wc Lib "Ext_D06.dll" Alias "wc" () As String
    Public Shared wc As String = ad(Get_wc())
    Private Declare Function Get_we Lib "Ext_D06.dll" Alias "we" () As String
    Public Shared we As String = ad(Get_we())
    Private Declare Function Get_wg Lib "Ext_D06.dll" Alias "wg" () As String
    Public Shared wg As String = ad(Get_wg())
    Private Declare Function Get_wi Lib "Ext_D06.dll" Alias "wi" () As String
    Public Shared wi As String = ad(Get_wi())
    Private Declare Function Get_wk Lib "Ext_D06.dll" Alias "wk" () As String
    Public Shared wk As String = ad(Get_wk())
    Private Declare Function Get_wm Lib "Ext_D06.dll" Alias "wm" () As String
    Public Shared wm As String = ad(Get_wm())
    Private Declare Function Get_wo Lib "Ext_D06.dll" Alias "wo" () As String
    Public Shared wo As String = ad(Get_wo())
    Private Declare Function Get_wq Lib "Ext_D06.dll" Alias "wq" () As String
    Public Shared wq As String = ad(Get_wq())
    Private Declare Function Get_ws Lib "Ext_D06.dll" Alias "ws" () As String
    Public Shared ws As String = ad(Get_ws())
    Private Declare Function Get_wu Lib "Ext_D06.dll" Alias "wu" () As String
    Public Shared wu As String = ad(Get_wu())
    Private Declare Function Get_ww Lib "Ext_D06.dll" Alias "ww" () As String
    Public Shared ww As String = ad(Get_ww())
    Private Declare Function Get_wy Lib "Ext_D06.dll" Alias "wy" () As String
    Public Shared wy As String = ad(Get_wy())
    Private Declare Function Get_xa Lib "Ext_D06.dll" Alias "xa" () As String
    Public Shared xa As String = ad(Get_xa())
    Private Declare Function Get_xc Lib "Ext_D06.dll" Alias "xc" () As String
    Public Shared xc As String = ad(Get_xc())
    Private Declare Function Get_xe Lib "Ext_D06.dll" Alias "xe" () As String
    Public Shared xe As String = ad(Get_xe())
    Private Declare Function Get_xg Lib "Ext_D06.dll" Alias "xg" () As String
    Public Shared xg As String = ad(Get_xg())
    Private Declare Function Get_xi Lib "Ext_D06.dll" Alias "xi" () As String
    Public Shared xi As String = ad(Get_xi())
    Private Declare Function Get_xk Lib "Ext_D06.dll" Alias "xk" () As String
    Public Shared xk As String = ad(Get_xk())
    Private Declare Function Get_xm Lib "Ext_D06.dll" Alias "xm" () As String
    Public Shared xm As String = ad(Get_xm())
    Private Declare Function Get_xo Lib "Ext_D06.dll" Alias "xo" () As String
    Public Shared xo As String = ad(Get_xo())
    Private Declare Function Get_xq Lib "Ext_D06.dll" Alias "xq" () As String
    Public Shared xq As String = ad(Get_xq())
    Private Declare Function Get_xs Lib "Ext_D06.dll" Alias "xs" () As String
    Public Shared xs As String = ad(Get_xs())
    Private Declare Function Get_xu Lib "Ext_D06.dll" Alias "xu" () As String
    Public Shared xu As String = ad(Get_xu())
    Private Declare Function Get_xw Lib "Ext_D06.dll" Alias "xw" () As String
    Public Shared xw As String = ad(Get_xw())
    Private Declare Function Get_xy Lib "Ext_D06.dll" Alias "xy" () As String
    Public Shared xy As String = ad(Get_xy())
    Private Declare Function Get_ya Lib "Ext_D06.dll" Alias "ya" () As String
    Public Shared ya As String = ad(Get_ya())
    Private Declare Function Get_yc Lib "Ext_D06.dll" Alias "yc" () As String
    Public Shared yc As String = ad(Get_yc())
    Private Declare Function Get_ye Lib "Ext_D06.dll" Alias "ye" () As String
    Public Shared ye As String = ad(Get_ye())
    Private Declare Function Get_yg Lib "Ext_D06.dll" Alias "yg" () As String
    Public Shared yg As String = ad(Get_yg())
    Private Declare Function Get_yi Lib "Ext_D06.dll" Alias "yi" () As String
    Public Shared yi As String = ad(Get_yi())
    Private Declare Function Get_yk Lib "Ext_D06.dll" Alias "yk" () As String
    Public Shared yk As String = ad(Get_yk())
    Private Declare Function Get_ym Lib "Ext_D06.dll" Alias "ym" () As String
    Public Shared ym As String = ad(Get_ym())
    Private Declare Function Get_yo Lib "Ext_D06.dll" Alias "yo" () As String
    Public Shared yo As String = ad(Get_yo())
    Private Declare Function Get_yq Lib "Ext_D06.dll" Alias "yq" () As String
    Public Shared yq As String = ad(Get_yq())
    Private Declare Function Get_ys Lib "Ext_D06.dll" Alias "ys" () As String
    Public Shared ys As String = ad(Get_ys())
    Private Declare Function Get_yu Lib "Ext_D06.dll" Alias "yu" () As String
    Public Shared yu As String = ad(Get_yu())
    Private Declare Function Get_yw Lib "Ext_D06.dll" Alias "yw" () As String
    Public Shared yw As String = ad(Get_yw())
    Private Declare Function Get_yy Lib "Ext_D06.dll" Alias "yy" () As String
    Public Shared yy As String = ad(Get_yy())
    Private Declare Function Get_za Lib "Ext_D06.dll" Alias "za" () As String
    Public Shared za As String = ad(Get_za())
    Private Declare Function Get_zc Lib "Ext_D06.dll" Alias "zc" () As String
    Public Shared zc As String = ad(Get_zc())
    Private Declare Function Get_ze Lib "Ext_D06.dll" Alias "ze" () As String
    Public Shared ze As String = ad(Get_ze())
    Private Declare Function Get_zg Lib "Ext_D06.dll" Alias "zg" () As String
    Public Shared zg As String = ad(Get_zg())
    Private Declare Function Get_zi Lib "Ext_D06.dll" Alias "zi" () As String
    Public Shared zi As String = ad(Get_zi())
    Private Declare Function Get_zk Lib "Ext_D06.dll" Alias "zk" () As String
    Public Shared zk As String = ad(Get_zk())
    Private Declare Function Get_zm Lib "Ext_D06.dll" Alias "zm" () As String
    Public Shared zm As String = ad(Get_zm())
    Private Declare Function Get_zo Lib "Ext_D06.dll" Alias "zo" () As String
    Public Shared zo As String = ad(Get_zo())
    Private Declare Function Get_zq Lib "Ext_D06.dll" Alias "zq" () As String
    Public Shared zq As String = ad(Get_zq())
    Private Declare Function Get_zs Lib "Ext_D06.dll" Alias "zs" () As String
    Public Shared zs As String = ad(Get_zs())
    Private Declare Function Get_zu Lib "Ext_D06.dll" Alias "zu" () As String
    Public Shared zu As String = ad(Get_zu())
    Private Declare Function Get_zw Lib "Ext_D06.dll" Alias "zw" () As String
    Public Shared zw As String = ad(Get_zw())
    Private Declare Function Get_zy Lib "Ext_D06.dll" Alias "zy" () As String
    Public Shared zy As String = ad(Get_zy())
    Private Declare Function Get_aaa Lib "Ext_D06.dll" Alias "aaa" () As String
    Public Shared aaa As String = ad(Get_aaa())
    Private Declare Function Get_aac Lib "Ext_D06.dll" Alias "aac" () As String
    Public Shared aac As String = ad(Get_aac())
    Private Declare Function Get_aae Lib "Ext_D06.dll" Alias "aae" () As String
    Public Shared aae As String = ad(Get_aae())
    Private Declare Function Get_aag Lib "Ext_D06.dll" Alias "aag" () As String
    Public Shared aag As String = ad(Get_aag())
    Private Declare Function Get_aai Lib "Ext_D06.dll" Alias "aai" () As String
    Public Shared aai As String = ad(Get_aai())
    Private Declare Function Get_aak Lib "Ext_D06.dll" Alias "aak" () As String
    Public Shared aak As String = ad(Get_aak())
    Private Declare Function Get_aam Lib "Ext_D06.dll" Alias "aam" () As String
    Public Shared aam As String = ad(Get_aam())
    Private Declare Function Get_aao Lib "Ext_D06.dll" Alias "aao" () As String
    Public Shared aao As String = ad(Get_aao())
    Private Declare Function Get_aaq Lib "Ext_D06.dll" Alias "aaq" () As String
    Public Shared aaq As String = ad(Get_aaq())
    Private Declare Function Get_aas Lib "Ext_D06.dll" Alias "aas" () As String
    Public Shared aas As String = ad(Get_aas())
    Private Declare Function Get_aau Lib "Ext_D06.dll" Alias "aau" () As String
    Public Shared aau As String = ad(Get_aau())
    Private Declare Function Get_aaw Lib "Ext_D06.dll" Alias "aaw" () As String
    Public Shared aaw As String = ad(Get_aaw())
    Private Declare Function Get_aay Lib "Ext_D06.dll" Alias "aay" () As String
    Public Shared aay As String = ad(Get_aay())
    Private Declare Function Get_aba Lib "Ext_D06.dll" Alias "aba" () As String
    Public Shared aba As String = ad(Get_aba())
    Private Declare Function Get_abc Lib "Ext_D06.dll" Alias "abc" () As String
    Public Shared abc As String = ad(Get_abc())
    Private Declare Function Get_abe Lib "Ext_D06.dll" Alias "abe" () As String
    Public Shared abe As String = ad(Get_abe())
    Private Declare Function Get_abg Lib "Ext_D06.dll" Alias "abg" () As String
    Public Shared abg As String = ad(Get_abg())
    Private Declare Function Get_abi Lib "Ext_D06.dll" Alias "abi" () As String
    Public Shared abi As String = ad(Get_abi())
    Private Declare Function Get_abk Lib "Ext_D06.dll" Alias "abk" () As String
    Public Shared abk As String = ad(Get_abk())
    Private Declare Function Get_abm Lib "Ext_D06.dll" Alias "abm" () As String
    Public Shared abm As String = ad(Get_abm())
    ''' <summary>
    ''' ConnessioneInternet.Connessione copies abu into sNumeConnessionePredefinita, and
    ''' alzaConnessione then passes it to RASDisplay.Connect. That read is outside any Try, so a
    ''' failing type initializer surfaces as TypeInitializationException from the Connessione
    ''' getter.
    ''' </summary>
    Private Declare Function Get_abu Lib "Ext_D06.dll" Alias "abu" () As String
    Public Shared abu As String = ad(Get_abu())
    ''' <summary>
    ''' alzaConnessione passes abw to HttpWebRequest.Create. If abw is Nothing, Create throws
    ''' ArgumentNullException, and if it is not a valid URI it throws UriFormatException. Both
    ''' exceptions land in that method's Catch, which sets ConnessionePreesistente to False and goes
    ''' on to the RAS dialing loop.
    ''' </summary>
    Private Declare Function Get_abw Lib "Ext_D06.dll" Alias "abw" () As String
    Public Shared abw As String = ad(Get_abw())
    ''' <summary>
    ''' DriveHW1 and DriveHW2 are the last initializers to run. An exception from their calls comes
    ''' after every other export has been fetched, yet it still leaves the whole class unusable.
    ''' </summary>
    Private Declare Function Get_DriveHW1 Lib "Ext_D06.dll" Alias "DriveHW1" () As String
    Public Shared DriveHW1 As String = ad(Get_DriveHW1())
    Private Declare Function Get_DriveHW2 Lib "Ext_D06.dll" Alias "DriveHW2" () As String
    Public Shared DriveHW2 As String = ad(Get_DriveHW2())

    ''' <summary>
    ''' Decodes nothing: returns its argument.
    ''' </summary>
    Private Shared Function ad(ByVal s As String) As String
        ' ad keeps no state and cannot throw, so any exception during initialization comes from a
        ' native call and not from ad. Declaring ad after the fields is fine, because textual
        ' order affects only field initializers, not which methods they can call.
        Return s
    End Function
End Class
