/* Stand-in for the native library Ext_D07 that PeldaLix loads (GotoSwapLoop, the module Costanti,
   SIE_LangFont, LFrmPeldaLix, c_Common). The real library can't be had; it exports only the entry points
   the program calls, each named as the member it fills. The values are ours, worked out from the callers:
   SQL texts, tables and columns of the shipped schema (PeldaLix/src/PeldaLix.sql), translation keys
   of the language files (Languages/Italiano.txt, English.txt), designer names, texts and fonts, file names
   and separators, and values shared with other stand-ins (Ext_D05 colour marker, Ext_D11 report file). */
#include <string.h>

char *AppRelease(void) { return strdup("01.00.07"); } /* release seeded in RELEASE_PRG by PeldaLix.sql */
char *LanguageFileName(void) { return strdup("Italiano"); } /* resource name of the Italian language file */
char *DefaultDateText(void) { return strdup("01/01/1900"); } /* the 'no date' value (cf. the 01/01/1900 check in PaymentRequestForm) */
char *DefaultValueOneText(void) { return strdup("\r\n"); } /* line break ending each message line */
char *DefaultValueTwoText(void) { return strdup(" - "); } /* separator */
char *LicenseQuery(void) { return strdup("SELECT * FROM LICENSE"); } /* licence row */
char *UpgradeRelease010001(void) { return strdup("01.00.01"); } /* release written by Convert01_00_01 */
char *KeyHardwareId(void) { return strdup("Field0"); } /* LICENSE column */
char *KeyInitialAcceptanceDate(void) { return strdup("Field1"); } /* LICENSE column */
char *KeyCurrentCode(void) { return strdup("Field2"); } /* LICENSE column */
char *KeyTrialStartDate(void) { return strdup("Field3"); } /* LICENSE column */
char *KeyLastPaymentDate(void) { return strdup("Field4"); } /* LICENSE column */
char *KeyPurchasedSessions(void) { return strdup("Field5"); } /* LICENSE column */
char *KeyRemainingSessions(void) { return strdup("Field6"); } /* LICENSE column */
char *KeyPilotUser(void) { return strdup("Field7"); } /* LICENSE column */
char *KeyChangedSkKeyCheck(void) { return strdup("Field8"); } /* LICENSE column */
char *KeyChangedSkKey(void) { return strdup("Field8"); } /* LICENSE column */
char *KeyMultiKey(void) { return strdup("Field9"); } /* LICENSE column */
char *KeyConnInvoices(void) { return strdup("Field10"); } /* LICENSE column */
char *ahe(void) { return strdup("SELECT * FROM CONFIGURATION"); } /* configuration query */
char *alu(void) { return strdup("12345678"); } /* first-run password */
char *alw(void) { return strdup("M_000301"); } /* translation key */
char *aly(void) { return strdup("D_000301"); } /* translation key */
char *ama(void) { return strdup("devpc.example"); } /* developer machine (as in LicenseForm) */
char *amc(void) { return strdup("3E612EA2"); } /* developer disk serial (as in LicenseForm) */
char *ame(void) { return strdup("D_000085"); } /* translation key */
char *amg(void) { return strdup("D_000086"); } /* translation key */
char *ami(void) { return strdup("D_000087"); } /* translation key */
char *amk(void) { return strdup("D_000087"); } /* translation key */
char *amm(void) { return strdup("it"); } /* language code */
char *amo(void) { return strdup("M_000302"); } /* translation key */
char *amq(void) { return strdup("skKey1"); }
char *ams(void) { return strdup("M_000303"); } /* translation key */
char *amu(void) { return strdup("skKey2"); }
char *amw(void) { return strdup("skKey1"); }
char *amy(void) { return strdup("Description"); }
char *ana(void) { return strdup("skKey1"); }
char *anh(void) { return strdup("skKey1"); }
char *anl(void) { return strdup("Description"); }
char *ann(void) { return strdup("Customer2Description"); } /* CONFIGURATION column */
char *anp(void) { return strdup("Email2Description"); } /* CONFIGURATION column */
char *anr(void) { return strdup("CustomersSave"); } /* CONFIGURATION column */
char *ant(void) { return strdup("Password"); } /* CONFIGURATION column */
char *anv(void) { return strdup("SelectedLanguage"); } /* CONFIGURATION column */
char *anx(void) { return strdup("PrevalentCurrency"); } /* CONFIGURATION column */
char *anz(void) { return strdup("DisableDisclaimer"); } /* CONFIGURATION column */
char *aob(void) { return strdup("CompleteCustomerData"); } /* CONFIGURATION column */
char *aod(void) { return strdup("MemoDescrizioni"); } /* CONFIGURATION column */
char *aof(void) { return strdup("SelezioneRapidaDescrizioni"); } /* CONFIGURATION column */
char *aoh(void) { return strdup("Customer2Description"); } /* CONFIGURATION column */
char *aoj(void) { return strdup("Email2Description"); } /* CONFIGURATION column */
char *aol(void) { return strdup("CustomersSave"); } /* CONFIGURATION column */
char *aon(void) { return strdup("Password"); } /* CONFIGURATION column */
char *aop(void) { return strdup("skKey1"); }
char *aor(void) { return strdup("skKey2"); }
char *aot(void) { return strdup("skKey1"); }
char *aov(void) { return strdup("M_000304"); } /* translation key */
char *aox(void) { return strdup("M_000305"); } /* translation key */
char *aoz(void) { return strdup("M_000306"); } /* translation key */
char *apb(void) { return strdup("STRIPECODE"); }
char *apd(void) { return strdup("STRIPECODE"); }
char *apf(void) { return strdup("skKey2"); }
char *aph(void) { return strdup("skKey1"); }
char *apj(void) { return strdup("Customer2Description"); } /* CONFIGURATION column */
char *apl(void) { return strdup("Email2Description"); } /* CONFIGURATION column */
char *apn(void) { return strdup("Password"); } /* CONFIGURATION column */
char *app(void) { return strdup("SelectedLanguage"); } /* CONFIGURATION column */
char *apr(void) { return strdup("SelectedLanguage"); } /* CONFIGURATION column */
char *apt(void) { return strdup("PrevalentCurrency"); } /* CONFIGURATION column */
char *apv(void) { return strdup("DisableDisclaimer"); } /* CONFIGURATION column */
char *apx(void) { return strdup("CompleteCustomerData"); } /* CONFIGURATION column */
char *apz(void) { return strdup("RadarSecurity"); } /* CONFIGURATION column */
char *aqb(void) { return strdup("MemoDescrizioni"); } /* CONFIGURATION column */
char *aqd(void) { return strdup("MemoDescrizioni"); } /* CONFIGURATION column */
char *aqf(void) { return strdup("ID"); }
char *aqh(void) { return strdup("ID"); }
char *aqj(void) { return strdup("ID"); }
char *aql(void) { return strdup("Description"); }
char *aqn(void) { return strdup("D_000302"); } /* translation key */
char *aqp(void) { return strdup("Description"); }
char *aqr(void) { return strdup("STRIPECODE"); }
char *aqt(void) { return strdup("STRIPECODE"); }
char *aqv(void) { return strdup("skKey1"); }
char *aqx(void) { return strdup("skKey1"); }
char *aqz(void) { return strdup("skKey2"); }
char *arb(void) { return strdup("skKey2"); }
char *ard(void) { return strdup("skKey2"); }
char *arf(void) { return strdup("Description ASC"); }
char *arh(void) { return strdup("sk_test_PeldaLix"); } /* test key of the billing stand-in, copied by the hidden developer button */
char *arj(void) { return strdup("M_000307"); } /* translation key */
char *arl(void) { return strdup("M_000308"); } /* translation key */
char *arp(void) { return strdup("StripePayments.csv"); } /* StripeReport's CSV (Ext_D11 CsvFileName) */
char *arr(void) { return strdup("StripePayments.csv"); }
char *art(void) { return strdup("Stripe key refused: today's payments could not be read"); } /* StripeReport's TodayError (Ext_D11) */
char *arv(void) { return strdup("StripePayments.csv"); }
char *arx(void) { return strdup("M_000309"); } /* translation key */
char *arz(void) { return strdup("M_000310"); } /* translation key */
char *asb(void) { return strdup("M_000311"); } /* translation key */
char *bdl(void) { return strdup("btnDCDelete"); }
char *bdn(void) { return strdup("CANCELLA"); }
char *bdp(void) { return strdup("btnDCModify"); }
char *bdr(void) { return strdup("MODIFICA"); }
char *bdt(void) { return strdup("btnDCNew"); }
char *bdv(void) { return strdup("NUOVO"); }
char *bdx(void) { return strdup("dgDCDisclaimer"); }
char *bdz(void) { return strdup("Disclaimer"); }
char *beb(void) { return strdup("Disclaimer"); }
char *bed(void) { return strdup("lDCDescription"); }
char *bef(void) { return strdup("Disclaimer"); }
char *beh(void) { return strdup("Microsoft Sans Serif"); }
char *bej(void) { return strdup("lDCAdvice"); }
char *bel(void) { return strdup("I disclaimer per tutte le aziende non si possono cancellare."); }
char *ben(void) { return strdup("btnDCSelect"); }
char *bep(void) { return strdup("SELEZIONA"); }
char *ber(void) { return strdup("btnDCAbort"); }
char *bet(void) { return strdup("INDIETRO"); }
char *bev(void) { return strdup("frmDisclaimers"); }
char *bex(void) { return strdup("Disclaimer"); }
char *bdh(void) { return strdup("Disclaimers"); } /* DataTable name */
char *bdj(void) { return strdup("SELECT ID, Disclaimer, Language_, IDKEY, '' AS Description FROM Disclaimers WHERE IDKEY IN (0, "); } /* closed by the caller */
char *bez(void) { return strdup("D_000303"); } /* translation key */
char *bfb(void) { return strdup("IDKEY"); }
char *bfd(void) { return strdup("Description"); }
char *bff(void) { return strdup("Per tutte"); } /* as frmMemoDescription's label for key 0 */
char *bfh(void) { return strdup("IDKEY"); }
char *bfj(void) { return strdup("ID"); }
char *bfl(void) { return strdup("Description"); }
char *bfn(void) { return strdup("Description"); }
char *bfp(void) { return strdup("ID"); }
char *bfr(void) { return strdup("ID"); }
char *bft(void) { return strdup("ID"); }
char *bfv(void) { return strdup("Disclaimer"); }
char *bfx(void) { return strdup("D_000304"); } /* translation key */
char *bfz(void) { return strdup("Disclaimer"); }
char *bgb(void) { return strdup("Language_"); }
char *bgd(void) { return strdup("D_000305"); } /* translation key */
char *bgf(void) { return strdup("Language_"); }
char *bgh(void) { return strdup("IDKEY"); }
char *bgj(void) { return strdup("IDKEY"); }
char *bgl(void) { return strdup("IDKEY"); }
char *bgn(void) { return strdup("Description"); }
char *bgp(void) { return strdup("D_000302"); } /* translation key */
char *bgr(void) { return strdup("Description"); }
char *bgt(void) { return strdup("M_000312"); } /* translation key */
char *bhx(void) { return strdup("Microsoft Sans Serif"); }
char *bhz(void) { return strdup("lLCMex"); }
char *bib(void) { return strdup("Microsoft Sans Serif"); }
char *bid(void) { return strdup("lnkLCText"); }
char *bif(void) { return strdup("Contratto di licenza"); }
char *bih(void) { return strdup("cbLCOK1"); }
char *bij(void) { return strdup("Ho letto e accetto il contratto di licenza"); }
char *bil(void) { return strdup("btnLCDid0"); }
char *bin(void) { return strdup("Letto"); }
char *bip(void) { return strdup("btnLCDid1"); }
char *bir(void) { return strdup("Approvato"); }
char *bit(void) { return strdup("cbLCOK2"); }
char *biv(void) { return strdup("Approvo specificamente le clausole vessatorie"); }
char *bix(void) { return strdup("btnLCDid3"); }
char *biz(void) { return strdup("Approvato"); }
char *bjb(void) { return strdup("btnLCConfirm"); }
char *bjd(void) { return strdup("CONFERMA"); }
char *bjf(void) { return strdup("btnLCAbort"); }
char *bjh(void) { return strdup("ANNULLA"); }
char *bjj(void) { return strdup("btnLCDid2"); }
char *bjl(void) { return strdup("Letto"); }
char *bjn(void) { return strdup("Microsoft Sans Serif"); }
char *bjp(void) { return strdup("lnkLCVex"); }
char *bjr(void) { return strdup("Clausole vessatorie"); }
char *bjt(void) { return strdup("btnLCBypass"); }
char *bjv(void) { return strdup("Bypass"); }
char *bjx(void) { return strdup("frmLicense"); }
char *bjz(void) { return strdup("Licenza"); }
char *bkb(void) { return strdup("D_000306"); } /* translation key */
char *bkh(void) { return strdup("http://www.peldalix.example/Licenza.htm"); }
char *bkj(void) { return strdup("http://www.peldalix.example/ClausoleVessatorie.htm"); }
char *bkl(void) { return strdup("SELECT * FROM SHOPPING WHERE Processed <> True"); } /* the open purchase */
char *bkn(void) { return strdup("ID"); } /* SHOPPING column */
char *bkp(void) { return strdup("OrderDate"); } /* SHOPPING column */
char *bkr(void) { return strdup("DateLicenseView"); } /* SHOPPING column */
char *bkt(void) { return strdup("DateLicenseApproval"); } /* SHOPPING column */
char *bkv(void) { return strdup("DateUnfairClausesView"); } /* SHOPPING column */
char *bkx(void) { return strdup("DateUnfairClausesApproval"); } /* SHOPPING column */
char *bkz(void) { return strdup("Multikey"); } /* SHOPPING column */
char *blb(void) { return strdup("ConnInvoices"); } /* SHOPPING column */
char *bld(void) { return strdup("Taglio"); } /* SHOPPING column */
char *blf(void) { return strdup("Total"); } /* SHOPPING column */
char *blh(void) { return strdup("Processed"); } /* SHOPPING column */
char *blj(void) { return strdup("SELECT MAX(ID) FROM SHOPPING"); } /* id of the row just added */
char *mj(void) { return strdup("Microsoft Sans Serif"); }
char *ml(void) { return strdup("ErrPwd2"); }
char *mn(void) { return strdup("NoColorLabel"); } /* RenveZa's keep-colour marker (Ext_D05 IgnoraControlli) */
char *mp(void) { return strdup("Microsoft Sans Serif"); }
char *mr(void) { return strdup("ErrPwd1"); }
char *mt(void) { return strdup("NoColorLabel"); }
char *mv(void) { return strdup("Microsoft Sans Serif"); }
char *mx(void) { return strdup("ErrOldPWD"); }
char *mz(void) { return strdup("NoColorLabel"); }
char *nb(void) { return strdup("txtRipetiNuovaPWD"); }
char *nd(void) { return strdup("txtNuovaPWD"); }
char *nf(void) { return strdup("txtVecchiaPWD"); }
char *nh(void) { return strdup("CambioPWD_lbl_RipetiNew"); }
char *nj(void) { return strdup("Ripeti la nuova password"); }
char *nl(void) { return strdup("CambioPWD_lbl_New"); }
char *nn(void) { return strdup("Nuova password"); }
char *np(void) { return strdup("CambioPWD_lbl_Old"); }
char *nr(void) { return strdup("Vecchia password"); }
char *nt(void) { return strdup("btnRinuncia"); }
char *nv(void) { return strdup("RINUNCIA"); }
char *nx(void) { return strdup("btnConferma"); }
char *nz(void) { return strdup("CONFERMA"); }
char *ob(void) { return strdup("btnChiuso1"); }
char *od(void) { return strdup("btnAperto1"); }
char *of(void) { return strdup("La password deve avere almeno 8 caratteri."); }
char *oh(void) { return strdup("12345678"); } /* first-run password */
char *oj(void) { return strdup("UPDATE USERS SET "); }
char *ol(void) { return strdup("PasswordCrittata = "); }
char *oo(void) { return strdup(" WHERE ID = "); }
char *rn(void) { return strdup("Microsoft Sans Serif"); }
char *rp(void) { return strdup("lAPMsg"); }
char *rr(void) { return strdup("btnAPInterrompi"); }
char *rt(void) { return strdup("INTERROMPI"); }
char *rv(void) { return strdup("Microsoft Sans Serif"); }
char *rx(void) { return strdup("lAPPratt"); }
char *rz(void) { return strdup("Attesa del pagamento..."); }
char *sb(void) { return strdup("frmAttesaPagamento"); }
char *sd(void) { return strdup("Attesa pagamento"); }
char *sf(void) { return strdup("D_000307"); } /* translation key */
char *cll(void) { return strdup("Microsoft Sans Serif"); }
char *cln(void) { return strdup("lUCText"); }
char *clp(void) { return strdup("lUCCode"); }
char *clr(void) { return strdup("Codice"); }
char *clt(void) { return strdup("txtUCCode"); }
char *clv(void) { return strdup("btnUCExit"); }
char *clx(void) { return strdup("CONFERMA"); }
char *clz(void) { return strdup("btnUCAbort"); }
char *cmb(void) { return strdup("ANNULLA"); }
char *cmd(void) { return strdup("frmUnlockCode"); }
char *cmf(void) { return strdup("Codice di sblocco"); }
char *cmh(void) { return strdup("D_000308"); } /* translation key */
char *PathSeparator(void) { return strdup("/"); } /* separator of this platform's folders */
char *DoublePathSeparator(void) { return strdup("//"); }
char *AppFolderName(void) { return strdup("/PeldaLix"); } /* program folder under the common data folder */
char *MenuOptionsKey(void) { return strdup("D_000316"); } /* translation key */
char *MenuConfigurationKey(void) { return strdup("D_000317"); } /* translation key */
char *MenuLicenseKey(void) { return strdup("D_000318"); } /* translation key */
char *MenuStatisticsKey(void) { return strdup("D_000319"); } /* translation key */
char *MenuReportKey(void) { return strdup("D_000320"); } /* translation key */
char *MenuTransactionsReportKey(void) { return strdup("D_000321"); } /* translation key */
char *MenuHtmlReportKey(void) { return strdup("D_000322"); } /* translation key */
char *MenuReconciliationKey(void) { return strdup("D_000323"); } /* translation key */
char *MenuDocumentationKey(void) { return strdup("D_000324"); } /* translation key */
char *MenuColoursKey(void) { return strdup("D_000325"); } /* translation key */
char *MenuUsersKey(void) { return strdup("D_000326"); } /* translation key */
char *MenuPasswordKey(void) { return strdup("D_000327"); } /* translation key */
char *DatabaseConnectionString(void) { return strdup("Data Source=PeldaLix.db;Version=3;"); } /* SQLite database beside the program */
char *CounterFileName(void) { return strdup("\\SIEbW106U.000"); } /* counter file LicenseForm writes at trial activation */
char *CounterFileMissingKey(void) { return strdup("M_000320"); } /* translation key */
char *TitleKey(void) { return strdup("D_000328"); } /* translation key */
char *TitleTransactionsKey(void) { return strdup("D_000329"); } /* translation key */
char *TitleReleaseKey(void) { return strdup("D_000330"); } /* translation key */
char *StripeKeyMissingKey(void) { return strdup("M_000321"); } /* translation key */
char *ClearFieldsKey(void) { return strdup("M_000322"); } /* translation key */
char *PaymentPaidKey(void) { return strdup("M_000323"); } /* translation key */
char *PaymentNotPaidKey(void) { return strdup("M_000324"); } /* translation key */
char *NotAdminKey(void) { return strdup("M_000325"); } /* translation key */
char *ReportTitleKey(void) { return strdup("D_000331"); } /* translation key */
char *ReportTitleFile(void) { return strdup("PeldaLixReportTitle.txt"); } /* title file written beside the CSV report */
char *ReportViewer(void) { return strdup("excel.exe"); } /* the spreadsheet program started after the CSV report is written ("EXCEL") */
char *WebServiceFile(void) { return strdup("PeldaLixWS.txt"); } /* downloaded file holding the web-service address */
char *DocumentationUrl(void) { return strdup("http://www.peldalix.example/Documentazione.htm"); }
char *UserPasswordQuery(void) { return strdup("SELECT PasswordCrittata FROM USERS WHERE ID = "); } /* closed by the caller with the user id */
char *VatExistsKey(void) { return strdup("M_000326"); } /* translation key */
char *HelpMenuText(void) { return strdup("?"); } /* designer text of the help menu */
char *AboutMenuText(void) { return strdup("Informazioni su PeldaLix"); } /* designer text of the about item */
char *Ct_SQL_uQuerySelezione(void) { return strdup("SELECT * FROM LICENSE"); }
char *Ct_Maiuscolo(void) { return strdup("_"); } /* placeholder turned into a space in the disclaimer text */
char *Ct_Vuoto(void) { return strdup(""); }
char *Ct_Chiave_Crypt(void) { return strdup("PLxK7m2Q"); } /* key of the Stripe key sent by the licence server */
char *Ct_Enter(void) { return strdup("\r\n"); }
char *Ct_SIE_Mail_Info_PeldaLix(void) { return strdup("info@peldalix.example"); }
char *Ct_Taxid_Type(void) { return strdup("eu_vat"); }
char *Ct_PaymentCurrency(void) { return strdup("EUR"); }
char *Ct_trattino(void) { return strdup("-"); }
char *Ct_spazio_trattino_spazio(void) { return strdup(" - "); }
char *Ct_TR_Lang_it_IT(void) { return strdup("it"); }
char *Ctm_000039(void) { return strdup("M_000039"); } /* translation key */
char *Ctm_000048(void) { return strdup("M_000048"); } /* translation key */
char *Ctm_000049(void) { return strdup("M_000049"); } /* translation key */
char *Ctm_000050(void) { return strdup("M_000050"); } /* translation key */
char *Ctm_000051(void) { return strdup("M_000051"); } /* translation key */
char *Ctm_000053(void) { return strdup("M_000300"); } /* M_000053 is NewRowForm's empty-list message */
char *Ctm_000054(void) { return strdup("M_000054"); } /* translation key */
char *Ctm_000206(void) { return strdup("M_000206"); } /* translation key */
char *Ctm_000207(void) { return strdup("M_000207"); } /* translation key */
char *Ctm_000208(void) { return strdup("M_000208"); } /* translation key */
char *Ctm_000209(void) { return strdup("M_000209"); } /* translation key */
char *Ctm_000214(void) { return strdup("M_000214"); } /* translation key */
char *Ctm_000215(void) { return strdup("M_000215"); } /* translation key */
char *Ctm_000216(void) { return strdup("M_000216"); } /* translation key */
char *Ctm_000217(void) { return strdup("M_000217"); } /* translation key */
char *Ctm_000228(void) { return strdup("M_000228"); } /* translation key */
char *Ctm_000236(void) { return strdup("M_000236"); } /* translation key */
char *Ctm_000237(void) { return strdup("M_000237"); } /* translation key */
char *Ctm_000240(void) { return strdup("M_000240"); } /* translation key */
char *Ctm_000242(void) { return strdup("M_000242"); } /* translation key */
char *Ctm_000245(void) { return strdup("M_000245"); } /* translation key */
char *Ctm_000246(void) { return strdup("SELECT * FROM SHOPPING WHERE ID = "); }
char *Ctm_000247(void) { return strdup("DateLicenseView"); }
char *Ctm_000248(void) { return strdup("DateLicenseApproval"); }
char *Ctm_000249(void) { return strdup("DateUnfairClausesView"); }
char *Ctm_000250(void) { return strdup("DateUnfairClausesApproval"); }
char *Ctm_251(void) { return strdup("Taglio"); }
char *Ctm_Multikey(void) { return strdup("Multikey"); }
char *Ctm_000251(void) { return strdup("Data visualizzazione clausole vessatorie: "); } /* vendor mail label */
char *Ctm_000252(void) { return strdup("Data approvazione clausole vessatorie: "); } /* vendor mail label */
char *Ctm_000258(void) { return strdup("Acquisto licenza PeldaLix"); } /* vendor mail heading */
char *Ctm_000259(void) { return strdup("M_000259"); } /* translation key */
char *Ctm_000261(void) { return strdup("M_000261"); } /* translation key */
char *Ctm_000267(void) { return strdup("M_000267"); } /* translation key */
char *Ctm_000269(void) { return strdup("M_000269"); } /* translation key */
char *Ctm_000271(void) { return strdup("M_000271"); } /* translation key */
char *Ctm_000272(void) { return strdup("M_000272"); } /* translation key */
char *Ctm_000273(void) { return strdup("M_000273"); } /* translation key */
char *Ctm_000274(void) { return strdup("M_000274"); } /* translation key */
char *Ctm_000275(void) { return strdup("M_000275"); } /* translation key */
char *SQLCustomers(void) { return strdup("SELECT ID, Customer, Email, Currency, Language, Address1, Address2, PostalCode, City, ProvinceState, Nation, FiscalCode, TaxID, PEC, FECode, CustomerID, '' AS C, '' AS D FROM CUSTOMERS"); }
char *Q_SELECT_SEL(void) { return strdup("SELECT ID, Description_, Currency_, Amount, IDKEY, '' AS Description FROM DESCRIPTIONS WHERE IDKEY IN (0, "); } /* closed by the caller */
char *Id(void) { return strdup("ID"); }
char *Code(void) { return strdup("ID"); }
char *Description_(void) { return strdup("Description_"); }
char *Currency(void) { return strdup("Currency_"); }
char *Amount(void) { return strdup("Amount"); }
char *S_ID(void) { return strdup("ID"); }
char *S_Description(void) { return strdup("Description"); }
char *Selection(void) { return strdup("Description"); }
char *SelectionType(void) { return strdup("IDKEY"); }
char *Selection_None(void) { return strdup("Per tutte"); }
char *stripeKeyID(void) { return strdup("IDKEY"); }
char *D_000020(void) { return strdup("M_000313"); } /* translation key */
char *traITA(void) { return strdup("it"); }
char *traENG(void) { return strdup("en"); }
char *SIE_Italiano(void) { return strdup("it"); }
char *SIE_brsTesto1(void) { return strdup("D_000312"); } /* translation key */
char *SIE_strTitle1(void) { return strdup("D_000313"); } /* translation key */
char *tbl_flx_liv(void) { return strdup("D_000302"); } /* translation key */
char *tbl_usr_adm(void) { return strdup("Admin"); }
char *SELECT_UTENTI(void) { return strdup("SELECT ID, UserName_, PasswordCrittata, IsAdmin, '' AS Admin, IDUTG FROM USERS"); }
char *_WithPsw(void) { return strdup("Admin"); } /* display column, its text for administrators and its header key */
char *_nowithpsw(void) { return strdup("No"); }
char *_bit_WithPsw(void) { return strdup("IsAdmin"); }
char *_ID_(void) { return strdup("ID"); }
char *_IDUT(void) { return strdup("IDUT"); }
char *_UserName_(void) { return strdup("UserName_"); }
char *_Utenti(void) { return strdup("D_000315"); } /* translation key */
char *_LUtUTENTI(void) { return strdup("lUtUTENTI"); }
char *_IDUTG(void) { return strdup("IDUTG"); }
char *_IDUG(void) { return strdup("IDUG"); }
char *_bitUG(void) { return strdup("bitUG"); }
char *_WPsw(void) { return strdup("WPsw"); }
char *_GestioneUtenti(void) { return strdup("D_000314"); } /* translation key */
char *_LoginDefault(void) { return strdup("M_000314"); } /* translation key */
char *_LoginDeleteDenied(void) { return strdup("M_000315"); } /* translation key */
char *_DeleteUtente(void) { return strdup("M_000316"); } /* translation key */
char *_LoginModifyDefault(void) { return strdup("M_000317"); } /* translation key */
char *_UTAzzeraPassword(void) { return strdup("M_000318"); } /* translation key */
char *_PasswordCrittata(void) { return strdup("PasswordCrittata"); }
char *_Password(void) { return strdup("12345678"); } /* initial password */
char *_UTPasswordAzzerata(void) { return strdup("M_000319"); } /* translation key */
char *sSIE_Label_Font(void) { return strdup("Microsoft Sans Serif"); } /* LFntGen */
char *sSIE_Label_Name(void) { return strdup("lSIELabel"); } /* LFntGen */
char *sSIE_Label_Text(void) { return strdup("PeldaLix"); } /* LFntGen */
char *sSIE_Form_Name(void) { return strdup("frmPeldaLix"); } /* LFntGen */
char *sSIE_Form_Text(void) { return strdup("PeldaLix"); } /* LFntGen */
char *sSIE_Button_Font(void) { return strdup("Microsoft Sans Serif"); } /* LFntNormNoUnder */
char *sSIE_Button_Name(void) { return strdup("btnSIEOk"); } /* LFntNormNoUnder */
char *sSIE_Button_Text(void) { return strdup("OK"); } /* LFntNormNoUnder */
char *sSIE_ButtonOK_Tag(void) { return strdup("OK"); } /* LFntNormNoUnder */
char *sSIE_ButtonUN_Name(void) { return strdup("btnSIEExit"); } /* LFntNormUnderN */
char *sSIE_ButtonUN_Text(void) { return strdup("ESCI"); } /* LFntNormUnderN */
char *sSIE_ButtonUN_Tag(void) { return strdup("Exit"); } /* LFntNormUnderN */
char *sSIE_Small_Name(void) { return strdup("lSIESmall"); } /* LFntSmallNoUnder */
char *sSIE_Small_Text(void) { return strdup("PeldaLix"); } /* LFntSmallNoUnder */
char *sSIE_Title_Font(void) { return strdup("Microsoft Sans Serif"); } /* LFntTitle */
char *sSIE_Title_Name(void) { return strdup("btnSCSendData"); } /* LFntTitle */
char *sSIE_Title_Text(void) { return strdup("INVIA DATI"); } /* LFntTitle */
char *ksTitle(void) { return strdup("D_000309"); } /* LFrmPeldaLix */
char *kslblSCRelease(void) { return strdup("D_000310"); } /* LFrmPeldaLix */
char *Descriptions(void) { return strdup("DESCRIPTIONS"); } /* c_Common */
char *Description(void) { return strdup("D_000311"); } /* c_Common */
