''' <summary>
''' The program's other hidden strings, read unqualified by its forms (LicenseForm's Ct_ and Ctm_
''' constants, the queries, column names and translation keys of the customer, description, user
''' and report forms, the language codes). Each field is filled from the entry point of Ext_D07.dll
''' named as the field.
''' </summary>
Friend Module Costanti
    Friend Ct_SQL_uQuerySelezione As String = R_Ct_SQL_uQuerySelezione()
    Friend Ct_Maiuscolo As String = R_Ct_Maiuscolo()
    Friend Ct_Vuoto As String = R_Ct_Vuoto()
    Friend Ct_Chiave_Crypt As String = R_Ct_Chiave_Crypt()
    Friend Ct_Enter As String = R_Ct_Enter()
    Friend Ct_SIE_Mail_Info_PeldaLix As String = R_Ct_SIE_Mail_Info_PeldaLix()
    Friend Ct_Taxid_Type As String = R_Ct_Taxid_Type()
    Friend Ct_PaymentCurrency As String = R_Ct_PaymentCurrency()
    Friend Ct_trattino As String = R_Ct_trattino()
    Friend Ct_spazio_trattino_spazio As String = R_Ct_spazio_trattino_spazio()
    Friend Ct_TR_Lang_it_IT As String = R_Ct_TR_Lang_it_IT()
    Friend Ctm_000039 As String = R_Ctm_000039()
    Friend Ctm_000048 As String = R_Ctm_000048()
    Friend Ctm_000049 As String = R_Ctm_000049()
    Friend Ctm_000050 As String = R_Ctm_000050()
    Friend Ctm_000051 As String = R_Ctm_000051()
    Friend Ctm_000053 As String = R_Ctm_000053()
    Friend Ctm_000054 As String = R_Ctm_000054()
    Friend Ctm_000206 As String = R_Ctm_000206()
    Friend Ctm_000207 As String = R_Ctm_000207()
    Friend Ctm_000208 As String = R_Ctm_000208()
    Friend Ctm_000209 As String = R_Ctm_000209()
    Friend Ctm_000214 As String = R_Ctm_000214()
    Friend Ctm_000215 As String = R_Ctm_000215()
    Friend Ctm_000216 As String = R_Ctm_000216()
    Friend Ctm_000217 As String = R_Ctm_000217()
    Friend Ctm_000228 As String = R_Ctm_000228()
    Friend Ctm_000236 As String = R_Ctm_000236()
    Friend Ctm_000237 As String = R_Ctm_000237()
    Friend Ctm_000240 As String = R_Ctm_000240()
    Friend Ctm_000242 As String = R_Ctm_000242()
    Friend Ctm_000245 As String = R_Ctm_000245()
    Friend Ctm_000246 As String = R_Ctm_000246()
    Friend Ctm_000247 As String = R_Ctm_000247()
    Friend Ctm_000248 As String = R_Ctm_000248()
    Friend Ctm_000249 As String = R_Ctm_000249()
    Friend Ctm_000250 As String = R_Ctm_000250()
    Friend Ctm_251 As String = R_Ctm_251()
    Friend Ctm_Multikey As String = R_Ctm_Multikey()
    Friend Ctm_000251 As String = R_Ctm_000251()
    Friend Ctm_000252 As String = R_Ctm_000252()
    Friend Ctm_000258 As String = R_Ctm_000258()
    Friend Ctm_000259 As String = R_Ctm_000259()
    Friend Ctm_000261 As String = R_Ctm_000261()
    Friend Ctm_000267 As String = R_Ctm_000267()
    Friend Ctm_000269 As String = R_Ctm_000269()
    Friend Ctm_000271 As String = R_Ctm_000271()
    Friend Ctm_000272 As String = R_Ctm_000272()
    Friend Ctm_000273 As String = R_Ctm_000273()
    Friend Ctm_000274 As String = R_Ctm_000274()
    Friend Ctm_000275 As String = R_Ctm_000275()
    Friend SQLCustomers As String = R_SQLCustomers()
    Friend Q_SELECT_SEL As String = R_Q_SELECT_SEL()
    Friend Id As String = R_Id()
    Friend Code As String = R_Code()
    Friend Description_ As String = R_Description_()
    Friend Currency As String = R_Currency()
    Friend Amount As String = R_Amount()
    Friend S_ID As String = R_S_ID()
    Friend S_Description As String = R_S_Description()
    Friend Selection As String = R_Selection()
    Friend SelectionType As String = R_SelectionType()
    Friend Selection_None As String = R_Selection_None()
    Friend stripeKeyID As String = R_stripeKeyID()
    Friend D_000020 As String = R_D_000020()
    Friend traITA As String = R_traITA()
    Friend traENG As String = R_traENG()
    Friend SIE_Italiano As String = R_SIE_Italiano()
    Friend SIE_brsTesto1 As String = R_SIE_brsTesto1()
    Friend SIE_strTitle1 As String = R_SIE_strTitle1()
    Friend tbl_flx_liv As String = R_tbl_flx_liv()
    Friend tbl_usr_adm As String = R_tbl_usr_adm()
    Friend SELECT_UTENTI As String = R_SELECT_UTENTI()
    Friend _WithPsw As String = R__WithPsw()
    Friend _nowithpsw As String = R__nowithpsw()
    Friend _bit_WithPsw As String = R__bit_WithPsw()
    Friend _ID_ As String = R__ID_()
    Friend _IDUT As String = R__IDUT()
    Friend _UserName_ As String = R__UserName_()
    Friend _Utenti As String = R__Utenti()
    Friend _LUtUTENTI As String = R__LUtUTENTI()
    Friend _IDUTG As String = R__IDUTG()
    Friend _IDUG As String = R__IDUG()
    Friend _bitUG As String = R__bitUG()
    Friend _WPsw As String = R__WPsw()
    Friend _GestioneUtenti As String = R__GestioneUtenti()
    Friend _LoginDefault As String = R__LoginDefault()
    Friend _LoginDeleteDenied As String = R__LoginDeleteDenied()
    Friend _DeleteUtente As String = R__DeleteUtente()
    Friend _LoginModifyDefault As String = R__LoginModifyDefault()
    Friend _UTAzzeraPassword As String = R__UTAzzeraPassword()
    Friend _PasswordCrittata As String = R__PasswordCrittata()
    Friend _Password As String = R__Password()
    Friend _UTPasswordAzzerata As String = R__UTPasswordAzzerata()

    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_SQL_uQuerySelezione")> Private Function R_Ct_SQL_uQuerySelezione() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_Maiuscolo")> Private Function R_Ct_Maiuscolo() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_Vuoto")> Private Function R_Ct_Vuoto() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_Chiave_Crypt")> Private Function R_Ct_Chiave_Crypt() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_Enter")> Private Function R_Ct_Enter() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_SIE_Mail_Info_PeldaLix")> Private Function R_Ct_SIE_Mail_Info_PeldaLix() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_Taxid_Type")> Private Function R_Ct_Taxid_Type() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_PaymentCurrency")> Private Function R_Ct_PaymentCurrency() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_trattino")> Private Function R_Ct_trattino() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_spazio_trattino_spazio")> Private Function R_Ct_spazio_trattino_spazio() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ct_TR_Lang_it_IT")> Private Function R_Ct_TR_Lang_it_IT() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000039")> Private Function R_Ctm_000039() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000048")> Private Function R_Ctm_000048() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000049")> Private Function R_Ctm_000049() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000050")> Private Function R_Ctm_000050() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000051")> Private Function R_Ctm_000051() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000053")> Private Function R_Ctm_000053() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000054")> Private Function R_Ctm_000054() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000206")> Private Function R_Ctm_000206() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000207")> Private Function R_Ctm_000207() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000208")> Private Function R_Ctm_000208() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000209")> Private Function R_Ctm_000209() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000214")> Private Function R_Ctm_000214() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000215")> Private Function R_Ctm_000215() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000216")> Private Function R_Ctm_000216() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000217")> Private Function R_Ctm_000217() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000228")> Private Function R_Ctm_000228() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000236")> Private Function R_Ctm_000236() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000237")> Private Function R_Ctm_000237() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000240")> Private Function R_Ctm_000240() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000242")> Private Function R_Ctm_000242() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000245")> Private Function R_Ctm_000245() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000246")> Private Function R_Ctm_000246() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000247")> Private Function R_Ctm_000247() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000248")> Private Function R_Ctm_000248() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000249")> Private Function R_Ctm_000249() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000250")> Private Function R_Ctm_000250() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_251")> Private Function R_Ctm_251() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_Multikey")> Private Function R_Ctm_Multikey() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000251")> Private Function R_Ctm_000251() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000252")> Private Function R_Ctm_000252() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000258")> Private Function R_Ctm_000258() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000259")> Private Function R_Ctm_000259() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000261")> Private Function R_Ctm_000261() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000267")> Private Function R_Ctm_000267() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000269")> Private Function R_Ctm_000269() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000271")> Private Function R_Ctm_000271() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000272")> Private Function R_Ctm_000272() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000273")> Private Function R_Ctm_000273() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000274")> Private Function R_Ctm_000274() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Ctm_000275")> Private Function R_Ctm_000275() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SQLCustomers")> Private Function R_SQLCustomers() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Q_SELECT_SEL")> Private Function R_Q_SELECT_SEL() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Id")> Private Function R_Id() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Code")> Private Function R_Code() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Description_")> Private Function R_Description_() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Currency")> Private Function R_Currency() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Amount")> Private Function R_Amount() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="S_ID")> Private Function R_S_ID() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="S_Description")> Private Function R_S_Description() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Selection")> Private Function R_Selection() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SelectionType")> Private Function R_SelectionType() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Selection_None")> Private Function R_Selection_None() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="stripeKeyID")> Private Function R_stripeKeyID() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="D_000020")> Private Function R_D_000020() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="traITA")> Private Function R_traITA() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="traENG")> Private Function R_traENG() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SIE_Italiano")> Private Function R_SIE_Italiano() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SIE_brsTesto1")> Private Function R_SIE_brsTesto1() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SIE_strTitle1")> Private Function R_SIE_strTitle1() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="tbl_flx_liv")> Private Function R_tbl_flx_liv() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="tbl_usr_adm")> Private Function R_tbl_usr_adm() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="SELECT_UTENTI")> Private Function R_SELECT_UTENTI() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_WithPsw")> Private Function R__WithPsw() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_nowithpsw")> Private Function R__nowithpsw() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_bit_WithPsw")> Private Function R__bit_WithPsw() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_ID_")> Private Function R__ID_() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_IDUT")> Private Function R__IDUT() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_UserName_")> Private Function R__UserName_() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_Utenti")> Private Function R__Utenti() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_LUtUTENTI")> Private Function R__LUtUTENTI() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_IDUTG")> Private Function R__IDUTG() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_IDUG")> Private Function R__IDUG() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_bitUG")> Private Function R__bitUG() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_WPsw")> Private Function R__WPsw() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_GestioneUtenti")> Private Function R__GestioneUtenti() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_LoginDefault")> Private Function R__LoginDefault() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_LoginDeleteDenied")> Private Function R__LoginDeleteDenied() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_DeleteUtente")> Private Function R__DeleteUtente() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_LoginModifyDefault")> Private Function R__LoginModifyDefault() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_UTAzzeraPassword")> Private Function R__UTAzzeraPassword() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_PasswordCrittata")> Private Function R__PasswordCrittata() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_Password")> Private Function R__Password() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="_UTPasswordAzzerata")> Private Function R__UTPasswordAzzerata() As String : End Function
End Module

''' <summary>
''' Fonts, names and texts the designers of BuyLicenseForm and StartupForm share, grouped by font.
''' </summary>
Friend Class SIE_LangFont
    Friend Class LFntGen
        Friend Shared sSIE_Label_Font As String = R_sSIE_Label_Font()
        Friend Shared sSIE_Label_Name As String = R_sSIE_Label_Name()
        Friend Shared sSIE_Label_Text As String = R_sSIE_Label_Text()
        Friend Shared sSIE_Form_Name As String = R_sSIE_Form_Name()
        Friend Shared sSIE_Form_Text As String = R_sSIE_Form_Text()
    End Class
    Friend Class LFntNormNoUnder
        Friend Shared sSIE_Button_Font As String = R_sSIE_Button_Font()
        Friend Shared sSIE_Button_Name As String = R_sSIE_Button_Name()
        Friend Shared sSIE_Button_Text As String = R_sSIE_Button_Text()
        Friend Shared sSIE_ButtonOK_Tag As String = R_sSIE_ButtonOK_Tag()
    End Class
    Friend Class LFntNormUnderN
        Friend Shared sSIE_ButtonUN_Name As String = R_sSIE_ButtonUN_Name()
        Friend Shared sSIE_ButtonUN_Text As String = R_sSIE_ButtonUN_Text()
        Friend Shared sSIE_ButtonUN_Tag As String = R_sSIE_ButtonUN_Tag()
    End Class
    Friend Class LFntSmallNoUnder
        Friend Shared sSIE_Small_Name As String = R_sSIE_Small_Name()
        Friend Shared sSIE_Small_Text As String = R_sSIE_Small_Text()
    End Class
    Friend Class LFntTitle
        Friend Shared sSIE_Title_Font As String = R_sSIE_Title_Font()
        Friend Shared sSIE_Title_Name As String = R_sSIE_Title_Name()
        Friend Shared sSIE_Title_Text As String = R_sSIE_Title_Text()
    End Class

    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Label_Font")> Private Shared Function R_sSIE_Label_Font() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Label_Name")> Private Shared Function R_sSIE_Label_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Label_Text")> Private Shared Function R_sSIE_Label_Text() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Form_Name")> Private Shared Function R_sSIE_Form_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Form_Text")> Private Shared Function R_sSIE_Form_Text() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Button_Font")> Private Shared Function R_sSIE_Button_Font() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Button_Name")> Private Shared Function R_sSIE_Button_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Button_Text")> Private Shared Function R_sSIE_Button_Text() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_ButtonOK_Tag")> Private Shared Function R_sSIE_ButtonOK_Tag() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_ButtonUN_Name")> Private Shared Function R_sSIE_ButtonUN_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_ButtonUN_Text")> Private Shared Function R_sSIE_ButtonUN_Text() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_ButtonUN_Tag")> Private Shared Function R_sSIE_ButtonUN_Tag() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Small_Name")> Private Shared Function R_sSIE_Small_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Small_Text")> Private Shared Function R_sSIE_Small_Text() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Title_Font")> Private Shared Function R_sSIE_Title_Font() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Title_Name")> Private Shared Function R_sSIE_Title_Name() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="sSIE_Title_Text")> Private Shared Function R_sSIE_Title_Text() As String : End Function
End Class

''' <summary>
''' Translation keys of StartupForm (the form named frmPeldaLix).
''' </summary>
Friend Class LFrmPeldaLix
    Friend Shared ksTitle As String = R_ksTitle()
    Friend Shared kslblSCRelease As String = R_kslblSCRelease()

    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="ksTitle")> Private Shared Function R_ksTitle() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="kslblSCRelease")> Private Shared Function R_kslblSCRelease() As String : End Function
End Class

''' <summary>
''' DescriptionsForm's table name and the translation key of its description column.
''' </summary>
Friend Class c_Common
    Friend Shared Descriptions As String = R_Descriptions()
    Friend Shared Description As String = R_Description()

    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Descriptions")> Private Shared Function R_Descriptions() As String : End Function
    <Runtime.InteropServices.DllImport("Ext_D07.dll", EntryPoint:="Description")> Private Shared Function R_Description() As String : End Function
End Class
